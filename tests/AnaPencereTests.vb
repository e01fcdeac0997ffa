''' <summary>The main window: start, footer, Arka Planda Çalış / Göster, Yeniden Başlat, Çıkış.</summary>
<TestFixture>
Public Class AnaPencereTests
    ''' <summary>
    ''' This field is replaced by a new window in the exit test, after each path disposes the old
    ''' one.
    ''' </summary>
    Private Ana As XtraForm1

    <SetUp>
    Public Sub Hazirla()
        ' The settings file's sistem row names FIRMA1 as source and FIRMA2 as target. Param is
        ' read from it before the window starts.
        AyarDosyasi()
        Ana = AnaPencere()
    End Sub

    <TearDown>
    Public Sub Kapat()
        PencereleriKapat()
        Param.Read()
    End Sub

    <Test>
    Public Sub Baslangic_AltBilgiAyarlardakiSirketleriVeSaatiGosterirTimer2Yeniler()
        Assert.AreEqual({"FIRMA1", "FIRMA2", Now.ToString("dd.MM.yyyy")}, {Ana.txtKaynak.Text, Ana.txtHedef.Text, Ana.txtTarih.Text})
        ' AnaPencere empties DtModul first, so these ids, in this order, were filled in by the
        ' window's start.
        Assert.AreEqual("1 2 3 4 5 38 39 41", String.Join(" ", Common.DtModul.Rows.Cast(Of DataRow).Select(Function(r) r("id"))))
        Common.HedefSirket = "YENI"
        ' The 300 ms wait gives the window's timer a tick to copy HedefSirket into the footer.
        Bekle()
        Assert.AreEqual("YENI", Ana.txtHedef.Text)
    End Sub

    <Test>
    Public Sub ArkaPlandaCalis_PencereyiGizlerTepsidekiGosterGeriGetirir()
        Ana.BarButtonItem29.PerformClick()
        ' Hiding the window shows the tray icon, and the tray's Göster reverses both.
        Assert.AreEqual({False, True}, {Ana.Visible, Ana.ObredexNotify.Visible})
        Ana.ToolStripMenuItem2.PerformClick()
        Assert.AreEqual({True, False}, {Ana.Visible, Ana.ObredexNotify.Visible})
    End Sub

    <Test>
    Public Sub YenidenBaslat_ProgramYenidenAcilirAyarlardakiSirketleriGosterir()
        Assert.AreEqual("FIRMA1|FIRMA2", Calistir("yeniden"))
    End Sub

    ''' <summary>Ribbon Çıkış, the tray's Çıkış and the close button each ask; only Yes closes.</summary>
    <Test>
    Public Sub Cikis_UcYolDaSorarYalnizcaEvetKapatir()
        For Each Yol As Action(Of XtraForm1) In {Sub(f As XtraForm1) f.BarButtonItem31.PerformClick(), Sub(f As XtraForm1) f.ToolStripMenuItem1.PerformClick(), Sub(f As XtraForm1) f.Close()}
            Cevapla("No")
            Yol(Ana)
            ' Cevapla cleared Mesajlar, so the answered No shows exactly one question.
            Assert.AreEqual({"Programdan Çıkmak İstediğinizden Emin misiniz ..."}, Mesajlar)
            Assert.IsTrue(Ana.Visible)
            Cevapla("Yes")
            Yol(Ana)
            Assert.IsTrue(Ana.IsDisposed)
            ' Yes disposed the window, so each path needs a fresh one.
            Ana = AnaPencere()
        Next
    End Sub
End Class
