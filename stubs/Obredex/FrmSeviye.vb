' Stand-in for the maker's shared library form ObredexSeviye.FrmSeviye (Fiş Kilitleme), which
' can't be had here: a small dialog that lists the companies it is given (in that order), takes a
' last date and a level number, and on Kilitle sets the level column (T+SEVIYE) of the chosen
' company's voucher tables on the rows dated up to that date, through the program's SQL
' connection (Common.ConnectionString). Only the members the program calls.
Imports System.Data.SqlClient
Imports ZalvoVanCommon.ZalvoVan

Namespace Global.ObredexSeviye
    Public Class FrmSeviye
        Inherits Form

        ''' <summary>The voucher tables, each with its T+TAR date and T+SEVIYE level columns.</summary>
        Public Shared ReadOnly Tablolar As String() = {"CARHAR", "FATFIS", "MUHHAR", "CSNHAR", "KASHAR", "BANHAR"}

        Friend WithEvents txtSirket As ComboBox
        Friend WithEvents txtTarih As DateTimePicker
        Friend WithEvents txtSeviye As NumericUpDown
        Friend WithEvents btnKilitle As Button

        Public Sub New(companies As List(Of String))
            InitializeComponent()
            If companies IsNot Nothing Then
                For Each Sirket In companies
                    txtSirket.Items.Add(Sirket)
                Next
            End If
            If txtSirket.Items.Count > 0 Then txtSirket.SelectedIndex = 0
        End Sub

        Private Sub InitializeComponent()
            txtSirket = New ComboBox With {.Name = "txtSirket", .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 12), .Size = New Size(180, 21)}
            txtTarih = New DateTimePicker With {.Name = "txtTarih", .Format = DateTimePickerFormat.Short, .Location = New Point(110, 39), .Size = New Size(180, 20), .Value = Today}
            txtSeviye = New NumericUpDown With {.Name = "txtSeviye", .Minimum = 0, .Maximum = 99, .Value = 1, .Location = New Point(110, 65), .Size = New Size(180, 20)}
            btnKilitle = New Button With {.Name = "btnKilitle", .Text = "Kilitle", .Location = New Point(110, 95), .Size = New Size(180, 26)}
            Controls.AddRange(New Control() {
                New Label With {.Text = "Şirket", .Location = New Point(12, 15), .AutoSize = True},
                New Label With {.Text = "Son Tarih", .Location = New Point(12, 42), .AutoSize = True},
                New Label With {.Text = "Seviye", .Location = New Point(12, 67), .AutoSize = True},
                txtSirket, txtTarih, txtSeviye, btnKilitle})
            ClientSize = New Size(305, 135)
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterScreen
            Name = "FrmSeviye"
            Text = "Fiş Kilitleme"
        End Sub

        Private Sub btnKilitle_Click(sender As Object, e As EventArgs) Handles btnKilitle.Click
            Try
                If txtSirket.SelectedIndex = -1 Then
                    MessageBox.Show("Şirket seçiniz ...", "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Dim Adet As Integer = Kilitle(txtSirket.SelectedItem.ToString, txtTarih.Value, CInt(txtSeviye.Value))
                MessageBox.Show(txtSirket.SelectedItem.ToString & " şirketinde " & txtTarih.Value.ToString("dd.MM.yyyy") &
                                " tarihine kadar olan fişlerden " & Adet.ToString & " satır " & CInt(txtSeviye.Value).ToString & ". seviyede kilitlendi.",
                                "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        ''' <summary>
        ''' Sets T+SEVIYE to Seviye on the rows of Sirket's voucher tables whose T+TAR falls on or
        ''' before SonTarih (the whole day), in one transaction, and returns how many rows it
        ''' changed; rows already at that level are not counted (nor touched).
        ''' </summary>
        Public Shared Function Kilitle(Sirket As String, SonTarih As Date, Seviye As Integer) As Integer
            Dim Adet As Integer = 0
            Using Baglan As New SqlConnection(Common.ConnectionString.ConnectionString)
                Baglan.Open()
                Dim Trans As SqlTransaction = Baglan.BeginTransaction
                Try
                    For Each T In Tablolar
                        Dim cmd As New SqlCommand
                        cmd.Connection = Baglan
                        cmd.Transaction = Trans
                        cmd.CommandText = "UPDATE " & Sirket & ".." & T & " SET " & T & "SEVIYE=@SEVIYE WHERE " & T & "TAR<@TARIH AND (" & T & "SEVIYE IS NULL OR " & T & "SEVIYE<>@SEVIYE)"
                        cmd.Parameters.AddWithValue("@SEVIYE", Seviye)
                        ' Before the start of the next day, so the whole of the last day is included.
                        cmd.Parameters.AddWithValue("@TARIH", SonTarih.Date.AddDays(1))
                        Adet += cmd.ExecuteNonQuery()
                    Next
                    Trans.Commit()
                Catch
                    Try
                        Trans.Rollback()
                    Catch
                    End Try
                    Throw
                End Try
            End Using
            Return Adet
        End Function
    End Class
End Namespace
