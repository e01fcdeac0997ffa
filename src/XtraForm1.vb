' Acts as the program's main MDI window. The constructor fills the shared module table
' Common.DtModul, paints the footer and starts Timer2, whose ticks keep repainting the footer from
' the clock and the two company names held in Common. Ribbon buttons either open a list form as a
' non-modal MDI child, with a new instance on each click, or show a form as a modal dialog. Both
' explicit close commands, on the ribbon and in the tray menu, pass through FormClosing, which
' asks for confirmation. Hiding to the tray and restoring toggle the ObredexNotify icon in step
' with the window.
Imports ObredexForms
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports ZalvoVanCommon.ZalvoVan
Imports ObredexCommon.Obredex
Imports ZalvoVanUI


Public Class XtraForm1

    Dim Baglan As SqlConnection

    ''' <summary>
    ''' Footer runs first so the footer fields are filled before the first tick. Footer swallows its
    ''' own errors, so the catch below only sees failures from filling the module table or starting
    ''' the timer.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        Try

            Footer()

            ' The id column is typed Integer, so the DataTable converts the string ids in the rows
            ' below when they are added. A value that could not be converted would throw and land
            ' in the catch.
            Common.DtModul.Columns.Add("id", GetType(Integer))
            Common.DtModul.Columns.Add("name", GetType(String))
            Common.DtModul.Rows.Add(New Object() {"1", "Stok"})
            Common.DtModul.Rows.Add(New Object() {"2", "Cari"})
            Common.DtModul.Rows.Add(New Object() {"3", "Fatura"})
            Common.DtModul.Rows.Add(New Object() {"4", "Muhasebe"})
            Common.DtModul.Rows.Add(New Object() {"5", "Çek/Senet"})
            Common.DtModul.Rows.Add(New Object() {"38", "Kasa"})
            Common.DtModul.Rows.Add(New Object() {"39", "Banka"})
            Common.DtModul.Rows.Add(New Object() {"41", "Hizmet"})
            Timer2.Start()
        Catch ex As Exception
            Dim frm As New FrmSistem
            frm.ShowDialog()
        End Try
    End Sub
    Private Sub RibbonControl1_ApplicationButtonClick(sender As Object, e As EventArgs) Handles RibbonControl1.ApplicationButtonClick
        Try
            ' The address is handed to the shell to open, and any failure, such as no registered
            ' handler, is ignored.
            Process.Start("www.vendor.example")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub XtraForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem22_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem22.ItemClick
        Try
            ' Each click creates a new non-modal MDI child, so repeated clicks stack several
            ' copies. As in the other ribbon handlers except BarButtonItem27, errors are silently
            ' ignored.
            Dim frm As New FrmFarkList(FrmFarkList.IslemType.Cari)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BarButtonItem23_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem23.ItemClick
        Try
            Dim frm As New FrmFarkList(FrmFarkList.IslemType.Muhasebe)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem11_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        Try
            ' ShowDialog blocks until the form is closed. The same form is also the fallback the
            ' constructor opens when setup fails.
            Dim frm As New FrmSistem
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem12_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        Try
            Dim frm As New FrmParametreler
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem9_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        Try
            Dim frm As New FrmDevir
            frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem14_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            ' FrmAktarimListFis and FrmAktarimListKart each take an Enums.Moduller value. The
            ' handlers from here through BarButtonItem8 differ only in which form they open and
            ' which value they pass.
            Dim frm As New FrmAktarimListFis(Enums.Moduller.Fatura)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            Dim frm As New FrmAktarimListFis(Enums.Moduller.Muhasebe)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            Dim frm As New FrmAktarimListKart(Enums.Moduller.Stok)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try
            Dim frm As New FrmAktarimListKart(Enums.Moduller.Cari)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Try
            Dim frm As New FrmAktarimListKart(Enums.Moduller.Muhasebe)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Try
            Dim frm As New FrmAktarimListKart(Enums.Moduller.Hizmet)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        Try
            Dim frm As New FrmAktarimListKart(Enums.Moduller.Banka)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem8_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        Try
            Dim frm As New FrmAktarimListKart(Enums.Moduller.Kasa)
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem10_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        Try
            ' HedefSirket goes in at index 0 and KaynakSirket at index 1, both read at click time,
            ' so values changed elsewhere in Common are picked up.
            Dim Sirket As New List(Of String)
            Sirket.Add(Common.HedefSirket)
            Sirket.Add(Common.KaynakSirket)
            Dim Frm As New ObredexSeviye.FrmSeviye(Sirket)
            Frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem31_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem31.ItemClick
        Try
            ' Close raises FormClosing, so this exit still asks for confirmation and may be
            ' cancelled.
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub XtraForm1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Only an OK answer lets the close go ahead, and any other result cancels it. If Sor
            ' throws, Cancel keeps the value the event arrived with.
            If Common.Msg.Sor("Programdan Çıkmak İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BarButtonItem30_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem30.ItemClick
        Try
            ' Restart shuts the application down and starts a new instance. Any error it raises is
            ' ignored.
            Application.Restart()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BarButtonItem29_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem29.ItemClick
        Try
            ' The form is hidden rather than closed, so it and its timer keep running, and the
            ' notify icon becomes the way back.
            Hide()
            ObredexNotify.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Try
            ' Reverses BarButtonItem29: the window is shown again and the tray icon is removed.
            Show()
            ObredexNotify.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' Closing from the tray menu also goes through the FormClosing confirmation, even
            ' while the window is hidden.
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Formats with the current culture, so the day name in txtGun follows the system language. At
    ''' 14:05:09, txtSaat shows 14:05 and txtSaniye shows 09. txtTarih shows day, month and
    ''' four-digit year separated by dots.
    ''' </summary>
    Sub Footer()
        Try
            Dim Simdi As Date = Now
            txtGun.Text = Simdi.ToString("dddd")
            txtSaat.Text = Simdi.ToString("HH:mm")
            txtSaniye.Text = Simdi.ToString("ss")
            txtTarih.Text = Simdi.ToString("dd.MM.yyyy")
            ' Company names are read fresh on every call, so a change in Common appears on the
            ' next timer tick without extra wiring.
            txtHedef.Text = Common.HedefSirket
            txtKaynak.Text = Common.KaynakSirket
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Timer2 keeps the default 100 ms interval, so the clock and both company names refresh
    ''' about ten times a second.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Try
            Footer()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem27_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem27.ItemClick
        Try
            ' Transfer is called before the window is built; if it throws, the catch skips the
            ' window and shows the error. Each click starts a new transfer and opens a new window.
            Dim Aktarim = New ZalvoVanLibrary.AktGenel
            Aktarim.Transfer()

            Dim frm As New DevExpress.XtraEditors.XtraForm
            ' The split container fills the new form and the user control fills Panel1. Panel2
            ' gets no content here.
            Dim sp As New DevExpress.XtraEditors.SplitContainerControl With {.Dock = DockStyle.Fill}
            frm.Controls.Add(sp)

            sp.Panel1.Controls.Add(New UserControl1() With {.Dock = DockStyle.Fill})
            frm.MdiParent = Me
            frm.Text = "Bekleyen & Günlük Aktarımlar"
            frm.Show()
        Catch ex As Exception
            ' Unlike the other handlers, this one reports errors to the user through
            ' Common.Msg.Hata.
            Common.Msg.Hata(ex)

        End Try
    End Sub
End Class
