Imports System.IO
Imports System.Reflection

''' <summary>
''' What the tests share: the repository's folders, a fresh settings file, the sample databases
''' and a hand that answers the message boxes the program shows.
''' </summary>
Public Module Ortam
    Public ReadOnly Kok As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Ortam).Assembly.Location), "..", "..", "..", ".."))
    Public ReadOnly SqlPort As String = If(Environment.GetEnvironmentVariable("ZALVOVAN_SQL_PORT"), "14330")
    Public ReadOnly MariaPort As String = If(Environment.GetEnvironmentVariable("ZALVOVAN_MARIADB_PORT"), "33306")
    Public Const Kullanici As String = "sa"
    Public Const Sifre As String = "Zalvo.2024"

    ''' <summary>Every message box text shown since the last Cevapla.</summary>
    Public ReadOnly Mesajlar As New List(Of String)
    Private WithEvents Zamanlayici As New Timer With {.Interval = 100}
    Private Cevap As String = "Yes"

    ''' <summary>From now on every message box is answered with the button of this text (Yes, No, OK).</summary>
    Public Sub Cevapla(Dugme As String)
        Cevap = Dugme
        Mesajlar.Clear()
        Zamanlayici.Start()
    End Sub

    Private Sub Zamanlayici_Tick(sender As Object, e As EventArgs) Handles Zamanlayici.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            Dim Dugmeler = f.GetType.GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
            If Dugmeler Is Nothing Then Continue For
            Mesajlar.Add(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
            Dim Hepsi As Button() = Dugmeler.GetValue(f)
            Dim Secilen = Hepsi.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text = Cevap)
            If Secilen Is Nothing Then Secilen = Hepsi.First(Function(b) b IsNot Nothing)
            Secilen.PerformClick()
        Next
    End Sub

    ''' <summary>Runs the Windows Forms queue for a while, so timers and shown forms get their turn.</summary>
    Public Sub Bekle(Optional Milisaniye As Integer = 300)
        Dim Son = Now.AddMilliseconds(Milisaniye)
        While Now < Son
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Runs SQL files (or text) on MariaDB with the mysql client.</summary>
    Public Sub MariaDb(Sql As String)
        Dim p As New ProcessStartInfo("mysql", $"-h127.0.0.1 -P{MariaPort} -u{Kullanici} -p{Sifre}") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardError = True}
        Using Islem = Process.Start(p)
            Islem.StandardInput.Write(Sql)
            Islem.StandardInput.Close()
            Dim Hata = Islem.StandardError.ReadToEnd
            Islem.WaitForExit()
            If Islem.ExitCode <> 0 Then Throw New Exception(Hata)
        End Using
    End Sub

    ''' <summary>The sample companies FIRMA1 (source) and FIRMA2 (target), and an empty transfer history.</summary>
    Public Sub OrnekVeri()
        MariaDb(File.ReadAllText(Path.Combine(Kok, "tests", "data", "sample.sql")) & vbLf &
                File.ReadAllText(Path.Combine(Kok, "tests", "data", "transfer.sql")) & vbLf &
                "DELETE FROM ZALVOVAN.TRANSFERFIS; DELETE FROM ZALVOVAN.TRANSFERHAR; DELETE FROM ZALVOVAN.TRANSFERKART;")
    End Sub

    ''' <summary>
    ''' A new settings file as the start script makes it, with the sistem row that Sistem
    ''' Bilgileri saves for the sample companies, and Param read from it.
    ''' </summary>
    Public Function AyarDosyasi(Optional SistemSatiri As Boolean = True) As String
        Dim Dosya = Path.Combine(Path.GetTempPath, "zalvovan-test-" & Guid.NewGuid.ToString("N") & ".mdb")
        Dim Sql = File.ReadAllText(Path.Combine(Kok, "src", "Schema", "settings.sql"))
        If SistemSatiri Then Sql &= $"{vbLf}INSERT INTO sistem VALUES('FIRMA1','FIRMA2','master','ZALVOVAN','127.0.0.1,{SqlPort}','{Kullanici}','{Sifre}');"
        Sqlite(Dosya, Sql)
        Common.ObredexBaglan.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Dosya
        Param.Read()
        Return Dosya
    End Function

    ''' <summary>Runs SQL on a settings file with the sqlite3 client; returns what it prints.</summary>
    Public Function Sqlite(Dosya As String, Sql As String) As String
        Dim p As New ProcessStartInfo("sqlite3", Dosya) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        Using Islem = Process.Start(p)
            Islem.StandardInput.Write(Sql)
            Islem.StandardInput.Close()
            Dim Cikti = Islem.StandardOutput.ReadToEnd
            Islem.WaitForExit()
            Return Cikti.Trim
        End Using
    End Function

    ''' <summary>A new main window, shown (Common.DtModul emptied first, as at a program start).</summary>
    Public Function AnaPencere() As XtraForm1
        Common.DtModul = New DataTable
        Dim Pencere As New XtraForm1
        Pencere.Show()
        Return Pencere
    End Function

    ''' <summary>
    ''' Runs Ac, which opens a T with ShowDialog, and Islem on that T while it is shown; a T that
    ''' Islem leaves open is then closed. Fails when no T was shown; an error in Islem is raised here.
    ''' </summary>
    Public Sub Diyalog(Of T As Form)(Ac As Action, Islem As Action(Of T))
        Dim Hata As Exception = Nothing, Goruldu = False
        Dim Bekci As New Timer With {.Interval = 100}
        AddHandler Bekci.Tick,
            Sub()
                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                If f Is Nothing Then Return
                Bekci.Stop()
                Goruldu = True
                Try
                    Islem(f)
                Catch ex As Exception
                    Hata = ex
                End Try
                If Not f.IsDisposed Then f.Dispose()
            End Sub
        Bekci.Start()
        Try
            Ac()
        Finally
            Bekci.Dispose()
        End Try
        If Hata IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Hata).Throw()
        If Not Goruldu Then Assert.Fail(GetType(T).Name & " açılmadı")
    End Sub

    ''' <summary>Closes every open window without asking (a test's leftovers).</summary>
    Public Sub PencereleriKapat()
        For Each f In Application.OpenForms.Cast(Of Form).ToArray
            f.Dispose()
        Next
    End Sub

    ''' <summary>Raises a control's event through its own On... method (OnDoubleClick, OnKeyDown).</summary>
    Public Sub Olay(Kontrol As Control, Yontem As String, e As EventArgs)
        GetType(Control).GetMethod(Yontem, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Kontrol, {e})
    End Sub

End Module
