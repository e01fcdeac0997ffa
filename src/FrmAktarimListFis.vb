' Shows the transfer header rows stored for one module and, for the focused header, that header's
' transfer detail rows. The module given to the constructor filters TRANSFERFIS into GridView1. It
' also decides which reference-number columns are visible, which caption the form gets, and which
' column supplies the key for the detail query. Changing the focused row reads that key, queries
' TRANSFERHAR by key and module, and binds the result to GridView2. Both queries share one
' connection field, which each method closes if it is open, reopens, and closes again after
' filling. Two buttons rerun the load handler and a third exports GridView1.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports ZalvoVanCommon.ZalvoVan.Common
Imports ObredexCommon.Obredex.Enums

Public Class FrmAktarimListFis
    ''' <summary>
    ''' One connection is shared by the load and detail queries. It is opened and closed around each
    ''' fill and is never disposed in this class.
    ''' </summary>
    Private baglan As New SqlConnection(ConnectionString.ConnectionString)
    ''' <summary>
    ''' Set once in the constructor. It drives the modul filter in both queries, the visible
    ''' columns, the form caption and the column read for the detail key.
    ''' </summary>
    Private modul As Moduller
    Sub New(fmodul As Moduller)
        InitializeComponent()
        modul = fmodul
        Try
            ' The key is the form's Name followed by the enum member name, so for CariFis it ends
            ' in "CariFis". Each module gets its own key, and both grids receive the same key. Any
            ' exception from these calls is swallowed so the form still opens.
            Lay.EventObject(GridView1, MyBase.Name + modul.ToString)
            Lay.EventObject(GridView2, MyBase.Name + modul.ToString)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Also called by the group button and BarButtonItem1 as a refresh. Each run builds a new
    ''' DataTable and rebinds GridView1 from scratch.
    ''' </summary>
    Private Sub aktarimlist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GridView1.IndicatorWidth = 40
            GridView1.OptionsView.AllowCellMerge = False
            ' Closes a connection left open by an earlier failed call so that Open does not throw
            ' on an already open connection.
            If baglan.State = ConnectionState.Open Then baglan.Close()
            baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = baglan
            ' The database name comes from ObredexName and is concatenated into the query. Only
            ' the module is a parameter, and rows are sorted by refno1 descending.
            cmd.CommandText = "select * from " & ObredexName & "..TRANSFERFIS where modul=@modul ORDER BY refno1 DESC"
            ' The parameter carries the enum's underlying integer as text, so a member whose value
            ' is 2 is sent as "2".
            cmd.Parameters.AddWithValue("@modul", CInt(modul).ToString)
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl1.DataSource = dt
            GridView1.OptionsBehavior.Editable = False
            ' The connection is closed before column setup because the grid works on the filled
            ' DataTable, not on the connection.
            baglan.Close()
            ' Each listed case sets all 18 reference columns (nine numbered pairs) explicitly, so
            ' visibility never depends on an earlier state. A module not listed here keeps the
            ' default columns and the form's existing caption. Any exception during column lookup
            ' jumps to the Catch block and skips the remaining settings.
            Select Case modul
                ' Cari shows the cari, carkar and muhasebe reference pairs.
                Case Moduller.CariFis
                    GridView1.Columns("refno1").Visible = False
                    GridView1.Columns("refno2").Visible = False
                    GridView1.Columns("carrefno1").Visible = True
                    GridView1.Columns("carrefno2").Visible = True
                    GridView1.Columns("carkarrefno1").Visible = True
                    GridView1.Columns("carkarrefno2").Visible = True
                    GridView1.Columns("muhrefno1").Visible = True
                    GridView1.Columns("muhrefno2").Visible = True
                    GridView1.Columns("stkrefno1").Visible = False
                    GridView1.Columns("stkrefno2").Visible = False
                    GridView1.Columns("banrefno1").Visible = False
                    GridView1.Columns("banrefno2").Visible = False
                    GridView1.Columns("kasrefno1").Visible = False
                    GridView1.Columns("kasrefno2").Visible = False
                    GridView1.Columns("csnrefno1").Visible = False
                    GridView1.Columns("csnrefno2").Visible = False
                    GridView1.Columns("bankarrefno1").Visible = False
                    GridView1.Columns("bankarrefno2").Visible = False
                    Me.Text = "Aktarım Listesi (Cari)"
                ' Fatura shows the widest set: its own refno pair plus the cari, muhasebe, stok,
                ' banka and kasa pairs.
                Case Moduller.FaturaFis
                    GridView1.Columns("refno1").Visible = True
                    GridView1.Columns("refno2").Visible = True
                    GridView1.Columns("carrefno1").Visible = True
                    GridView1.Columns("carrefno2").Visible = True
                    GridView1.Columns("muhrefno1").Visible = True
                    GridView1.Columns("muhrefno2").Visible = True
                    GridView1.Columns("stkrefno1").Visible = True
                    GridView1.Columns("stkrefno2").Visible = True
                    GridView1.Columns("banrefno1").Visible = True
                    GridView1.Columns("banrefno2").Visible = True
                    GridView1.Columns("kasrefno1").Visible = True
                    GridView1.Columns("kasrefno2").Visible = True
                    GridView1.Columns("carkarrefno1").Visible = False
                    GridView1.Columns("carkarrefno2").Visible = False
                    GridView1.Columns("csnrefno1").Visible = False
                    GridView1.Columns("csnrefno2").Visible = False
                    GridView1.Columns("bankarrefno1").Visible = False
                    GridView1.Columns("bankarrefno2").Visible = False
                    Me.Text = "Aktarım Listesi (Fatura)"
                Case Moduller.MuhasebeFis
                    GridView1.Columns("refno1").Visible = False
                    GridView1.Columns("refno2").Visible = False
                    GridView1.Columns("carrefno1").Visible = False
                    GridView1.Columns("carrefno2").Visible = False
                    GridView1.Columns("muhrefno1").Visible = True
                    GridView1.Columns("muhrefno2").Visible = True
                    GridView1.Columns("stkrefno1").Visible = False
                    GridView1.Columns("stkrefno2").Visible = False
                    GridView1.Columns("banrefno1").Visible = False
                    GridView1.Columns("banrefno2").Visible = False
                    GridView1.Columns("kasrefno1").Visible = False
                    GridView1.Columns("kasrefno2").Visible = False
                    GridView1.Columns("carkarrefno1").Visible = False
                    GridView1.Columns("carkarrefno2").Visible = False
                    GridView1.Columns("csnrefno1").Visible = False
                    GridView1.Columns("csnrefno2").Visible = False
                    GridView1.Columns("bankarrefno1").Visible = False
                    GridView1.Columns("bankarrefno2").Visible = False
                    Me.Text = "Aktarım Listesi (Muhasebe)"
                ' Çek/Senet shows the cari, muhasebe, banka, kasa, csn and bankar pairs.
                Case Moduller.CekSenedFis
                    GridView1.Columns("refno1").Visible = False
                    GridView1.Columns("refno2").Visible = False
                    GridView1.Columns("carrefno1").Visible = True
                    GridView1.Columns("carrefno2").Visible = True
                    GridView1.Columns("muhrefno1").Visible = True
                    GridView1.Columns("muhrefno2").Visible = True
                    GridView1.Columns("stkrefno1").Visible = False
                    GridView1.Columns("stkrefno2").Visible = False
                    GridView1.Columns("banrefno1").Visible = True
                    GridView1.Columns("banrefno2").Visible = True
                    GridView1.Columns("kasrefno1").Visible = True
                    GridView1.Columns("kasrefno2").Visible = True
                    GridView1.Columns("carkarrefno1").Visible = False
                    GridView1.Columns("carkarrefno2").Visible = False
                    GridView1.Columns("csnrefno1").Visible = True
                    GridView1.Columns("csnrefno2").Visible = True
                    GridView1.Columns("bankarrefno1").Visible = True
                    GridView1.Columns("bankarrefno2").Visible = True
                    Me.Text = "Aktarım Listesi (Çek/Senet)"
                ' Banka shows only the banrefno and bankarrefno pairs.
                Case Moduller.BankaFis
                    GridView1.Columns("refno1").Visible = False
                    GridView1.Columns("refno2").Visible = False
                    GridView1.Columns("carrefno1").Visible = False
                    GridView1.Columns("carrefno2").Visible = False
                    GridView1.Columns("muhrefno1").Visible = False
                    GridView1.Columns("muhrefno2").Visible = False
                    GridView1.Columns("stkrefno1").Visible = False
                    GridView1.Columns("stkrefno2").Visible = False
                    GridView1.Columns("banrefno1").Visible = True
                    GridView1.Columns("banrefno2").Visible = True
                    GridView1.Columns("kasrefno1").Visible = False
                    GridView1.Columns("kasrefno2").Visible = False
                    GridView1.Columns("carkarrefno1").Visible = False
                    GridView1.Columns("carkarrefno2").Visible = False
                    GridView1.Columns("csnrefno1").Visible = False
                    GridView1.Columns("csnrefno2").Visible = False
                    GridView1.Columns("bankarrefno1").Visible = True
                    GridView1.Columns("bankarrefno2").Visible = True
                    Me.Text = "Aktarım Listesi (Banka)"
                ' Kasa shows only the kasrefno pair.
                Case Moduller.KasaFis
                    GridView1.Columns("refno1").Visible = False
                    GridView1.Columns("refno2").Visible = False
                    GridView1.Columns("carrefno1").Visible = False
                    GridView1.Columns("carrefno2").Visible = False
                    GridView1.Columns("muhrefno1").Visible = False
                    GridView1.Columns("muhrefno2").Visible = False
                    GridView1.Columns("stkrefno1").Visible = False
                    GridView1.Columns("stkrefno2").Visible = False
                    GridView1.Columns("banrefno1").Visible = False
                    GridView1.Columns("banrefno2").Visible = False
                    GridView1.Columns("kasrefno1").Visible = True
                    GridView1.Columns("kasrefno2").Visible = True
                    GridView1.Columns("carkarrefno1").Visible = False
                    GridView1.Columns("carkarrefno2").Visible = False
                    GridView1.Columns("csnrefno1").Visible = False
                    GridView1.Columns("csnrefno2").Visible = False
                    GridView1.Columns("bankarrefno1").Visible = False
                    GridView1.Columns("bankarrefno2").Visible = False
                    Me.Text = "Aktarım Listesi (Kasa)"
            End Select
        Catch ex As Exception
            ' Ensures a failed fill or column setup does not leave the shared connection open
            ' before the error is reported through Msg.Hata.
            If baglan.State = ConnectionState.Open Then baglan.Close()
            ZalvoVanCommon.ZalvoVan.Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GroupControl1_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl1.CustomButtonClick
        Try
            ' Reruns the load handler as a refresh. That handler catches its own errors, so this
            ' outer Catch only guards the call itself.
            aktarimlist_Load(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the detail rows for whichever header row gains focus. A negative handle means no data
    ''' row is focused, so the method exits and GridView2 keeps its previous contents.
    ''' </summary>
    Private Sub GridView1_FocusedRowObjectChanged(sender As Object, e As FocusedRowObjectChangedEventArgs) Handles GridView1.FocusedRowObjectChanged
        Try
            If GridView1.FocusedRowHandle < 0 Then Exit Sub
            Dim cmd As New SqlCommand
            If baglan.State = ConnectionState.Open Then baglan.Close()
            baglan.Open()
            cmd.Connection = baglan
            ' A timeout of 0 lets the detail query run with no time limit.
            cmd.CommandTimeout = 0
            ' Stays 0 for a module not listed below, so the query then looks for REFNO = 0.
            Dim refno As Integer = 0
            ' The key column depends on the module. For example, Cari reads carrefno1 rather than
            ' refno1, and Çek/Senet reads csnrefno1. The cell text is trimmed before conversion,
            ' so " 125 " becomes 125. An empty or DBNull cell yields an empty string, CInt throws,
            ' and the Catch block handles it.
            Select Case modul
                Case Moduller.CariFis
                    refno = CInt(GridView1.GetFocusedRowCellValue("carrefno1").ToString.Trim)
                Case Moduller.FaturaFis
                    refno = CInt(GridView1.GetFocusedRowCellValue("refno1").ToString.Trim)
                Case Moduller.MuhasebeFis
                    refno = CInt(GridView1.GetFocusedRowCellValue("muhrefno1").ToString.Trim)
                Case Moduller.CekSenedFis
                    refno = CInt(GridView1.GetFocusedRowCellValue("csnrefno1").ToString.Trim)
                Case Moduller.BankaFis
                    refno = CInt(GridView1.GetFocusedRowCellValue("banrefno1").ToString.Trim)
                Case Moduller.KasaFis
                    refno = CInt(GridView1.GetFocusedRowCellValue("kasrefno1").ToString.Trim)
            End Select

            ' NOLOCK reads without taking shared locks, so rows from uncommitted transfers can
            ' appear. Rows are sorted newest TARIH first, and refno is sent as text like the
            ' module.
            cmd.CommandText = "select * FROM " & ObredexName & "..TRANSFERHAR WITH(NOLOCK) WHERE REFNO=@refno AND MODUL=@modul ORDER BY TARIH DESC"
            cmd.Parameters.AddWithValue("@refno", refno.ToString)
            cmd.Parameters.AddWithValue("@modul", CInt(modul).ToString)
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl2.DataSource = dt
            baglan.Close()
            ' Format "G" shows the date with the long time, following the current culture.
            GridView2.Columns("TARIH").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            GridView2.Columns("TARIH").DisplayFormat.FormatString = "G"
            GridView2.Columns("TARIH").Caption = "Tarih"
            GridView2.Columns("KAYNAK").Caption = "Kaynak"
            GridView2.Columns("HEDEF").Caption = "Hedef"
            ' REFNO and MODUL are hidden because every returned row repeats the filter values.
            GridView2.Columns("REFNO").Visible = False
            GridView2.Columns("MODUL").Visible = False

        Catch ex As Exception
            ' Closes the connection left open by a failed fill or column setup before the error is
            ' shown.
            If baglan.State = ConnectionState.Open Then baglan.Close()
            ZalvoVanCommon.ZalvoVan.Common.Msg.Hata(ex)
            GridControl2.DataSource = ""
        End Try

    End Sub

    Private Sub BarButtonItem3_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            ' Closes this form.
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            ' Exports only the header grid, passing the form caption that the load handler set per
            ' module. The export window opens modally.
            Dim frm As New ObredexForms.FrmExport(GridView1, Text)
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            ' Same refresh as the group button: reloads the header list for the current module.
            aktarimlist_Load(sender, e)
        Catch ex As Exception

        End Try
    End Sub
End Class
