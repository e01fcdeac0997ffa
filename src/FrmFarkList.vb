' Compares, for each account code, the net transaction balance held in two databases and shows
' both sums and their difference in a grid. The constructor's type picks which table pair the
' query reads and the window title. Load fills the source and target lists with the same two
' company entries, plus month and year lists. The button builds the query, binds the filter
' parameters and fills a DataTable for the grid. The other handlers keep source and target on
' different entries and disable the period pickers when all periods are chosen.
Imports System.Data.SqlClient
Imports ZalvoVanCommon.ZalvoVan

Public Class FrmFarkList
    Enum IslemType
        Cari
        Muhasebe
    End Enum
    ''' <summary>
    ''' Set once in the constructor; the button handler uses it to choose between the CARKART/CARHAR
    ''' query and the MUHHESAP/MUHHAR query.
    ''' </summary>
    Dim IslType As IslemType
    Public Sub New(_Type As IslemType)
        InitializeComponent()
        IslType = _Type
        If _Type = IslemType.Muhasebe Then
            Me.Text = "Muhasebe Hesap Farkları"
        Else
            Me.Text = "Cari Kart Farkları"
        End If

    End Sub

    ''' <summary>
    ''' One connection shared by every click; the handler closes it if it is open, reopens it, and
    ''' closes it again after the fill or on error.
    ''' </summary>
    Dim Baglan As New SqlConnection(Common.ConnectionString.ConnectionString)
    Private Sub FrmFarkList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Both lists get the same two entries in the same order, so index 0 or 1 names the
            ' same company in each list. Setting the source index raises the source handler, which
            ' sets the target to the other entry.
            txtKaynak.Properties.Items.Add(Common.HedefSirket)
            txtKaynak.Properties.Items.Add(Common.KaynakSirket)
            txtHedef.Properties.Items.Add(Common.HedefSirket)
            txtHedef.Properties.Items.Add(Common.KaynakSirket)
            txtHedef.SelectedIndex = 1
            txtKaynak.SelectedIndex = 0
            For i = 1 To 12
                txtAy.Properties.Items.Add(i)
            Next
            ' 2020 To 2120 inclusive gives 101 year entries.
            For i = 2020 To 2020 + 100
                txtYil.Properties.Items.Add(i)
            Next
            txtAy.SelectedItem = Now.Month
            txtYil.SelectedItem = Now.Year
        Catch ex As Exception

        End Try

    End Sub
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            Dim KOD1 As String = txtKaynak.SelectedItem.ToString
            Dim KOD2 As String = txtHedef.SelectedItem.ToString
            Dim AY, YIL As String
            ' With nothing selected, an empty string is sent. SQL Server turns '' into 0 for an
            ' INT, so month 0 matches no rows unless all periods is checked.
            If txtAy.SelectedIndex = -1 Then AY = "" Else AY = txtAy.SelectedItem.ToString
            If txtYil.SelectedIndex = -1 Then YIL = "" Else YIL = txtYil.SelectedItem.ToString
            If Baglan.State = ConnectionState.Open Then Baglan.Close()

            Baglan.Open()

            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            If IslType = IslemType.Cari Then

                ' The rows come from the source card table only. BAKIYE1 and BAKIYE2 each sum
                ' flag-1 amounts minus flag-2 amounts for that code, from source and target.
                ' Example: source 500 in and 200 out gives 300; target 250 gives FARK 50 and
                ' FARKFLAG 1. When @FARK=1, only nonzero differences are kept; otherwise
                ' FARKFLAG=FARKFLAG keeps every row.
                cmd.CommandText =
      "declare @AY INT,@YIL INT,@TUMDONEM INT,@FARK INT
SET @FARK=@P_FARK
SET @TUMDONEM=@P_TUMDONEM
SET @AY=@P_AY
SET @YIL=@P_YIL
SELECT * FROM (
SELECT *,BAKIYE1-BAKIYE2 AS FARK,CASE WHEN (BAKIYE1-BAKIYE2 )<>0 THEN 1 ELSE 0 END FARKFLAG FROM (
select CARKOD KOD,CARUNVAN UNVAN,
(SELECT ISNULL(SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR ELSE 0 END-
CASE WHEN CARHARGCFLAG=2 THEN CARHARTUTAR ELSE 0 END),0) 

FROM " & KOD1 & "..CARHAR WHERE CARHARCARKOD=CARKOD AND CARHAROZELFIS=0 AND MONTH(CARHARTAR)=CASE WHEN @TUMDONEM=1 THEN MONTH(CARHARTAR) ELSE  @AY END AND 
YEAR(CARHARTAR)=CASE WHEN @TUMDONEM=1 THEN YEAR(CARHARTAR) ELSE  @YIL END)BAKIYE1,
(SELECT ISNULL(SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR ELSE 0 END-
CASE WHEN CARHARGCFLAG=2 THEN CARHARTUTAR ELSE 0 END),0) 

FROM /*HEDEF*/" & KOD2 & "..CARHAR WHERE CARHARCARKOD=CARKOD AND CARHAROZELFIS=0 AND MONTH(CARHARTAR)=CASE WHEN @TUMDONEM=1 THEN MONTH(CARHARTAR) ELSE  @AY END AND 
YEAR(CARHARTAR)=CASE WHEN @TUMDONEM=1 THEN YEAR(CARHARTAR) ELSE  @YIL END)BAKIYE2

from " & KOD1 & "..CARKART)SS)MM  WHERE FARKFLAG =CASE WHEN @FARK=1 THEN 1 ELSE FARKFLAG END order by KOD"
            Else
                ' Same shape, over MUHHESAP and MUHHAR, with MUHHARBATIPI as the 1/2 sign flag.
                cmd.CommandText =
                    "declare @AY INT,@YIL INT,@TUMDONEM INT,@FARK INT
SET @FARK=@P_FARK
SET @TUMDONEM=@P_TUMDONEM
SET @AY=@P_AY
SET @YIL=@P_YIL
SELECT * FROM (
SELECT *,BAKIYE1-BAKIYE2 AS FARK,CASE WHEN (BAKIYE1-BAKIYE2 )<>0 THEN 1 ELSE 0 END FARKFLAG FROM (
select MUHKOD KOD,MUHADI1 UNVAN,
(SELECT ISNULL(SUM(CASE WHEN MUHHARBATIPI=1 THEN MUHHARTUTAR ELSE 0 END-
CASE WHEN MUHHARBATIPI=2 THEN MUHHARTUTAR ELSE 0 END),0) 

FROM " & KOD1 & "..MUHHAR WHERE MUHHARMUHKOD=MUHKOD AND MUHHAROZELFLAG=0 AND MONTH(MUHHARTAR)=CASE WHEN @TUMDONEM=1 THEN MONTH(MUHHARTAR) ELSE  @AY END AND 
YEAR(MUHHARTAR)=CASE WHEN @TUMDONEM=1 THEN YEAR(MUHHARTAR) ELSE  @YIL END)BAKIYE1,
(SELECT ISNULL(SUM(CASE WHEN MUHHARBATIPI=1 THEN MUHHARTUTAR ELSE 0 END-
CASE WHEN MUHHARBATIPI=2 THEN MUHHARTUTAR ELSE 0 END),0) 

FROM /*HEDEF*/" & KOD2 & "..MUHHAR WHERE MUHHARMUHKOD=MUHKOD AND MUHHAROZELFLAG=0 AND MONTH(MUHHARTAR)=CASE WHEN @TUMDONEM=1 THEN MONTH(MUHHARTAR) ELSE  @AY END AND 
YEAR(MUHHARTAR)=CASE WHEN @TUMDONEM=1 THEN YEAR(MUHHARTAR) ELSE  @YIL END)BAKIYE2 

from " & KOD1 & "..MUHHESAP)SS)MM  WHERE FARKFLAG =CASE WHEN @FARK=1 THEN 1 ELSE FARKFLAG END
order by KOD "

            End If
            ' Sent as the strings "1" or "0"; the SET into an INT variable converts them.
            cmd.Parameters.AddWithValue("@P_FARK", If(chkFark.Checked, 1, 0).ToString)
            cmd.Parameters.AddWithValue("@P_TUMDONEM", If(chkDonem.Checked, 1, 0).ToString)
            cmd.Parameters.AddWithValue("@P_AY", AY)
            cmd.Parameters.AddWithValue("@P_YIL", YIL)


            Dim Adap As New SqlDataAdapter(cmd)
            Dim Dt As New DataTable
            ' The connection is already open, so Fill runs on it as is and leaves it open for the
            ' close below.
            Adap.Fill(Dt)
            GridControl1.DataSource = Dt
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtKaynak_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtKaynak.SelectedIndexChanged
        Try
            ' Source index 1 moves the target to 0, and any other index moves it to 1, so the two
            ' lists never show the same entry.
            If txtKaynak.SelectedIndex = 1 Then
                txtHedef.SelectedIndex = 0
            Else
                txtHedef.SelectedIndex = 1
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkDonem_CheckedChanged(sender As Object, e As EventArgs) Handles chkDonem.CheckedChanged
        Try
            ' The query ignores month and year when all periods is checked, so the pickers are
            ' turned off to match.
            Me.txtAy.Enabled = Not chkDonem.Checked
            Me.txtYil.Enabled = Not chkDonem.Checked
        Catch ex As Exception

        End Try

    End Sub
End Class
