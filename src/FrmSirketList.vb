' Lists the databases on the SQL Server reached by Common.ConnectionString and returns the user's
' choice to the calling editor. The constructor stores that editor. Load fills the grid from
' sys.databases with the column named SIRDBNAME. A double-click or Enter copies the focused row's
' name into the editor and closes the form.
Imports ZalvoVanCommon.ZalvoVan

Partial Public Class FrmSirketList

#Region "Değişken Tanımlamaları"
    ''' <summary>
    ''' Held as Object, so calls on it are late bound.
    ''' </summary>
    Private Fbtn
#End Region


#Region "Constructor"

    Sub New(ByVal Btn)
        ' Bu çağrı, tasarımcı için gereklidir.
        InitializeComponent()
        ' InitializeComponent() çağrısından sonra ilk işlem olarak yapılanmalısınız.
        Fbtn = Btn
    End Sub
#End Region

#Region "Events"

    Private Sub FrmSirketList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim baglan As New SqlClient.SqlConnection(Common.ConnectionString.ConnectionString)
        Try
            If baglan.State = ConnectionState.Open Then baglan.Close()
            baglan.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = baglan
            cmd.CommandText = "SELECT name SIRDBNAME FROM sys.databases ORDER BY name"
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl1.DataSource = dt

            If baglan.State = ConnectionState.Open Then baglan.Close()

        Catch ex As Exception
            If baglan.State = ConnectionState.Open Then baglan.Close()
            Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            If Fbtn IsNot Nothing Then
                ' GetType Is compares exact types, so a class derived from ButtonEdit is not
                ' filled and the form stays open.
                If Fbtn.GetType Is GetType(DevExpress.XtraEditors.ButtonEdit) Then
                    TryCast(Fbtn, DevExpress.XtraEditors.ButtonEdit).Text = GridView1.GetFocusedRowCellValue("SIRDBNAME").ToString.Trim
                    Me.Close()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown
        Try
            ' Enter reuses the double-click path, so keyboard and mouse selection behave the same.
            If e.KeyCode = Keys.Enter Then GridControl1_DoubleClick(sender, e)
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
