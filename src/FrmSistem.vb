' A settings form that loads and saves one row of connection and company settings in the "sistem"
' table. It also mirrors three of those values into "ayarlar". Both Load and save use the shared
' Baglandb connection. Save writes everything in one transaction, then restarts the application.
' Four button editors open FrmSirketList, passing in the editor that was clicked, and a fifth
' opens a file picker.
Imports DevExpress.XtraEditors
Imports ZalvoVanCommon.ZalvoVan
Imports ZalvoVanLibrary
Imports ZalvoVanUI

Public Class FrmSistem

    ''' <summary>
    ''' Load and save share this one connection, and each closes it if it is open before reopening,
    ''' so a connection left open earlier does not block them.
    ''' </summary>
    Dim Baglandb As New OleDb.OleDbConnection(Common.ObredexBaglan.ConnectionString)
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Try

            If Baglandb.State = ConnectionState.Open Then Baglandb.Close()
            Baglandb.Open()
            Dim Komut As New OleDb.OleDbCommand
            Komut.Connection = Baglandb
            Dim Tran As OleDb.OleDbTransaction
            Tran = Baglandb.BeginTransaction()
            Komut.Transaction = Tran
            ' A CommandTimeout of 0 makes the commands wait with no time limit.
            Komut.CommandTimeout = 0
            Try
                ' Clearing the whole table before the insert keeps "sistem" at one row, which is
                ' what Load's "top 1" expects.
                Komut.CommandText = "delete from sistem"
                Komut.ExecuteNonQuery()
                ' OleDb binds "?" placeholders by position, not by name, so the seven AddWithValue
                ' calls must stay in the same order as the column list.
                Komut.CommandText = "INSERT INTO sistem(kaynak,hedef,master,cabavt,servername,sqlusername,sqlpassword) values(?,?,?,?," & vbNewLine & "?,?,?)"
                Komut.Parameters.AddWithValue("@kaynak", txtsirket1.Text.Trim)
                Komut.Parameters.AddWithValue("@hedef", txtsirket2.Text.Trim)
                Komut.Parameters.AddWithValue("@master", txtmaster.Text.Trim)
                Komut.Parameters.AddWithValue("@cabavt", txtObredexSql.Text.Trim)
                Komut.Parameters.AddWithValue("@servername", txtservername.Text.Trim)
                Komut.Parameters.AddWithValue("@sqlusername", txtkullanici.Text.Trim)
                Komut.Parameters.AddWithValue("@sqlpassword", txtsifre.Text.Trim)
                Komut.ExecuteNonQuery()
                ' The insert's seven parameters are cleared so the count query and the three-value
                ' ayarlar command start with an empty collection.
                Komut.Parameters.Clear()

                Komut.CommandText = "select count(*) as say from ayarlar"
                Dim Rdr As OleDb.OleDbDataReader = Komut.ExecuteReader
                If Rdr.Read Then
                    Dim Say As Integer = CInt(Rdr("say"))
                    ' The reader is closed before the next command runs, because a connection with
                    ' an open reader cannot execute another command.
                    Rdr.Close()

                    ' With a count of 3, every row in ayarlar gets the same three values; with a
                    ' count of 0, a single row is inserted.
                    If Say > 0 Then
                        Komut.CommandText = "update ayarlar set kaynak=?,hedef=?,caba=?"
                        Komut.Parameters.AddWithValue("@kaynak", txtsirket1.Text.Trim)
                        Komut.Parameters.AddWithValue("@hedef", txtsirket2.Text.Trim)
                        Komut.Parameters.AddWithValue("@caba", txtObredexSql.Text.Trim)
                        Komut.ExecuteNonQuery()
                    Else
                        Komut.CommandText = "INSERT INTO ayarlar(kaynak,hedef,caba) values(?,?,?)"
                        Komut.Parameters.AddWithValue("@kaynak", txtsirket1.Text.Trim)
                        Komut.Parameters.AddWithValue("@hedef", txtsirket2.Text.Trim)
                        Komut.Parameters.AddWithValue("@caba", txtObredexSql.Text.Trim)
                        Komut.ExecuteNonQuery()
                    End If
                    ' The commit comes only after both tables are written; an exception at any
                    ' earlier step goes to Rollback, so neither table changes.
                    Tran.Commit()
                    Baglandb.Close()

                    Common.Msg.Mesaj("Sistem Ayarları Başarıyla Kayıt Edildi.", False)
                    ' The flag is set just before Application.Restart closes and relaunches the
                    ' program.
                    Param.Restart = True
                    Application.Restart()

                End If
            Catch ex As Exception
                Tran.Rollback()
                Baglandb.Close()
                Common.Msg.Hata(ex)
            End Try

        Catch ex As Exception
            ' This outer handler catches failures in opening the connection or starting the
            ' transaction, before Tran exists.
            Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub Sistem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            If Baglandb.State = ConnectionState.Open Then Baglandb.Close()
            Baglandb.Open()
            Dim Komut As New OleDb.OleDbCommand("select top 1 * from sistem", Baglandb)
            Dim Rdr As OleDb.OleDbDataReader = Komut.ExecuteReader
            If Rdr.Read Then
                ' ToString turns a DBNull column into an empty string, so null fields show as
                ' blank boxes.
                txtservername.Text = Rdr("servername").ToString.Trim
                txtsirket1.Text = Rdr("kaynak").ToString.Trim
                txtsirket2.Text = Rdr("hedef").ToString.Trim
                txtmaster.Text = Rdr("master").ToString.Trim
                txtObredexSql.Text = Rdr("cabavt").ToString.Trim
                txtkullanici.Text = Rdr("sqlusername").ToString.Trim
                txtsifre.Text = Rdr("sqlpassword").ToString.Trim
                ' This path is built from the startup folder and Common.ObredexAcName. It is
                ' filled only when a sistem row exists, and save never writes it.
                txtObredexVt.Text = Application.StartupPath + Common.ObredexAcName
            End If
            Baglandb.Close()

        Catch ex As Exception
            ' Closing here means a failed load does not leave the shared connection open.
            If Baglandb.State = ConnectionState.Open Then Baglandb.Close()
            Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Try

            Me.Close()
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub


    Private Sub Txtmaster_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtmaster.ButtonClick, txtsirket1.ButtonClick, txtsirket2.ButtonClick, txtObredexSql.ButtonClick
        Try

            ' One handler serves four editors, and the sender tells FrmSirketList which editor
            ' opened it.
            Dim Frm As New FrmSirketList(sender)
            Frm.ShowDialog()
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub TxtObredexVt_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtObredexVt.ButtonClick
        Try

            Dim OpenFile As New OpenFileDialog
            If OpenFile.ShowDialog() = DialogResult.OK Then
                ' The chosen path is only displayed; the save handler does not read this box.
                txtObredexVt.Text = OpenFile.FileName.Trim
            End If
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub
End Class
