Imports DevExpress.XtraEditors
Imports Microsoft.Win32

''' <summary>Sistem Bilgileri (FrmSistem, FrmSirketList) and Parametreler, and the rules they rest on.</summary>
<TestFixture>
Public Class AyarTests
    Private Dosya As String

    <SetUp>
    Public Sub Hazirla()
        Dosya = AyarDosyasi()
    End Sub

    <TearDown>
    Public Sub Kapat()
        PencereleriKapat()
    End Sub

    <Test>
    Public Sub SistemBilgileri_KayitliAyarlariGosterirSirketListesindenSecer()
        Dim Ana = AnaPencere()
        Diyalog(Of FrmSistem)(Sub() Ana.BarButtonItem11.PerformClick(),
            Sub(f)
                ' These are the values of the sistem row that AyarDosyasi inserted, with the
                ' server shown as host,port.
                Assert.AreEqual({"FIRMA1", "FIRMA2", "master", "ZALVOVAN", "127.0.0.1," & SqlPort, "sa", "Zalvo.2024"},
                                {f.txtsirket1.Text, f.txtsirket2.Text, f.txtmaster.Text, f.txtObredexSql.Text, f.txtservername.Text, f.txtkullanici.Text, f.txtsifre.Text})
                ' The list opens from the button inside the txtsirket1 editor. The inner Diyalog's
                ' timer still fires while the outer dialog's modal loop runs, so the dialogs can
                ' nest.
                Diyalog(Of FrmSirketList)(Sub() f.txtsirket1.Controls.OfType(Of Button).First.PerformClick(),
                                          Sub(l) Sec(l, "FIRMA2", "OnDoubleClick", EventArgs.Empty))
                Assert.AreEqual("FIRMA2", f.txtsirket1.Text)
                f.SimpleButton3.PerformClick()
            End Sub)
    End Sub

    <Test>
    Public Sub SistemBilgileri_KaydederYenidenBaslayanProgramYeniSirketleriGosterir()
        Assert.AreEqual("FIRMA2|FIRMA1", Calistir("sistem"))
    End Sub

    <Test>
    Public Sub SistemKaydi_HataVerirseGeriAlinirEskiSatirKalir()
        ' The RAISE aborts every insert into sistem. The old row still being there afterwards
        ' shows the whole save is undone, not only its insert.
        Sqlite(Dosya, "CREATE TRIGGER dolu BEFORE INSERT ON sistem BEGIN SELECT RAISE(ABORT, 'eklenemedi'); END;")
        Using f As New FrmSistem
            f.Show() : f.txtsirket1.Text = "YENI"
            ' OK answers the error box, and Cevapla cleared Mesajlar, so that box is the only
            ' message.
            Cevapla("OK") : f.SimpleButton2.PerformClick()
        End Using
        Assert.AreEqual(1, Mesajlar.Count)
        StringAssert.Contains("eklenemedi", Mesajlar(0))
        ' The sqlite3 client separates columns with | by default.
        Assert.AreEqual("FIRMA1|FIRMA2", Sqlite(Dosya, "select kaynak, hedef from sistem"))
    End Sub

    ''' <summary>The chosen name goes back only into a ButtonEdit (not a derived editor), on double-click or Enter.</summary>
    <Test>
    Public Sub SirketListesi_AdiYalnizcaButtonEditeCiftTiklamaVeyaEnterIleYazar()
        ' The ComboBoxEdit stands for a derived editor, which the list must not write into.
        Dim Kutu As New ButtonEdit, Combo As New ComboBoxEdit
        ' A key other than Enter must neither write the name nor close the list.
        Dim l = Sec(New FrmSirketList(Kutu), "FIRMA1", "OnKeyDown", New KeyEventArgs(Keys.Space))
        Assert.AreEqual("", Kutu.Text)
        Sec(l, "FIRMA1", "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.AreEqual({"FIRMA1", "True"}, {Kutu.Text, l.IsDisposed.ToString})
        l = Sec(New FrmSirketList(Combo), "FIRMA1", "OnDoubleClick", EventArgs.Empty)
        ' For the combo, the double-click writes nothing and the list stays open.
        Assert.AreEqual({"", "False"}, {Combo.Text, l.IsDisposed.ToString})
    End Sub

    ''' <summary>Shows the list (if not shown), focuses the row of Ad and raises the grid's event.</summary>
    Private Function Sec(l As FrmSirketList, Ad As String, Yontem As String, e As EventArgs) As FrmSirketList
        If Not l.Visible Then l.Show()
        ' The row handle equals the DataTable index only while the view is unsorted and
        ' unfiltered. A missing Ad gives IndexOf −1, so no row is focused.
        l.GridView1.FocusedRowHandle = CType(l.GridControl1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToList.IndexOf(Ad)
        ' Olay calls the grid's protected On... method, so the event is raised as if it came from
        ' the user.
        Olay(l.GridControl1, Yontem, e)
        Return l
    End Function

    ''' <summary>Saves, writes the Run value for Evet, asks before closing, and shows the saved values when opened again.</summary>
    <Test>
    Public Sub Parametreler_KaydederSorarakKapanirTekrarAcilincaKayitliDegerleriGosterir()
        Dim Ana = AnaPencere()
        ' CreateSubKey opens the HKCU Run key, creating it if absent. Each call opens a new key
        ' object.
        Dim Run = Function() Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        ' These are the Run value names whose data equals this executable's path.
        Dim Bizim = Function() Run().GetValueNames.Where(Function(v) Application.ExecutablePath.Equals(Run().GetValue(v))).ToArray
        ' Earlier entries are removed, so a count of one afterwards proves the save wrote exactly
        ' one.
        Array.ForEach(Bizim(), Sub(v) Run().DeleteValue(v))
        Diyalog(Of FrmParametreler)(Sub() Ana.BarButtonItem12.PerformClick(),
            Sub(f)
                Assert.AreEqual({"FIRMA1", "FIRMA2", "ZALVOVAN"}, {f.txtsirket1.Text, f.txtsirket2.Text, f.txtcabavt.Text})
                f.chkoto1.Checked = True : f.chkfatdurum.IsOn = True : f.txtfatsaha.Text = "Açıklama 1"
                ' Index 1 of the cari field list is read back below as "Özel Kod 2".
                f.chkstkkartdurum.IsOn = True : f.chkkayit1.Checked = True : f.kaybilkulkod.Text = "P01" : f.txtcarfissaha.SelectedIndex = 1 : f.chksevno2.Checked = True
                Cevapla("OK") : f.SimpleButton1.PerformClick()
                Assert.AreEqual({"Parametreler Başarıyla Kayıt Edildi..."}, Mesajlar)
                Cevapla("No") : f.SimpleButton2.PerformClick()
                ' Distinct allows the same question to be recorded on more than one timer tick
                ' before it closes.
                Assert.AreEqual({"Pencereyi Kapatmak İstediğinizden Emin misiniz..."}, Mesajlar.Distinct)
                Assert.IsTrue(f.Visible)
                Cevapla("Yes") : f.SimpleButton2.PerformClick()
                Assert.IsFalse(f.Visible)
            End Sub)
        ' Checking the autostart option made the save write one Run value for this executable.
        Assert.AreEqual(1, Bizim().Length)
        ' The value is removed again and flushed, so the test leaves the Run key without it.
        Array.ForEach(Bizim(), Sub(v) Run().DeleteValue(v))
        Run().Flush()
        Diyalog(Of FrmParametreler)(Sub() Ana.BarButtonItem12.PerformClick(),
            Sub(f)
                ' After reopening, the form shows the saved values, and each pair's partner reads
                ' the opposite.
                Assert.AreEqual({True, False, True, True}, {f.chkoto1.Checked, f.chkoto0.Checked, f.chkfatdurum.IsOn, f.chkstkkartdurum.IsOn})
                Assert.AreEqual({"Açıklama 1", "Özel Kod 2", "P01"}, {f.txtfatsaha.Text, f.txtcarfissaha.Text, f.kaybilkulkod.Text})
                Assert.AreEqual({True, False, True, False}, {f.chkkayit1.Checked, f.chkkayit2.Checked, f.chksevno2.Checked, f.chksevno1.Checked})
            End Sub)
    End Sub

    ''' <summary>"Ekrandaki Bilgiyi Kullan" with an empty Pers.Kodu or Seviye No: a message, nothing written.</summary>
    <Test>
    Public Sub Parametreler_BosPersonelKoduVeSeviyeNoReddedilirHicbirSeyYazilmaz()
        Using f As New FrmParametreler
            ' A field is picked first, so the refusals come from the empty code and level boxes.
            f.Show() : f.txtcarfissaha.SelectedIndex = 0
            f.chkkayit1.Checked = True : f.kaybilkulkod.Text = ""
            Cevapla("OK") : f.SimpleButton1.PerformClick()
            ' The code is now filled, leaving the empty level box with the screen option as the
            ' only thing to refuse.
            f.kaybilkulkod.Text = "P01" : f.chksevno1.Checked = True : f.sevno.Text = ""
            f.SimpleButton1.PerformClick()
        End Using
        ' The messages come in the order of the two clicks.
        Assert.AreEqual({"Lütfen Personel Kodunu Giriniz ...", "Lütfen Seviye No Belirtiniz..."}, Mesajlar.Take(2))
        ' Neither click wrote a row, so AYARLAR is still empty.
        Assert.AreEqual("0", Sqlite(Dosya, "select count(*) from AYARLAR"))
    End Sub

    ''' <summary>"Kaynak Fişten Al" is saved alike for vouchers and cards: the transfer keeps the source's user code and level.</summary>
    <Test>
    Public Sub Parametreler_KaynakFistenAlFisVeKartIcinAyniKaydedilir()
        Using f As New FrmParametreler
            f.Show() : f.txtcarfissaha.SelectedIndex = 0
            f.chkkayit2.Checked = True : f.chkkartkayit2.Checked = True : f.chksevno2.Checked = True : f.chkkartsevno2.Checked = True
            Cevapla("OK") : f.SimpleButton1.PerformClick()
        End Using
        ' The save is read straight back into Param, and all four flags set from the second option
        ' of each pair read True.
        Assert.AreEqual({True, True, True, True}, {Param.KayitSistem, Param.KartKayitSistem, Param.SeviyeSistem, Param.KartSeviyeSistem})
    End Sub

    ''' <summary>Each pair stays opposite; the code or level box is open only with "Ekrandaki Bilgiyi Kullan", and emptied when shut.</summary>
    <Test>
    Public Sub Parametreler_SecimCiftleriHepTersKalir()
        Using f As New FrmParametreler
            f.Show()
            For Each c In {Tuple.Create(f.chkkayit1, f.chkkayit2, CType(f.kaybilkulkod, Control)), Tuple.Create(f.chkkartkayit1, f.chkkartkayit2, CType(f.kartkayitbilkulkod, Control)),
                           Tuple.Create(f.chksevno1, f.chksevno2, CType(f.sevno, Control)), Tuple.Create(f.chkkartsevno1, f.chkkartsevno2, CType(f.kartsevno, Control))}
                ' Unchecking the first box must check its partner, disable the box and empty it.
                ' The "5" typed before shows the box is emptied, not just disabled.
                c.Item1.Checked = True : c.Item3.Text = "5" : c.Item1.Checked = False
                Assert.AreEqual({True, False, ""}, {c.Item2.Checked, c.Item3.Enabled, c.Item3.Text}, c.Item1.Name)
                ' Unchecking the second box flips the first back on and reopens the box.
                c.Item2.Checked = False
                Assert.AreEqual({True, True}, {c.Item1.Checked, c.Item3.Enabled}, c.Item1.Name)
            Next
            f.chkoto1.Checked = False
            Assert.IsTrue(f.chkoto0.Checked)
            f.chkoto0.Checked = False
            Assert.IsTrue(f.chkoto1.Checked)
            ' Yes answers any question shown while the form is disposed at the end of the Using.
            Cevapla("Yes")
        End Using
    End Sub

    ''' <summary>Each AYARLAR column that Parametreler writes reaches its own Param member, and only that one.</summary>
    <Test>
    Public Sub ParamRead_HerSutunuKendiUyesineOkur()
        ' These are boolean AYARLAR columns paired with the Param member each should set. A column
        ' may appear more than once.
        Dim Evetler = Ciftler("otomatikcalis:OtomatikAcilis stkkartaktarim:Stok.State stkkartdegistir:Stok.StokDegistir hizkartaktarim:Hizmet.State " &
            "hizkartdegistir:Hizmet.HizmetDegistir carkartaktarim:Cari.State carkartdegistir:Cari.CariDegistir muhkartaktarim:Muhasebe.State " &
            "muhkartdegistir:Muhasebe.MuhasebeDegistir kaskartaktarim:Kasa.State kaskartdegistir:Kasa.KasaDegistir bankartaktarim:Banka.State " &
            "bankartdegistir:Banka.BankaDegistir csnaktarim:CekSenetFis.State ftaktarim:Fatura.State muhaktarim:MuhasebeFis.State " &
            "kasaktarim:KasaFis.State banaktarim:BankaFis.State carfisaktarim:CariFis.State kaybilsistem:KayitSistem sevnosistem:SeviyeSistem " &
            "kartkaybilsistem:KartKayitSistem kartsevnosistem:KartSeviyeSistem")
        ' Each column alone is set to 1. The members reading True must then be exactly that
        ' column's members, so a column reaching a wrong or extra member fails.
        For Each Sutun In Evetler.Select(Function(x) x(0)).Distinct
            Sqlite(Dosya, $"DELETE FROM AYARLAR; INSERT INTO AYARLAR({Sutun}) VALUES(1);")
            Param.Read()
            ' Uye returns Object, and the Where converts it to Boolean. Every member not named
            ' must therefore read False.
            Assert.AreEqual(Evetler.Where(Function(x) x(0) = Sutun).Select(Function(x) x(1)), Evetler.Where(Function(x) Uye(x(1))).Select(Function(x) x(1)))
        Next
        Dim Metinler = Ciftler("ftsaha:Fatura.Saha ftdeger:Fatura.SahaDeger muhsaha:MuhasebeFis.Saha muhdeger:MuhasebeFis.SahaDeger kassaha:KasaFis.Saha " &
            "kasdeger:KasaFis.SahaDeger bansaha:BankaFis.Saha bandeger:BankaFis.SahaDeger csnsaha:CekSenetFis.Saha csndeger:CekSenetFis.SahaDeger " &
            "carfissaha:CariFis.Saha carfisdeger:CariFis.SahaDeger kaybilkulkod:KayitKulKod kartkaybilkulkod:KartKayitKulKod sevno:SeviyeNo kartsevno:KartSeviyeNo")
        ' Each text column gets its own name as its value. The two sevno columns are numeric and
        ' get the name's length instead: "sevno" becomes "5" and "kartsevno" becomes "9".
        Dim Degerler = Metinler.Select(Function(x) If(x(0).EndsWith("sevno"), x(0).Length.ToString, x(0)))
        ' All sixteen columns go into one row, so each must land in its own member and no other.
        Sqlite(Dosya, $"DELETE FROM AYARLAR; INSERT INTO AYARLAR({String.Join(",", Metinler.Select(Function(x) x(0)))}) VALUES('{String.Join("','", Degerler)}');")
        Param.Read()
        ' Every value is distinct, so two swapped members fail this comparison.
        Assert.AreEqual(Degerler, Metinler.Select(Function(x) Uye(x(1)).ToString))
    End Sub

    ''' <summary>"column:Member" pairs; a member by its path (OtomatikAcilis, Stok.State).</summary>
    Private Shared Function Ciftler(Metin As String) As String()()
        ' For example, "stkkartaktarim:Stok.State" becomes {"stkkartaktarim", "Stok.State"}.
        Return Metin.Split(" "c).Select(Function(x) x.Split(":"c)).ToArray
    End Function
    Private Shared Function Uye(Yol As String) As Object
        Dim Adlar = Yol.Split("."c)
        ' The first part names a public shared field of Param, hence GetValue(Nothing). A name
        ' that isn't such a field makes GetField return Nothing and this line throw.
        Dim Deger = GetType(Param).GetField(Adlar(0)).GetValue(Nothing)
        ' A second part is read as a property of that field's value through late binding.
        Return If(Adlar.Length = 1, Deger, CallByName(Deger, Adlar(1), CallType.Get))
    End Function
End Class
