' Stand-in for the maker's shared library form ObredexForms.FrmExport (Dışa Ver), which can't be
' had here: a small dialog that writes what a grid view shows (its visible columns, captions as
' headers, in display order, and its rows as displayed) to a CSV file the user picks, with the
' title as the first line, and says how many rows it wrote. Only the members the program calls.
Imports System.IO
Imports System.Text

Namespace Global.ObredexForms
    Public Class FrmExport
        Inherits Form

        Private ReadOnly View As DevExpress.XtraGrid.Views.Grid.GridView
        Private ReadOnly Baslik As String
        Friend WithEvents txtDosya As TextBox
        Friend WithEvents btnGozat As Button
        Friend WithEvents btnKaydet As Button
        Private lblDosya As Label

        Public Sub New(view As DevExpress.XtraGrid.Views.Grid.GridView, title As String)
            Me.View = view
            Baslik = If(title, "")
            InitializeComponent()
            txtDosya.Text = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), DosyaAdi(Baslik) & ".csv")
        End Sub

        Private Sub InitializeComponent()
            lblDosya = New Label With {.Text = "Dosya", .Location = New Point(12, 15), .AutoSize = True}
            txtDosya = New TextBox With {.Location = New Point(60, 12), .Size = New Size(330, 20), .Name = "txtDosya"}
            btnGozat = New Button With {.Text = "...", .Location = New Point(395, 10), .Size = New Size(30, 24), .Name = "btnGozat"}
            btnKaydet = New Button With {.Text = "Kaydet", .Location = New Point(305, 45), .Size = New Size(120, 26), .Name = "btnKaydet"}
            Controls.AddRange(New Control() {lblDosya, txtDosya, btnGozat, btnKaydet})
            AcceptButton = btnKaydet
            ClientSize = New Size(440, 85)
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterParent
            Name = "FrmExport"
            Text = "Dışa Ver" & If(Baslik = "", "", " - " & Baslik)
        End Sub

        ''' <summary>The title with the characters a file name can't hold replaced.</summary>
        Private Shared Function DosyaAdi(Ad As String) As String
            If Ad.Trim = "" Then Ad = "Liste"
            For Each c In Path.GetInvalidFileNameChars()
                Ad = Ad.Replace(c, "_"c)
            Next
            Return Ad.Trim
        End Function

        Private Sub btnGozat_Click(sender As Object, e As EventArgs) Handles btnGozat.Click
            Using Dlg As New SaveFileDialog
                Dlg.Filter = "CSV dosyası (*.csv)|*.csv|Tüm dosyalar (*.*)|*.*"
                Dlg.DefaultExt = "csv"
                Dlg.AddExtension = True
                Dlg.Title = Text
                Try
                    If txtDosya.Text.Trim <> "" Then
                        Dlg.InitialDirectory = Path.GetDirectoryName(txtDosya.Text.Trim)
                        Dlg.FileName = Path.GetFileName(txtDosya.Text.Trim)
                    End If
                Catch
                End Try
                If Dlg.ShowDialog(Me) = DialogResult.OK Then txtDosya.Text = Dlg.FileName
            End Using
        End Sub

        Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
            Try
                If txtDosya.Text.Trim = "" Then
                    MessageBox.Show("Dosya seçiniz ...", "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Dim Adet As Integer = DosyaYaz(txtDosya.Text.Trim)
                MessageBox.Show(Adet.ToString & " satır dışa verildi." & vbCrLf & txtDosya.Text.Trim, "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DialogResult = DialogResult.OK
                Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' Writes the title line, a header line of the visible columns' captions (field name where
        ''' a caption is empty) in VisibleIndex order, then one line per row with each cell's
        ''' display text. Comma-separated, fields quoted where they hold a comma, quote or line
        ''' break, UTF-8 with BOM. Returns the number of rows written.
        ''' </summary>
        Public Function DosyaYaz(Dosya As String) As Integer
            Dim Kolonlar As New List(Of DevExpress.XtraGrid.Columns.GridColumn)
            For Each Kolon As DevExpress.XtraGrid.Columns.GridColumn In View.Columns
                If Kolon.Visible AndAlso Kolon.VisibleIndex >= 0 Then Kolonlar.Add(Kolon)
            Next
            Kolonlar = Kolonlar.OrderBy(Function(k) k.VisibleIndex).ToList

            Dim Adet As Integer = 0
            Using Yazici As New StreamWriter(Dosya, False, New UTF8Encoding(True))
                Yazici.WriteLine(Alan(Baslik))
                Yazici.WriteLine(String.Join(",", Kolonlar.Select(Function(k) Alan(If(String.IsNullOrEmpty(k.Caption), k.FieldName, k.Caption)))))
                For Satir As Integer = 0 To View.RowCount - 1
                    Dim Hucreler As New List(Of String)
                    For Each Kolon In Kolonlar
                        Hucreler.Add(Alan(View.GetRowCellDisplayText(Satir, Kolon)))
                    Next
                    Yazici.WriteLine(String.Join(",", Hucreler))
                    Adet += 1
                Next
            End Using
            Return Adet
        End Function

        Private Shared Function Alan(Deger As String) As String
            If Deger Is Nothing Then Return ""
            If Deger.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                Return """" & Deger.Replace("""", """""") & """"
            End If
            Return Deger
        End Function
    End Class
End Namespace
