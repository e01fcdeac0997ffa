Imports System.Data.SqlClient
Imports ZalvoVanCommon.ZalvoVan

''' <summary>
''' Dönem Devri: carries the closing balances of a year from the source company into the target
''' company as opening movements dated 1 January of the next year, one CARHAR row per current
''' account and one MUHHAR row per ledger account.
''' </summary>
Public Class FrmDevir

    Dim Baglan As New SqlConnection(Common.ConnectionString.ConnectionString)

    Private Sub FrmDevir_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The same two companies in the same order as FrmFarkList, kept opposite. Unlike
            ' FrmFarkList the settings' source company is selected as Kaynak at first, so the
            ' default devir runs from the source into the target and never the other way.
            txtKaynak.Properties.Items.Add(Common.HedefSirket)
            txtKaynak.Properties.Items.Add(Common.KaynakSirket)
            txtHedef.Properties.Items.Add(Common.HedefSirket)
            txtHedef.Properties.Items.Add(Common.KaynakSirket)
            txtHedef.SelectedIndex = 0
            txtKaynak.SelectedIndex = 1
            For i = 2020 To 2020 + 100
                txtYil.Properties.Items.Add(i)
            Next
            ' A devir carries a closed year, so the previous year is offered first.
            txtYil.SelectedItem = Now.Year - 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtKaynak_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtKaynak.SelectedIndexChanged
        Try
            ' Both lists hold the same two companies in the same order, so the target is always
            ' the company that is not the source.
            If txtKaynak.SelectedIndex = 1 Then
                txtHedef.SelectedIndex = 0
            Else
                txtHedef.SelectedIndex = 1
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            If txtKaynak.SelectedIndex = -1 OrElse txtHedef.SelectedIndex = -1 Then
                Common.Msg.Mesaj("Kaynak ve hedef şirketi seçiniz ...", True)
                Exit Sub
            End If
            If txtYil.SelectedIndex = -1 Then
                Common.Msg.Mesaj("Devredilecek yılı seçiniz ...", True)
                Exit Sub
            End If
            Dim KOD1 As String = txtKaynak.SelectedItem.ToString
            Dim KOD2 As String = txtHedef.SelectedItem.ToString
            Dim YIL As Integer = CInt(txtYil.SelectedItem)
            Dim Adet As Integer = Devret(KOD1, KOD2, YIL)
            Common.Msg.Mesaj(YIL.ToString & " yılı bakiyeleri " & KOD2 & " şirketine " & New Date(YIL + 1, 1, 1).ToString("dd.MM.yyyy") &
                             " tarihli açılış hareketi olarak aktarıldı." & vbCrLf & "Yazılan hareket sayısı : " & Adet.ToString, True)
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the closing balances of YIL in KOD1 into KOD2 as movements dated 1 January of
    ''' YIL+1, in one transaction, and returns how many movements it wrote. The balances are those
    ''' of FrmFarkList (rows with the special flag 0, debit minus credit) over the whole year;
    ''' accounts with a zero balance are left out. Errors roll back and go to the caller.
    ''' </summary>
    Public Function Devret(KOD1 As String, KOD2 As String, YIL As Integer) As Integer
        Dim Tarih As New Date(YIL + 1, 1, 1)
        Dim Adet As Integer = 0
        If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Baglan.Open()
        Dim Trans As SqlTransaction = Baglan.BeginTransaction
        Try
            ' Cari: one row per CARKART account.
            Adet += Yaz(Trans, YIL, Tarih,
"SELECT CARKOD KOD,
(SELECT ISNULL(SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR ELSE 0 END-
CASE WHEN CARHARGCFLAG=2 THEN CARHARTUTAR ELSE 0 END),0)
FROM " & KOD1 & "..CARHAR WHERE CARHARCARKOD=CARKOD AND CARHAROZELFIS=0 AND YEAR(CARHARTAR)=@YIL) BAKIYE
FROM " & KOD1 & "..CARKART ORDER BY CARKOD",
                "INSERT INTO " & KOD2 & "..CARHAR (CARHARCARKOD,CARHARGCFLAG,CARHARTUTAR,CARHAROZELFIS,CARHARTAR) VALUES (@KOD,@FLAG,@TUTAR,@OZEL,@TARIH)")

            ' Muhasebe: one row per MUHHESAP account, the same shape on MUHHAR.
            Adet += Yaz(Trans, YIL, Tarih,
"SELECT MUHKOD KOD,
(SELECT ISNULL(SUM(CASE WHEN MUHHARBATIPI=1 THEN MUHHARTUTAR ELSE 0 END-
CASE WHEN MUHHARBATIPI=2 THEN MUHHARTUTAR ELSE 0 END),0)
FROM " & KOD1 & "..MUHHAR WHERE MUHHARMUHKOD=MUHKOD AND MUHHAROZELFLAG=0 AND YEAR(MUHHARTAR)=@YIL) BAKIYE
FROM " & KOD1 & "..MUHHESAP ORDER BY MUHKOD",
                "INSERT INTO " & KOD2 & "..MUHHAR (MUHHARMUHKOD,MUHHARBATIPI,MUHHARTUTAR,MUHHAROZELFLAG,MUHHARTAR) VALUES (@KOD,@FLAG,@TUTAR,@OZEL,@TARIH)")

            Trans.Commit()
        Catch ex As Exception
            Try
                Trans.Rollback()
            Catch
            End Try
            Throw
        Finally
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        End Try
        Return Adet
    End Function

    ''' <summary>
    ''' Reads each account's balance (KOD, BAKIYE) with Secim and writes the non-zero ones with
    ''' Ekle: a debit balance opens as a debit (1), a credit balance as a credit (2).
    ''' </summary>
    Private Function Yaz(Trans As SqlTransaction, YIL As Integer, Tarih As Date, Secim As String, Ekle As String) As Integer
        Dim cmd As New SqlCommand(Secim, Baglan, Trans)
        cmd.Parameters.AddWithValue("@YIL", YIL)
        Dim Dt As New DataTable
        Dim Adap As New SqlDataAdapter(cmd)
        Adap.Fill(Dt)
        Dim Adet As Integer = 0
        For Each Row As DataRow In Dt.Rows
            Dim Bakiye As Decimal = If(IsDBNull(Row("BAKIYE")), 0D, CDec(Row("BAKIYE")))
            If Bakiye = 0 Then Continue For
            cmd = New SqlCommand(Ekle, Baglan, Trans)
            cmd.Parameters.AddWithValue("@KOD", Row("KOD").ToString)
            cmd.Parameters.AddWithValue("@FLAG", If(Bakiye > 0, 1, 2))
            cmd.Parameters.AddWithValue("@TUTAR", Math.Abs(Bakiye))
            cmd.Parameters.AddWithValue("@OZEL", 0)
            cmd.Parameters.AddWithValue("@TARIH", Tarih)
            cmd.ExecuteNonQuery()
            Adet += 1
        Next
        Return Adet
    End Function
End Class
