Imports System.Data.SqlClient
Imports System.Text
Imports ZalvoVanCommon.ZalvoVan
Imports ZalvoVanLibrary

Namespace Global.ZalvoVanUI
    ''' <summary>
    ''' Bekleyen &amp; Günlük Aktarımlar: the day's transfers (TRANSFERHAR of today, newest first),
    ''' the vouchers still waiting (AktGenel's own selection) and the last pass's errors. Timer1
    ''' refreshes them every few seconds while the control is open, so a running pass shows up.
    ''' </summary>
    Public Class UserControl1

        ''' <summary>What each grid shows now; a grid is rebound only when its rows change, so the focused row stays.</summary>
        Private Imza1 As String = Nothing
        ''' <summary>
        ''' Imza2 does the same for GridControl2. Nothing means no table has been bound yet, so the
        ''' first load binds even an empty table.
        ''' </summary>
        Private Imza2 As String = Nothing

        Private Sub UserControl1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Try
                Yenile()
                Timer1.Start()
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Each tick repeats the whole refresh. Anything escaping Yenile is dropped here, and the
        ''' next tick simply tries again.
        ''' </summary>
        Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
            Try
                Yenile()
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>Errors are listed in the window, not in message boxes, since this runs every few seconds.</summary>
        Public Sub Yenile()
            ' Each load is caught on its own, so a failing day list still lets the waiting list
            ' load. The messages go in this order: day list, waiting vouchers, then the last
            ' pass's errors.
            Dim Hata As New List(Of String)
            Try
                GunlukYukle()
            Catch ex As Exception
                Hata.Add("Günlük aktarımlar: " & ex.Message)
            End Try
            Try
                BekleyenYukle(Hata)
            Catch ex As Exception
                Hata.Add("Bekleyen fişler: " & ex.Message)
            End Try
            Hata.AddRange(AktGenel.SonHatalar)
            HataGoster(Hata)
        End Sub

        Private Sub GunlukYukle()
            Dim Dt As New DataTable
            ' A new connection is made for each refresh and closed by Using; it is built from the
            ' parts Param.Read put into Common.ConnectionString.
            Using Baglan As New SqlConnection(Common.ConnectionString.ConnectionString)
                Baglan.Open()
                ' The database name is spliced in from Common.ObredexName, while the dates go as
                ' parameters. NOLOCK reads without waiting on the locks of a transfer still
                ' writing, so rows that are not yet committed can show.
                Dim Komut As New SqlCommand("select TARIH,MODUL,REFNO,KAYNAK,HEDEF from " & Common.ObredexName & "..TRANSFERHAR WITH(NOLOCK) where TARIH>=@bas and TARIH<@son ORDER BY TARIH DESC", Baglan)
                ' The range is half-open, from today at 00:00 up to but not including tomorrow at
                ' 00:00. So a row at 23:59:59 counts, and one at midnight falls to the next day.
                Komut.Parameters.AddWithValue("@bas", Today)
                Komut.Parameters.AddWithValue("@son", Today.AddDays(1))
                Dim Adap As New SqlDataAdapter(Komut)
                Adap.Fill(Dt)
            End Using
            ' MODULADI goes to position 1, right after TARIH, and is filled from MODUL; a row
            ' whose MODUL is null leaves it empty.
            Dt.Columns.Add("MODULADI", GetType(String)).SetOrdinal(1)
            For Each Satir As DataRow In Dt.Rows
                If Not IsDBNull(Satir("MODUL")) Then Satir("MODULADI") = AktGenel.ModulAdi(CInt(Satir("MODUL")))
            Next
            GroupControl1.Text = "Günlük Aktarımlar (" & Dt.Rows.Count & ")"
            ' Captions and formats are set only after a rebind; when the rows are the same, the
            ' grid keeps what it had.
            If Not Bagla(GridControl1, Dt, Imza1) Then Exit Sub
            GridView1.Columns("TARIH").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            GridView1.Columns("TARIH").DisplayFormat.FormatString = "G"
            GridView1.Columns("TARIH").Caption = "Tarih"
            GridView1.Columns("MODULADI").Caption = "Modül"
            GridView1.Columns("REFNO").Caption = "Kaynak Ref. No"
            GridView1.Columns("KAYNAK").Caption = "Kaynak"
            GridView1.Columns("HEDEF").Caption = "Hedef"
            GridView1.Columns("MODUL").Visible = False
        End Sub

        Private Sub BekleyenYukle(Hata As List(Of String))
            ' Bekleyenler receives the message list so it can add its own. The lines below expect
            ' its table to hold MODULADI, REFNO, TARIH, SATIR and MODUL.
            Dim Dt As DataTable = New AktGenel().Bekleyenler(Hata)
            GroupControl2.Text = "Bekleyen Fişler (" & Dt.Rows.Count & ")"
            If Not Bagla(GridControl2, Dt, Imza2) Then Exit Sub
            GridView2.Columns("MODULADI").Caption = "Modül"
            GridView2.Columns("REFNO").Caption = "Kaynak Ref. No"
            GridView2.Columns("TARIH").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            GridView2.Columns("TARIH").DisplayFormat.FormatString = "d"
            GridView2.Columns("TARIH").Caption = "Tarih"
            GridView2.Columns("SATIR").Caption = "Satır"
            GridView2.Columns("MODUL").Visible = False
        End Sub

        Private Sub HataGoster(Hata As List(Of String))
            GroupControl3.Visible = Hata.Count > 0
            ' Date.MinValue stands for no pass run yet, so the caption then leaves the time out.
            If AktGenel.SonAktarim = Date.MinValue Then
                GroupControl3.Text = "Hatalar"
            Else
                GroupControl3.Text = "Hatalar (son aktarım " & AktGenel.SonAktarim.ToString("HH:mm:ss") & ")"
            End If
            ' The list is rewritten only when its messages differ in count, order or text, so the
            ' selection isn't lost on every tick.
            If lstHata.Items.Cast(Of Object).Select(Function(x) x.ToString).SequenceEqual(Hata) Then Exit Sub
            lstHata.Items.Clear()
            For Each Satir In Hata
                lstHata.Items.Add(Satir)
            Next
        End Sub

        ''' <summary>Binds the table unless it holds the same rows as the one shown; True when it was bound.</summary>
        Private Shared Function Bagla(Grid As DevExpress.XtraGrid.GridControl, Dt As DataTable, ByRef Imza As String) As Boolean
            ' The signature is every cell as text, with cells split by ChrW(31) and each row ended
            ' by ChrW(30). For example, rows (1,"A") and (2,"B") give 1, ChrW(31), A, ChrW(30), 2,
            ' ChrW(31), B, ChrW(30). DBNull gives an empty cell, and column names are not part of
            ' it.
            Dim Yeni As New StringBuilder
            For Each Satir As DataRow In Dt.Rows
                Yeni.Append(String.Join(ChrW(31), Satir.ItemArray.Select(Function(x) Convert.ToString(x)))).Append(ChrW(30))
            Next
            ' An empty table gives an empty signature, so the Nothing check is what makes the
            ' first call bind it.
            If Imza IsNot Nothing AndAlso Imza = Yeni.ToString Then Return False
            Imza = Yeni.ToString
            Grid.DataSource = Dt
            Return True
        End Function
    End Class
End Namespace
