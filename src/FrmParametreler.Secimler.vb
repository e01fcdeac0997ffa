' Keeps pairs of option check boxes on the parameter form mutually exclusive and opens the
' database picker for the company fields. Each pair works through re-entrant events. Setting one
' box from the other's handler raises that box's own CheckedChanged, which sets the first box to
' the value it already has, so the chain stops after one round. The registration-code editors are
' enabled only while the first box of their pair is checked.
Imports ZalvoVanCommon.ZalvoVan

Partial Public Class FrmParametreler
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Chkkayit1_CheckedChanged(sender As Object, e As EventArgs) Handles chkkayit2.CheckedChanged, chkkayit1.CheckedChanged, chkhizkartdegistir.CheckedChanged, chkstkkartdegistir.CheckedChanged, chkmuhkartdegistir.CheckedChanged, chkkaskartdegistir.CheckedChanged, chkcsnkartdegistir.CheckedChanged, chkcarkartdegistir.CheckedChanged, chkbankartdegistir.CheckedChanged, chkkartkayit2.CheckedChanged, chkkartkayit1.CheckedChanged
        Try
            ' Checking chkkayit1 sets chkkayit2 to False, which re-enters this handler through the
            ' chkkayit2 branch. That branch sets chkkayit1 to True, already its value, so no
            ' further event fires, and kaybilkulkod stays enabled. A sender that is not a
            ' CheckEdit makes TryCast return Nothing, so reading Name throws, and the error is
            ' reported through Common.Msg.Hata.
            If TryCast(sender, DevExpress.XtraEditors.CheckEdit).Name = "chkkayit1" Then
                If chkkayit1.Checked Then
                    chkkayit2.Checked = False
                    kaybilkulkod.Enabled = True
                Else
                    chkkayit2.Checked = True
                    kaybilkulkod.Enabled = False
                End If
            ElseIf TryCast(sender, DevExpress.XtraEditors.CheckEdit).Name = "chkkayit2" Then
                If chkkayit2.Checked Then
                    chkkayit1.Checked = False
                    kaybilkulkod.Enabled = False
                Else
                    chkkayit1.Checked = True
                    kaybilkulkod.Enabled = True
                End If
            ElseIf TryCast(sender, DevExpress.XtraEditors.CheckEdit).Name = "chkkartkayit1" Then
                If chkkartkayit1.Checked Then
                    chkkartkayit2.Checked = False
                    kartkayitbilkulkod.Enabled = True
                Else
                    chkkartkayit2.Checked = True
                    kartkayitbilkulkod.Enabled = False
                End If
            ElseIf TryCast(sender, DevExpress.XtraEditors.CheckEdit).Name = "chkkartkayit2" Then
                If chkkartkayit2.Checked Then
                    chkkartkayit1.Checked = False
                    kartkayitbilkulkod.Enabled = False
                Else
                    chkkartkayit1.Checked = True
                    kartkayitbilkulkod.Enabled = True
                End If
            End If
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub


    Private Sub Sirket_sec(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtsirket1.ButtonClick, txtsirket2.ButtonClick, txtcabavt.ButtonClick
        Try
            ' The pressed ButtonEdit is handed to the list form, which writes the chosen database
            ' name into it. ShowDialog blocks until that form closes.
            Dim Frm As New FrmSirketList(sender)
            Frm.ShowDialog()
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub Chkoto1_CheckedChanged(sender As Object, e As EventArgs) Handles chkoto1.CheckedChanged
        Try
            ' chkoto1 and chkoto0 always end up opposite. Unchecking one checks the other, and the
            ' re-entered handler stops once the value no longer changes.
            If chkoto1.Checked Then
                chkoto0.Checked = False
            Else
                chkoto0.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Chkoto0_CheckedChanged(sender As Object, e As EventArgs) Handles chkoto0.CheckedChanged
        If chkoto0.Checked Then
            chkoto1.Checked = False
        Else
            chkoto1.Checked = True
        End If
    End Sub
End Class
