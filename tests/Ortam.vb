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
        Dim p As New ProcessStartInfo("sqlite3", Dosya) With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using Islem = Process.Start(p)
            Islem.StandardInput.Write(Sql)
            Islem.StandardInput.Close()
            Islem.WaitForExit()
        End Using
        Common.ObredexBaglan.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Dosya
        Param.Read()
        Return Dosya
    End Function

    ''' <summary>Calls a form's own (private) event handler, as its control's event does.</summary>
    Public Sub Tikla(Form As Object, Isleyici As String, Optional e As Object = Nothing)
        Form.GetType.GetMethod(Isleyici, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(Form, {Form, e})
    End Sub
End Module
