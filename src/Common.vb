Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO

Namespace Global.ZalvoVanCommon.ZalvoVan
    ''' <summary>
    ''' What every form shares: the SQL Server connection, the Access settings file and the company
    ''' names, filled by Param.Read; the message boxes and the grid layouts.
    ''' </summary>
    Public Class Common
        Public Shared ConnectionString As New SqlConnectionStringBuilder
        Public Shared ObredexAcName As String = "\ZalvoVan.mdb"
        Public Shared ObredexBaglan As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & ObredexAcName)
        Public Shared ObredexName As String = ""
        Public Shared KaynakSirket As String = ""
        Public Shared HedefSirket As String = ""
        Public Shared DtModul As New DataTable

        Public Class Msg
            Public Shared Sub Hata(ex As Exception)
                MessageBox.Show(ex.Message, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Sub

            Public Shared Sub Mesaj(Metin As String, Bilgi As Boolean)
                MessageBox.Show(Metin, "Bilgi", MessageBoxButtons.OK, If(Bilgi, MessageBoxIcon.Information, MessageBoxIcon.None))
            End Sub

            ''' <summary>Yes gives DialogResult.OK, any other answer Cancel.</summary>
            Public Shared Function Sor(Metin As String, Bilgi As Boolean) As DialogResult
                If MessageBox.Show(Metin, "Soru", MessageBoxButtons.YesNo, If(Bilgi, MessageBoxIcon.Question, MessageBoxIcon.None)) = DialogResult.Yes Then Return DialogResult.OK
                Return DialogResult.Cancel
            End Function
        End Class

        Public Class Lay
            ''' <summary>
            ''' Restores the view's layout saved under the key and saves it again when its form
            ''' closes. Each view of a form keeps its own file under the key.
            ''' </summary>
            Public Shared Sub EventObject(View As DevExpress.XtraGrid.Views.Grid.GridView, Anahtar As String)
                Dim Dosya As String = Path.Combine(Application.StartupPath, "Layout", Anahtar & "." & View.Name & ".xml")
                If File.Exists(Dosya) Then View.RestoreLayoutFromXml(Dosya)
                AddHandler View.GridControl.FindForm().FormClosed,
                    Sub()
                        Directory.CreateDirectory(Path.GetDirectoryName(Dosya))
                        View.SaveLayoutToXml(Dosya)
                    End Sub
            End Sub
        End Class
    End Class
End Namespace
