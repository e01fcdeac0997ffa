''' <summary>Dönem Devri (FrmDevir) and Fiş Kilitleme (FrmSeviye), dialogs of the main window.</summary>
Public Class DevirTestleri
    Inherits AnaPencereIle

    ''' <summary>
    ''' Each of the two statements prints one comma-joined line of FIRMA2's opening rows dated
    ''' 2026-01-01. Sorgu joins the lines with a line feed and prints NULL when a table has none.
    ''' </summary>
    Private Const Acilis = "SELECT GROUP_CONCAT(CONCAT_WS(':',CARHARCARKOD,CARHARGCFLAG,CARHARTUTAR,CARHAROZELFIS) ORDER BY CARHARCARKOD) FROM FIRMA2.CARHAR WHERE CARHARTAR='2026-01-01';
SELECT GROUP_CONCAT(CONCAT_WS(':',MUHHARMUHKOD,MUHHARBATIPI,MUHHARTUTAR,MUHHAROZELFLAG) ORDER BY MUHHARMUHKOD) FROM FIRMA2.MUHHAR WHERE MUHHARTAR='2026-01-01';"

    Private Sub Devret()
        Diyalog(Of FrmDevir)(Sub() Ana.BarButtonItem9.PerformClick(),
            Sub(d)
                ' The dialog must open with FIRMA1 already chosen as the source.
                Assert.AreEqual("FIRMA1", d.txtKaynak.SelectedItem)
                d.txtYil.SelectedItem = 2025
                d.SimpleButton1.PerformClick()
            End Sub)
    End Sub

    ''' <summary>2025 in FIRMA1: 120.001 +1000, 120.002 +750, 120.003 0, 320.001 -1200; 102.01 +2500, 600.01 -2500, the rest 0.</summary>
    <Test> Public Sub DevirYilSonuBakiyeleriniAcilisOlarakYazar()
        Devret()
        ' Zero balances, 120.003 and the zero ledger accounts, write no row. A credit balance is
        ' written as flag 2 with a positive amount: 320.001 at −1200 becomes 2:1200.00. That makes
        ' five rows, matching the message.
        Assert.AreEqual("120.001:1:1000.00:0,120.002:1:750.00:0,320.001:2:1200.00:0" & vbLf & "102.01:1:2500.00:0,600.01:2:2500.00:0", Sorgu(Acilis))
        StringAssert.Contains("Yazılan hareket sayısı : 5", Mesajlar.Single)
    End Sub

    <Test> Public Sub DevirHatadaGeriAlinir()
        ' Only MUHHAR inserts fail, yet the CARHAR query also prints NULL, so the cari rows are
        ' undone too.
        Tetik("MUHHAR", AddressOf Devret)
        Assert.AreEqual("NULL" & vbLf & "NULL", Sorgu(Acilis))
        StringAssert.Contains("deneme hatası", Mesajlar.Single)
    End Sub

    ''' <summary>FIRMA1 up to 10.01.2026 at level 7; later rows and FIRMA2 keep their level.</summary>
    <Test> Public Sub KilitlemeSecilenSirketteTariheKadar()
        Diyalog(Of ObredexSeviye.FrmSeviye)(Sub() Ana.BarButtonItem10.PerformClick(),
            Sub(d)
                ' The list is ordered FIRMA2 first, so index 1 picks FIRMA1.
                Assert.AreEqual({"FIRMA2", "FIRMA1"}, d.txtSirket.Items.Cast(Of Object).ToArray)
                d.txtSirket.SelectedIndex = 1
                d.txtTarih.Value = New Date(2026, 1, 10)
                d.txtSeviye.Value = 7
                d.btnKilitle.PerformClick()
            End Sub)
        Assert.AreEqual("1001:7 1002:7 1003:0 1004:7 1005:7 1006:0 1007:0 1008:7 9201:7 9202:7",
                        Sorgu("SELECT GROUP_CONCAT(CONCAT(CARHARREFNO,':',CARHARSEVIYE) ORDER BY CARHARREFNO SEPARATOR ' ') FROM FIRMA1.CARHAR"))
        ' DISTINCT collapses the several MUHHAR rows of a ref, which expects one level per ref.
        Assert.AreEqual("2001:7 2002:0 2003:7 2004:0 9101:7 9102:7", Sorgu("SELECT GROUP_CONCAT(DISTINCT CONCAT(MUHHARREFNO,':',MUHHARSEVIYE) ORDER BY MUHHARREFNO SEPARATOR ' ') FROM FIRMA1.MUHHAR"))
        ' FIRMA1's invoices reach level 7, while no FIRMA2 row in CARHAR or FATFIS was touched.
        Assert.AreEqual("7 0 0", Sorgu("SELECT CONCAT_WS(' ',(SELECT MAX(FATFISSEVIYE) FROM FIRMA1.FATFIS),(SELECT COUNT(*) FROM FIRMA2.CARHAR WHERE CARHARSEVIYE=7),(SELECT COUNT(*) FROM FIRMA2.FATFIS WHERE FATFISSEVIYE=7))"))
    End Sub
End Class
