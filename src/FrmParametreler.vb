' Edits the transfer settings and saves them. The load handler fills the switches, check boxes and
' text boxes from Param, Common and Config. The save button writes them back as the single AYARLAR
' row, plus the kaynak, hedef and cabavt columns of sistem, in one OleDb transaction on
' Common.ObredexBaglan. After the commit, Param.Read is called and a per-user Windows Run entry
' for auto-start is added or removed. The seviye no check boxes work in pairs like option buttons,
' and a code or level box that becomes disabled is emptied, so it is saved as an empty code or a
' level of 0.
Imports System.Data.OleDb
Imports ZalvoVanCommon.ZalvoVan
Imports ZalvoVanLibrary
Imports Microsoft.Win32


Partial Public Class FrmParametreler
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Butonlar"
    ''' <summary>
    ''' Saves the form. If validation fails, a message is shown, the box gets focus and nothing is
    ''' written. Otherwise the old row is replaced, sistem is updated and the transaction is
    ''' committed, then Param.Read runs and the Run entry is set.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Try
            ' A selected Kayıt Bilgisi or Seviye No option needs its box filled. Both checks run
            ' before the connection is opened, so stopping here touches no data.
            If chkkayit1.Checked = True And kaybilkulkod.Text = "" Then
                Common.Msg.Mesaj("Lütfen Personel Kodunu Giriniz ...", True)
                kaybilkulkod.Focus()
                Exit Sub
            End If
            If chksevno1.Checked = True And sevno.Text = "" Then
                Common.Msg.Mesaj("Lütfen Seviye No Belirtiniz...", True)
                sevno.Focus()
                Exit Sub
            End If
            ' Opening an OleDb connection that is already open throws, so an open connection is
            ' closed first and the transaction always starts on a fresh Open.
            If Common.ObredexBaglan.State = ConnectionState.Open Then Common.ObredexBaglan.Close()
            Common.ObredexBaglan.Open()
            Dim tran As OleDbTransaction = Common.ObredexBaglan.BeginTransaction
            Dim cmd As New OleDbCommand
            cmd.Transaction = tran
            cmd.Connection = Common.ObredexBaglan
            ' A timeout of 0 makes the commands wait without limit.
            cmd.CommandTimeout = 0
            Try
                ' Every AYARLAR row is deleted and exactly one is inserted. Because both steps run
                ' in the transaction, a failed insert rolls back the delete and the earlier
                ' settings stay.
                cmd.CommandText = "delete from AYARLAR"
                cmd.ExecuteNonQuery()
                ' Switch and check box states are joined into the SQL as True or False text. The
                ' level numbers are joined as quoted text: "3" becomes '3' and an empty box
                ' becomes '0'. Text such as "a" makes CInt throw while this string is built, after
                ' the delete, and the inner Catch rolls it back. The 17 question marks take the
                ' text values below.
                cmd.CommandText = "INSERT INTO AYARLAR(ftaktarim,ftsaha,ftdeger,
muhaktarim,muhsaha,muhdeger,
kaynak,hedef,caba,otomatikcalis,kaybilsistem,kaybilkulkod,sevnosistem,sevno,
stkkartaktarim,hizkartaktarim,muhkartaktarim,carkartaktarim,kaskartaktarim,bankartaktarim,csnaktarim,
kartkaybilsistem,kartkaybilkulkod,kartsevnosistem,kartsevno,
stkkartdegistir,carkartdegistir,muhkartdegistir,kaskartdegistir,bankartdegistir,hizkartdegistir,
kasaktarim,kassaha,kasdeger,banaktarim,bansaha,bandeger,csnsaha,csndeger,carfisaktarim,carfisdeger,carfissaha) 
values(" & chkfatdurum.IsOn & ",?,?," & chkmuhdurum.IsOn & ",?,?,
?,?,?," & If(chkoto0.Checked = True, "False", "True") & "," & If(chkkayit2.Checked = True, "True", "false") & ",
?," & If(chksevno2.Checked = True, "True", "False") & ",'" & If(sevno.Text = "", 0, CInt(sevno.Text)) & "'," & chkstkkartdurum.IsOn & ",
" & chkhizkartdurum.IsOn & "," & chkmuhkartdurum.IsOn & "," & chkcarkartdurum.IsOn & "," & chkkaskartdurum.IsOn & "," & chkbankartdurum.IsOn & "," & chkcsndurum.IsOn & ",
" & If(chkkartkayit2.Checked = True, "True", "False") & ",?," & If(chkkartsevno2.Checked = True, "True", "False") & ",'" & If(kartsevno.Text = "", 0, CInt(kartsevno.Text)) & "',
" & chkstkkartdegistir.Checked & "," & chkcarkartdegistir.Checked & "," & chkmuhkartdegistir.Checked & "," & chkkaskartdegistir.Checked & "," & chkbankartdegistir.Checked & "," & chkhizkartdegistir.Checked & ",
" & chkkasdurum.IsOn & ",?,?,
" & chkbandurum.IsOn & ",?,?,
?,?," & chkcarfisdurum.IsOn & ",?,?)"
                ' OleDb matches "?" parameters by position, not by name, so these 17 calls must
                ' keep the order of the placeholders in the SQL. For example, carfisdeger comes
                ' before carfissaha in both places.
                cmd.Parameters.AddWithValue("?", txtfatsaha.Text)
                cmd.Parameters.AddWithValue("?", txtfatdeger.Text)
                cmd.Parameters.AddWithValue("?", txtmuhsaha.Text)
                cmd.Parameters.AddWithValue("?", txtmuhdeger.Text)
                cmd.Parameters.AddWithValue("?", txtsirket1.Text)
                cmd.Parameters.AddWithValue("?", txtsirket2.Text)
                cmd.Parameters.AddWithValue("?", txtcabavt.Text)
                cmd.Parameters.AddWithValue("?", kaybilkulkod.Text.Trim())
                cmd.Parameters.AddWithValue("?", kartkayitbilkulkod.Text.Trim())
                cmd.Parameters.AddWithValue("?", txtkassaha.Text)
                cmd.Parameters.AddWithValue("?", txtkasdeger.Text)
                cmd.Parameters.AddWithValue("?", txtbansaha.Text)
                cmd.Parameters.AddWithValue("?", txtbandeger.Text)
                cmd.Parameters.AddWithValue("?", txtcsnsaha.Text)
                cmd.Parameters.AddWithValue("?", txtcsndeger.Text)
                cmd.Parameters.AddWithValue("?", txtcarfisdeger.Text.Trim())
                ' If no item is selected in the combo box, SelectedItem is Nothing and ToString
                ' throws, which rolls back the transaction.
                cmd.Parameters.AddWithValue("?", txtcarfissaha.SelectedItem.ToString().Trim())

                cmd.ExecuteNonQuery()
                ' The same command is reused, so the 17 insert parameters must be removed before
                ' the three update parameters are added.
                cmd.Parameters.Clear()
                ' The update has no WHERE, so it writes the trimmed company and caba values into
                ' every sistem row.
                cmd.CommandText = "update sistem set kaynak=?,hedef=?,cabavt=?"
                cmd.Parameters.AddWithValue("?", txtsirket1.Text.Trim())
                cmd.Parameters.AddWithValue("?", txtsirket2.Text.Trim())
                cmd.Parameters.AddWithValue("?", txtcabavt.Text.Trim)
                cmd.ExecuteNonQuery()
                tran.Commit()
                Common.ObredexBaglan.Close()
                ' Param.Read is called only after the commit and the close, once the new row is
                ' stored.
                ZalvoVanLibrary.Param.Read()
                ' The Run value is written when auto-start is chosen and removed when it is not.
                If chkoto1.Checked = True Then
                    Try
                        Dim Key As RegistryKey
                        ' The Run key is opened for writing under the current user. If it cannot
                        ' be opened, Key is Nothing, and the failing call is swallowed by the
                        ' empty Catch, so a registry failure never undoes the saved settings.
                        Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
                        Key.SetValue(My.Application.Info.CompanyName + ".exe", Application.ExecutablePath)
                        Key.Close()
                    Catch ex As Exception
                    End Try
                Else
                    Try
                        Dim Key As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
                        ' Passing False to DeleteValue means a value that is already absent raises
                        ' no error.
                        Key.DeleteValue(My.Application.Info.CompanyName + ".exe", False)
                        Key.Close()
                    Catch ex As Exception
                    End Try
                End If
                Common.Msg.Mesaj("Parametreler Başarıyla Kayıt Edildi...", True)

            Catch ex As Exception
                ' This Catch covers everything after BeginTransaction: the SQL build, the three
                ' commands, Param.Read and the success message.
                tran.Rollback()
                Common.ObredexBaglan.Close()
                Common.Msg.Hata(ex)
            End Try
        Catch ex As Exception
            ' This outer Catch only reports errors raised before the transaction exists, such as a
            ' failed Open.
            Common.Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form. Config flags enable or disable groups and card check boxes, but their values
    ''' are still loaded from Param, so a disabled control shows the stored setting.
    ''' </summary>
    Private Sub Parametreler_Load(sender As Object, e As EventArgs) Handles MyBase.Load 'FrmParametreler  load
        Try
            grpcarfis.Enabled = Config.CariFis
            grpfatura.Enabled = Config.Fatura
            grpmuhfis.Enabled = Config.MuhasebeFis
            grpcsnfis.Enabled = Config.CekSenetFisi
            grpkasfis.Enabled = Config.KasaFis
            grpbanfis.Enabled = Config.BankaFis

            chkstkkartdurum.Enabled = Config.StokKart
            chkstkkartdegistir.Enabled = Config.StokKart
            chkstkkartsil.Enabled = Config.StokKart
            chkcarkartdurum.Enabled = Config.CariKart
            chkcarkartdegistir.Enabled = Config.CariKart
            chkcarkartsil.Enabled = Config.CariKart
            chkmuhkartdurum.Enabled = Config.Muhasebe
            chkmuhkartdegistir.Enabled = Config.Muhasebe
            chkmuhkartSil.Enabled = Config.Muhasebe
            chkcsnkartdurum.Enabled = Config.CekSenetFisi
            chkcsnkartdegistir.Enabled = Config.CekSenetFisi
            chkcsnkartSil.Enabled = Config.CekSenetFisi
            chkkaskartdurum.Enabled = Config.KasaKart
            chkkaskartdegistir.Enabled = Config.KasaKart
            chkkaskartSil.Enabled = Config.KasaKart
            chkbankartdurum.Enabled = Config.BankaKart
            chkbankartdegistir.Enabled = Config.BankaKart
            chkbankartSil.Enabled = Config.BankaKart
            chkhizkartdurum.Enabled = Config.Hizmet
            chkhizkartdegistir.Enabled = Config.Hizmet
            chkhizkartSil.Enabled = Config.Hizmet

            ' The caba box always starts from Common.ObredexName, not from a value stored in
            ' AYARLAR.
            txtcabavt.Text = Common.ObredexName
            chkstkkartdurum.IsOn = Param.Stok.State
            chkhizkartdurum.IsOn = Param.Hizmet.State
            chkcarkartdurum.IsOn = Param.Cari.State
            chkmuhkartdurum.IsOn = Param.Muhasebe.State
            chkkaskartdurum.IsOn = Param.Kasa.State
            chkbankartdurum.IsOn = Param.Banka.State
            chkcsnkartdurum.IsOn = Param.CekSenet.State

            chkstkkartdegistir.Checked = Param.Stok.StokDegistir
            chkhizkartdegistir.Checked = Param.Hizmet.HizmetDegistir
            chkcarkartdegistir.Checked = Param.Cari.CariDegistir
            chkmuhkartdegistir.Checked = Param.Muhasebe.MuhasebeDegistir
            chkkaskartdegistir.Checked = Param.Kasa.KasaDegistir
            chkbankartdegistir.Checked = Param.Banka.BankaDegistir
            chkcsnkartdegistir.Checked = Param.CekSenet.CekSenetDegistir

            chkstkkartsil.Checked = Param.Stok.StokSil
            chkhizkartSil.Checked = Param.Hizmet.HizmetSil
            chkcarkartsil.Checked = Param.Cari.CariSil
            chkmuhkartSil.Checked = Param.Muhasebe.MuhasebeSil
            chkkaskartSil.Checked = Param.Kasa.KasaSil
            chkbankartSil.Checked = Param.Banka.BankaSil
            chkcsnkartSil.Checked = Param.CekSenet.CekSenetSil

            txtfatdeger.Text = Param.Fatura.SahaDeger
            txtmuhdeger.Text = Param.MuhasebeFis.SahaDeger
            txtkasdeger.Text = Param.KasaFis.SahaDeger
            txtbandeger.Text = Param.BankaFis.SahaDeger
            txtcsndeger.Text = Param.CekSenetFis.SahaDeger
            txtcarfisdeger.Text = Param.CariFis.SahaDeger

            txtfatsaha.Text = Param.Fatura.Saha
            txtmuhsaha.Text = Param.MuhasebeFis.Saha
            txtcarfissaha.Text = Param.CariFis.Saha
            txtbansaha.Text = Param.BankaFis.Saha
            txtkassaha.Text = Param.KasaFis.Saha
            txtcsnsaha.Text = Param.CekSenetFis.Saha

            chkfatdurum.IsOn = Param.Fatura.State
            chkmuhdurum.IsOn = Param.MuhasebeFis.State
            chkkasdurum.IsOn = Param.KasaFis.State
            chkbandurum.IsOn = Param.BankaFis.State
            chkcsndurum.IsOn = Param.CekSenetFis.State
            chkcarfisdurum.IsOn = Param.CariFis.State

            txtsirket1.Text = Common.KaynakSirket
            txtsirket2.Text = Common.HedefSirket

            ' The two auto-start boxes always get opposite states: chkoto1 (Evet) when auto-start
            ' was saved.
            chkoto0.Checked = Not Param.OtomatikAcilis
            chkoto1.Checked = Param.OtomatikAcilis
            ' The Kayıt Bilgisi and Seviye No pairs show as saved; a code or level box shut by its
            ' pair is emptied, so the values are set after the boxes.
            chkkayit1.Checked = Not Param.KayitSistem : chkkayit2.Checked = Param.KayitSistem
            chksevno1.Checked = Not Param.SeviyeSistem : chksevno2.Checked = Param.SeviyeSistem
            kaybilkulkod.Text = Param.KayitKulKod
            ' A stored level of 0 is the value saved for an empty box, so it is shown as empty
            ' again rather than as "0".
            sevno.Text = If(Param.SeviyeNo = 0, "", Param.SeviyeNo)

        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub Parametreler_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Only OK lets the form close; any other answer cancels. SimpleButton2 closes through
            ' Me.Close, so it also raises this question.
            If Common.Msg.Sor("Pencereyi Kapatmak İstediğinizden Emin misiniz...", True) = Windows.Forms.DialogResult.OK Then
                e.Cancel = False
            Else : e.Cancel = True
            End If
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Try
            ' Close raises FormClosing, which can still cancel the close.
            Me.Close()
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub
#End Region

#Region "Permisyonlar"
    ''' <summary>
    ''' One handler serves the two seviye no pairs. In each pair, checking one box clears the other
    ''' and unchecking one checks the other, and the level box is enabled only while the "1" box of
    ''' its pair is checked.
    ''' </summary>
    Private Sub Chksevno1_CheckedChanged(sender As Object, e As EventArgs) Handles chksevno2.CheckedChanged, chksevno1.CheckedChanged, chkkartsevno2.CheckedChanged, chkkartsevno1.CheckedChanged
        Try
            ' The sender is used late bound by control name, so a renamed control would match no
            ' branch and do nothing.
            If sender.name.ToString = "chksevno1" Then
                If chksevno1.Checked = True Then
                    ' Setting the partner box raises this handler again for the partner. There it
                    ' sets this box to the state it already has, so no further CheckedChanged
                    ' fires. For example, checking chksevno1 sets chksevno2 to False, and that
                    ' call leaves chksevno1 checked and sevno enabled.
                    chksevno2.Checked = False
                    sevno.Enabled = True
                Else
                    chksevno2.Checked = True
                    sevno.Enabled = False
                End If
            ElseIf sender.name.ToString = "chksevno2" Then
                If chksevno2.Checked = True Then
                    chksevno1.Checked = False
                    sevno.Enabled = False
                Else
                    chksevno1.Checked = True
                    sevno.Enabled = True
                End If
            ElseIf sender.name.ToString = "chkkartsevno1" Then
                If chkkartsevno1.Checked = True Then
                    chkkartsevno2.Checked = False
                    kartsevno.Enabled = True
                Else
                    chkkartsevno2.Checked = True
                    kartsevno.Enabled = False
                End If
            ElseIf sender.name.ToString = "chkkartsevno2" Then
                If chkkartsevno2.Checked = True Then
                    chkkartsevno1.Checked = False
                    kartsevno.Enabled = False
                Else
                    chkkartsevno1.Checked = True
                    kartsevno.Enabled = True
                End If
            End If
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Whenever one of the four code or level boxes is disabled, its text is cleared. Enabling a
    ''' box leaves its text alone.
    ''' </summary>
    Private Sub Sevno_EnabledChanged(sender As Object, e As EventArgs) Handles sevno.EnabledChanged, kaybilkulkod.EnabledChanged, kartkayitbilkulkod.EnabledChanged, kartsevno.EnabledChanged
        Try
            If sender.name.ToString = "kaybilkulkod" Then
                If Not kaybilkulkod.Enabled Then
                    ' An emptied code box is saved as an empty parameter, and an emptied level box
                    ' is saved as '0' by the insert above.
                    kaybilkulkod.Text = ""
                End If
            ElseIf sender.name.ToString = "sevno" Then
                If Not sevno.Enabled Then
                    sevno.Text = ""
                End If
            ElseIf sender.name.ToString = "kartkayitbilkulkod" Then
                If Not kartkayitbilkulkod.Enabled Then
                    kartkayitbilkulkod.Text = ""
                End If
            ElseIf sender.name.ToString = "kartsevno" Then
                If Not kartsevno.Enabled Then
                    kartsevno.Text = ""
                End If
            End If
        Catch ex As Exception
            Common.Msg.Hata(ex)
        End Try
    End Sub

#End Region

End Class
