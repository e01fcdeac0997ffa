Imports System.IO

''' <summary>The sample data, a settings file and the main window; its new tabs, a query on MariaDB.</summary>
Public MustInherit Class AnaPencereIle
    Protected Ana As XtraForm1
    Protected Dosya As String

    <SetUp> Public Sub Ac()
        ' The sample databases are reloaded with an empty history, so each test starts from the
        ' same data.
        OrnekVeri()
        Dosya = AyarDosyasi()
        ' OK is set before the window opens, so any message box shown at start is answered and not
        ' left waiting.
        Cevapla("OK")
        Ana = AnaPencere()
        Bekle()
    End Sub

    <TearDown> Public Sub Kapat()
        ' The null check covers a setup that failed before the window was made.
        Ana?.Dispose()
        File.Delete(Dosya)
    End Sub

    ''' <summary>Clicks the ribbon item and returns the tab it opened.</summary>
    Protected Function Sekme(Of T As Form)(Dugme As DevExpress.XtraBars.BarItem) As T
        ' Single fails if the click opened no new T, more than one, or reused an existing tab.
        Dim Once = Ana.MdiChildren
        Dugme.PerformClick()
        Bekle()
        Return Ana.MdiChildren.Except(Once).OfType(Of T).Single
    End Function

    ''' <summary>The query's rows (tab-separated columns) as the mysql client gives them.</summary>
    Protected Shared Function Sorgu(Sql As String) As String
        ' -N drops column headers and -B gives tab-separated rows without borders. UTF-8 keeps
        ' Turkish text intact.
        Dim p As New ProcessStartInfo("mysql", $"-h127.0.0.1 -P{MariaPort} -u{Kullanici} -p{Sifre} -N -B --default-character-set=utf8mb4") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        Using Islem = Process.Start(p)
            Islem.StandardInput.Write(Sql)
            Islem.StandardInput.Close()
            ' Trim drops the final newline. The client's error output is not redirected, so a
            ' failing query returns what was printed before the error rather than throwing.
            Return Islem.StandardOutput.ReadToEnd.Trim
        End Using
    End Function

    ''' <summary>Runs Islem with a trigger that makes every insert into FIRMA2's Tablo fail.</summary>
    Protected Shared Sub Tetik(Tablo As String, Islem As Action)
        ' The trigger is dropped before it is created, so one left behind by an interrupted run
        ' doesn't make CREATE fail.
        Const Sil = "DROP TRIGGER IF EXISTS FIRMA2.ZV_HATA;"
        ' SIGNAL makes each insert fail with "deneme hatası", the text the tests look for.
        MariaDb(Sil & $"CREATE TRIGGER FIRMA2.ZV_HATA BEFORE INSERT ON FIRMA2.{Tablo} FOR EACH ROW SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT='deneme hatası';")
        Try
            Islem()
        Finally
            ' The trigger is dropped even when Islem or an assertion in it throws, so later tests
            ' can insert.
            MariaDb(Sil)
        End Try
    End Sub

    ''' <summary>Pumps the queue until Kosul holds (at most Saniye seconds).</summary>
    Protected Shared Sub BekleKi(Kosul As Func(Of Boolean), Optional Saniye As Integer = 30)
        Dim Son = Now.AddSeconds(Saniye)
        ' The condition is checked every 100 ms while the message queue runs. A timeout just
        ' returns, and the caller's assertion reports it.
        While Not Kosul() AndAlso Now < Son
            Bekle(100)
        End While
    End Sub
End Class

Public Class AktarimListeTestleri
    Inherits AnaPencereIle

    <SetUp> Public Sub Gecmis()
        ' Refs 9001 and 9002 are invoices (module 3) and 9101 is a ledger voucher (module 4). The
        ' module-4 history row for 9001 tests that history is filtered by module.
        MariaDb("INSERT INTO ZALVOVAN.TRANSFERFIS (MODUL,refno1,refno2,muhrefno1,muhrefno2) VALUES (3,9001,701,NULL,NULL),(3,9002,702,NULL,NULL),(4,NULL,NULL,9101,6005);
INSERT INTO ZALVOVAN.TRANSFERHAR (TARIH,REFNO,MODUL) VALUES ('2026-05-01',9001,3),('2026-05-02',9001,3),('2026-05-01',9002,3),('2026-05-03',9001,4),('2026-05-04',9101,4);")
    End Sub

    <Test> Public Sub FaturaListesiGecmisiVeDisaVer()
        Dim f = Sekme(Of FrmAktarimListFis)(Ana.BarButtonItem1)
        ' 9002 is listed above 9001.
        Assert.AreEqual({"9002", "9001"}, {f.GridView1.GetRowCellDisplayText(0, "refno1"), f.GridView1.GetRowCellDisplayText(1, "refno1")})
        Assert.AreEqual(2, f.GridView1.RowCount)
        f.GridView1.FocusedRowHandle = 1
        ' 9001 has three history rows, but one is module 4.
        Assert.AreEqual(2, f.GridView2.RowCount, "9001'in yalnız Fatura geçmişi")
        f.GridView1.FocusedRowHandle = 0
        Assert.AreEqual(1, f.GridView2.RowCount)

        Dim Csv = Path.GetTempFileName
        Diyalog(Of ObredexForms.FrmExport)(Sub() f.BarButtonItem2.PerformClick(),
            Sub(d)
                d.txtDosya.Text = Csv
                d.btnKaydet.PerformClick()
            End Sub)
        Dim Satirlar = File.ReadAllLines(Csv)
        File.Delete(Csv)
        ' The export has a title line, a header line and the two voucher rows.
        Assert.AreEqual(4, Satirlar.Length)
        Assert.AreEqual("Aktarım Listesi (Fatura)", Satirlar(0))
        StringAssert.Contains("Fatura 2", Satirlar(1))
        ' The Fatura list's header has no Cari Karşı column.
        StringAssert.DoesNotContain("Cari Karşı", Satirlar(1))
        StringAssert.StartsWith("9002,702", Satirlar(2))
    End Sub

    <Test> Public Sub MuhasebeListesiMuhasebeRefIleGecmis()
        Dim f = Sekme(Of FrmAktarimListFis)(Ana.BarButtonItem2)
        ' Only the module-4 transfer row is listed.
        Assert.AreEqual(1, f.GridView1.RowCount)
        Assert.AreEqual("Aktarım Listesi (Muhasebe)", f.Text)
        f.GridView1.FocusedRowHandle = 0
        Assert.AreEqual(1, f.GridView2.RowCount)
        ' Its history is found through muhrefno1 9101, not through the module-4 history row of
        ' 9001.
        Assert.AreEqual("9101", f.GridView2.GetRowCellDisplayText(0, "REFNO"))
    End Sub

    <Test> Public Sub KartListeleriModulunKartlariYenileIleYeniler()
        ' Each module gets one card: module ids 1, 2, 4, 41, 39, 38, in the order of ribbon items
        ' 3 to 8.
        MariaDb("INSERT INTO ZALVOVAN.TRANSFERKART (MODUL,KOD,TARIH) VALUES (1,'S1','2026-05-01'),(2,'C1','2026-05-01'),(4,'M1','2026-05-01'),(41,'H1','2026-05-01'),(39,'B1','2026-05-01'),(38,'K1','2026-05-01');")
        Dim Listeler = {Ana.BarButtonItem3, Ana.BarButtonItem4, Ana.BarButtonItem5, Ana.BarButtonItem6, Ana.BarButtonItem7, Ana.BarButtonItem8}.Select(Function(d) Sekme(Of FrmAktarimListKart)(d)).ToList
        ' "?" marks a list without exactly one row, so a wrong module filter shows in the array.
        Assert.AreEqual({"S1", "C1", "M1", "H1", "B1", "K1"}, Listeler.Select(Function(l) If(l.GridView1.RowCount = 1, l.GridView1.GetRowCellDisplayText(0, "KOD"), "?")).ToArray)

        MariaDb("INSERT INTO ZALVOVAN.TRANSFERKART (MODUL,KOD,TARIH) VALUES (1,'S2','2026-05-02');")
        ' BarButtonItem1 reloads the list, and the newer S2 comes first.
        Listeler(0).BarButtonItem1.PerformClick()
        Bekle()
        Assert.AreEqual(2, Listeler(0).GridView1.RowCount)
        Assert.AreEqual("S2", Listeler(0).GridView1.GetRowCellDisplayText(0, "KOD"))
    End Sub
End Class

''' <summary>The differences in tests/data/sample.sql's header, and transfer.sql's AKT-C01 (25) and AKT-100 (10, 2024).</summary>
Public Class FarkListeTestleri
    Inherits AnaPencereIle

    Private Shared Function Listele(f As FrmFarkList, Donem As Boolean, Fark As Boolean, Optional Ay As Integer = 0, Optional Yil As Integer = 0) As String
        ' Index 1 picks FIRMA1 as the source.
        f.txtKaynak.SelectedIndex = 1
        Assert.AreEqual("FIRMA2", f.txtHedef.SelectedItem)
        f.chkDonem.Checked = Donem
        f.chkFark.Checked = Fark
        ' On a single-line If, both assignments after Then depend on the condition.
        If Not Donem Then f.txtAy.SelectedItem = Ay : f.txtYil.SelectedItem = Yil
        f.SimpleButton1.PerformClick()
        ' FARK is formatted with no decimals, so −100.00 reads as −100.
        Return String.Join(" ", CType(f.GridControl1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) $"{r("KOD")}:{CDec(r("FARK")):0}"))
    End Function

    <Test> Public Sub CariFarklari()
        Dim f = Sekme(Of FrmFarkList)(Ana.BarButtonItem22)
        ' With Fark on, codes whose difference is zero, 120.001 and AKT-C02, drop out.
        Assert.AreEqual("120.002:-100 120.003:300 320.001:-200 AKT-C01:25", Listele(f, True, True))
        Assert.AreEqual("120.001:0 120.002:-100 120.003:300 320.001:-200 AKT-C01:25 AKT-C02:0", Listele(f, True, False))
        ' Limited to March 2026, only 120.002 differs.
        Assert.AreEqual("120.002:-100", Listele(f, False, True, 3, 2026))
    End Sub

    <Test> Public Sub MuhasebeFarklari()
        Dim f = Sekme(Of FrmFarkList)(Ana.BarButtonItem23)
        Assert.AreEqual("102.01:500 120.01:-50 600.01:-500 AKT-100:10", Listele(f, True, True))
        ' Limited to December 2025, AKT-100's difference of 10 falls outside and reads 0.
        Assert.AreEqual("100.01:0 102.01:500 120.01:0 600.01:-500 AKT-100:0", Listele(f, False, False, 12, 2025))
    End Sub
End Class
