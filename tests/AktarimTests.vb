''' <summary>Bekleyen &amp; Günlük Aktarımlar: a transfer pass (AktGenel) on tests/data/transfer.sql and its window (UserControl1).</summary>
Public Class AktarimTestleri
    Inherits AnaPencereIle

    ''' <summary>Saves an AYARLAR row as Parametreler does (the columns given, the others No/empty) and reads it again.</summary>
    Private Sub Ayarla(Kolonlar As String, Degerler As String)
        ' The DELETE leaves AYARLAR with only this row. Param.Read has to follow, or the pass
        ' would keep the settings loaded at setup.
        Sqlite(Dosya, $"DELETE FROM AYARLAR; INSERT INTO AYARLAR ({Kolonlar}) VALUES ({Degerler});")
        Param.Read()
    End Sub

    ''' <summary>Clicks Bekleyen &amp; Günlük Aktarımlar, waits for the pass and returns the window's UserControl1.</summary>
    Private Function Aktar() As ZalvoVanUI.UserControl1
        ' SonAktarim is read before the click, so the wait ends only when a pass newer than any
        ' earlier one has finished. The second Aktar call in the first test depends on this.
        Dim Once = AktGenel.SonAktarim
        Dim Pencere = Sekme(Of Form)(Ana.BarButtonItem27)
        ' BekleKi gives up quietly after 30 seconds. A pass that never finishes shows up in the
        ' assertions that follow, not here.
        BekleKi(Function() AktGenel.SonAktarim > Once)
        Assert.AreEqual("Bekleyen & Günlük Aktarımlar", Pencere.Text)
        ' The window's first control is reached late-bound through CObj, and its first panel's
        ' first control must be the UserControl1. The implicit conversion on return fails if that
        ' layout changes.
        Return CObj(Pencere.Controls(0)).Panel1.Controls(0)
    End Function

    <Test> Public Sub EslesenFislerVeEksikKartlarBirKezAktarilir()
        ' Kaybilsistem 0 with code TEST and sevnosistem 1 make vouchers take the screen's
        ' personnel code and the source's level, so sevno 9 is unused. Kartkaybilsistem 1 and
        ' kartsevnosistem 0 make cards take the source's code, so 'EKRAN' is unused, and the
        ' screen's level 5. Of the Degistir flags only the stock one is set.
        Ayarla("ftaktarim,ftsaha,ftdeger,muhaktarim,muhsaha,muhdeger,carfisaktarim,carfissaha,carfisdeger,kasaktarim,kassaha,kasdeger,banaktarim,bansaha,bandeger,csnaktarim,csnsaha,csndeger," &
               "kaybilsistem,kaybilkulkod,sevnosistem,sevno,stkkartaktarim,stkkartdegistir,carkartaktarim,muhkartaktarim,hizkartaktarim,kaskartaktarim,bankartaktarim,kartkaybilsistem,kartkaybilkulkod,kartsevnosistem,kartsevno",
               "1,'Özel Kod 1','AKTAR',1,'Özel Kod 2','AKTAR',1,'Açıklama 1','AKTAR',1,'Özel Kod 1','AKTAR',1,'Özel Kod 1','AKTAR',1,'Açıklama 2','AKTAR',0,'TEST',1,9,1,1,1,1,1,1,1,1,'EKRAN',0,5")
        ' GridView1 must later hold exactly six rows, the pass's own. That shows this differently
        ' dated history row is kept out of the day's list.
        MariaDb("INSERT INTO ZALVOVAN.TRANSFERHAR (TARIH,REFNO,MODUL) VALUES ('2026-05-01',8000,3);") ' not of today
        Dim Pencere = Aktar()
        ' SonHatalar is empty only when no module reported an error during the pass.
        Assert.IsEmpty(AktGenel.SonHatalar)
        ' Each pair reads MODUL:source ref>target ref. COALESCE takes whichever ref column the
        ' module fills, so a Fatura row comes from refno1/refno2 and a Muhasebe row from
        ' muhrefno1/muhrefno2.
        Assert.AreEqual("2:9201>5009 3:9001>701 3:9002>702 4:9101>6005 5:9501>1 38:9301>1", Sorgu("SELECT GROUP_CONCAT(CONCAT(MODUL,':',COALESCE(refno1,carrefno1,muhrefno1,csnrefno1,kasrefno1,banrefno1)," &
                        "'>',COALESCE(refno2,carrefno2,muhrefno2,csnrefno2,kasrefno2,banrefno2)) ORDER BY MODUL,refno1 SEPARATOR ' ') FROM ZALVOVAN.TRANSFERFIS"))
        ' Both rows of 9001; the level kept from the source, the personnel code from the screen.
        Assert.AreEqual("2 150.00 1 TEST 1", Sorgu("SELECT CONCAT_WS(' ',COUNT(*),SUM(FATFISTUTAR),MAX(FATFISSEVIYE),MIN(FATFISKAYITKULKOD),MIN(DATE(FATFISKAYITTARIH))=CURDATE()) FROM FIRMA2.FATFIS WHERE FATFISREFNO=701"))
        ' Cards: the missing added (level from the screen, code from the source), AKT-S03 updated, AKT-C02 (Degistir off) and AKT-K01 (same) left alone.
        Assert.AreEqual("1AKT-S01Ekleme 1AKT-S02Ekleme 1AKT-S03Güncelleme 2AKT-C01Ekleme 4AKT-100Ekleme 39AKT-B01Ekleme 41AKT-H01Ekleme",
                        Sorgu("SELECT GROUP_CONCAT(CONCAT(MODUL,KOD,ISLEM) ORDER BY MODUL,KOD SEPARATOR ' ') FROM ZALVOVAN.TRANSFERKART"))
        ' AKT-S03 now has the source's name, and AKT-C02 keeps its old title. The new service card
        ' has level 5 with the source's user code. The cash card already in the target keeps its
        ' own level and code.
        Assert.AreEqual("Pul M8|Eski Unvan Ltd.|5KAYNAK|2HEDEF", Sorgu("SELECT CONCAT_WS('|',(SELECT STKADI FROM FIRMA2.STKKART WHERE STKKOD='AKT-S03'),(SELECT CARUNVAN FROM FIRMA2.CARKART WHERE CARKOD='AKT-C02')," &
                        "(SELECT CONCAT(HIZSEVIYE,HIZKAYITKULKOD) FROM FIRMA2.HIZKART),(SELECT CONCAT(KASSEVIYE,KASKAYITKULKOD) FROM FIRMA2.KASKART))"))
        ' The grid may still be filling when Aktar returns, so the count is polled for up to 8
        ' seconds before the exact check below.
        BekleKi(Function() Pencere.GridView1.RowCount = 6, 8)
        Assert.AreEqual({6, 0}, {Pencere.GridView1.RowCount, Pencere.GridView2.RowCount}, "günün aktarımları, bekleyenler")

        ' The three counts come back as three lines of one string, so a single comparison covers
        ' transfer records, card records and invoices.
        Const Durum = "SELECT COUNT(*) FROM ZALVOVAN.TRANSFERFIS UNION ALL SELECT COUNT(*) FROM ZALVOVAN.TRANSFERKART UNION ALL SELECT COUNT(*) FROM FIRMA2.FATFIS"
        Dim Once = Sorgu(Durum)
        ' Sekme needs a new tab on each click, because its Single fails if the earlier tab is
        ' reused. The second pass must then add nothing, since every record is already in the
        ' history.
        Aktar()
        Assert.AreEqual(Once, Sorgu(Durum), "ikinci geçiş")
    End Sub

    <Test> Public Sub HataVerenModulDigerleriniDurdurmaz()
        ' Only the cari and invoice modules are on, both taking the user code and level from the
        ' source voucher.
        Ayarla("carfisaktarim,carfissaha,carfisdeger,ftaktarim,ftsaha,ftdeger,kaybilsistem,sevnosistem", "1,'Açıklama 1','AKTAR',1,'Özel Kod 1','AKTAR',1,1")
        Dim Pencere As ZalvoVanUI.UserControl1 = Nothing
        ' Tetik makes every insert into FIRMA2.CARHAR fail during the pass. Pencere is set inside
        ' the lambda because Tetik takes an Action.
        Tetik("CARHAR", Sub() Pencere = Aktar())
        ' Both invoices are recorded as module 3 even though the cari module failed. No cari
        ' record is written.
        Assert.AreEqual("3 3", Sorgu("SELECT GROUP_CONCAT(MODUL SEPARATOR ' ') FROM ZALVOVAN.TRANSFERFIS"))
        ' The cari voucher landed at 5009 in the first test; here no row above 5008 exists, so the
        ' failure left nothing behind.
        Assert.AreEqual("0", Sorgu("SELECT COUNT(*) FROM FIRMA2.CARHAR WHERE CARHARREFNO>5008"))
        ' This is a function so that each poll of BekleKi reads the error list afresh.
        Dim Hata = Function() Pencere.lstHata.Items.Cast(Of Object).Any(Function(x) x.ToString.StartsWith("Cari fişleri: Ref. No 9201"))
        BekleKi(Hata, 8)
        Assert.IsTrue(Hata())
        ' The failed voucher stays listed as pending, with its source ref.
        Assert.AreEqual(1, Pencere.GridView2.RowCount)
        Assert.AreEqual("9201", Pencere.GridView2.GetRowCellDisplayText(0, "REFNO"), "bekleyen")
    End Sub
End Class
