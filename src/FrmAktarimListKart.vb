Imports System.Data.SqlClient
Imports ZalvoVanCommon.ZalvoVan.Common
Imports ObredexCommon.Obredex.Enums

''' <summary>
''' The card twin of FrmAktarimListFis: lists the card transfers (TRANSFERKART) of one module,
''' newest first. XtraForm1 opens one per module (Stok, Cari, Muhasebe, Hizmet, Banka, Kasa) as a
''' tab of the main window.
''' </summary>
Public Class FrmAktarimListKart
    Private baglan As New SqlConnection(ConnectionString.ConnectionString)
    Private modul As Moduller

    ''' <summary>
    ''' The layout key is the form name plus the module name, so each module keeps its own saved
    ''' grid layout. Layout errors are ignored so the form still opens.
    ''' </summary>
    Sub New(fmodul As Moduller)
        InitializeComponent()
        modul = fmodul
        Dim Adi As String = ZalvoVanLibrary.AktGenel.ModulAdi(modul, modul.ToString)
        Me.Text = "Kart Aktarım Listesi (" & Adi & ")"
        GridView1.ViewCaption = "Aktarılan " & Adi & " Kartları"
        Try
            Lay.EventObject(GridView1, MyBase.Name + modul.ToString)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Yenile runs this again, so it must be safe to repeat. The grid is rebound to a new table
    ''' each time, so rows added since the last load show up.
    ''' </summary>
    Private Sub FrmAktarimListKart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If baglan.State = ConnectionState.Open Then baglan.Close()
            baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = baglan
            cmd.CommandText = "select * from " & ObredexName & "..TRANSFERKART WITH(NOLOCK) where MODUL=@modul ORDER BY TARIH DESC"
            cmd.Parameters.AddWithValue("@modul", CInt(modul))
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl1.DataSource = dt
            GridView1.OptionsBehavior.Editable = False
            baglan.Close()
        Catch ex As Exception
            If baglan.State = ConnectionState.Open Then baglan.Close()
            ZalvoVanCommon.ZalvoVan.Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            FrmAktarimListKart_Load(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridView1, Text)
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
