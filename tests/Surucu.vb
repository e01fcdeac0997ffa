Imports System.IO

''' <summary>
''' The tests' own start (the assembly is an .exe) for the main window's items that restart the
''' program, run in a child process since Application.Restart under Mono starts "mono" with the same
''' command line. Args: yeniden | sistem, settings file, out file. The first run opens XtraForm1 and
''' restarts it (Yeniden Başlat, or Sistem Bilgileri's Kaydet with the companies swapped); the
''' restarted run writes its footer's companies to the out file.
''' </summary>
Public Module Surucu
    Sub Main(Args As String())
        Dim Cikti = Args(2)
        Try
            File.AppendAllText(Cikti & ".pid", Process.GetCurrentProcess.Id & vbLf)
            Common.ObredexBaglan.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Args(1)
            Param.Read()
            Common.DtModul = New DataTable
            Dim Ana As New XtraForm1
            If File.Exists(Cikti & ".ilk") Then
                File.WriteAllText(Cikti & ".tmp", Ana.txtKaynak.Text & "|" & Ana.txtHedef.Text)
            Else
                File.WriteAllText(Cikti & ".ilk", "")
                AddHandler Ana.Shown, Sub() Ana.BeginInvoke(New Action(Sub() Baslat(Ana, Args(0))))
                Application.Run(Ana)
                Return
            End If
        Catch ex As Exception
            File.WriteAllText(Cikti & ".tmp", "HATA " & ex.ToString)
        End Try
        File.Move(Cikti & ".tmp", Cikti)
    End Sub

    Private Sub Baslat(Ana As XtraForm1, Kip As String)
        Cevapla("Yes")
        If Kip = "yeniden" Then
            Ana.BarButtonItem30.PerformClick()
        Else
            Diyalog(Of FrmSistem)(Sub() Ana.BarButtonItem11.PerformClick(),
                                  Sub(f)
                                      f.txtsirket1.Text = "FIRMA2"
                                      f.txtsirket2.Text = "FIRMA1"
                                      f.SimpleButton2.PerformClick()
                                  End Sub)
        End If
    End Sub

    ''' <summary>Runs the driver in a child process on a fresh settings file; returns what the restarted run wrote.</summary>
    Public Function Calistir(Kip As String) As String
        Dim Cikti = Path.Combine(Path.GetTempPath, "zalvovan-surucu-" & Guid.NewGuid.ToString("N"))
        Dim p As New ProcessStartInfo("mono", $"""{GetType(Surucu).Assembly.Location}"" {Kip} ""{AyarDosyasi()}"" ""{Cikti}""") With {.UseShellExecute = False}
        p.EnvironmentVariables("MONO_IOMAP") = "all"
        Process.Start(p).Dispose()
        Dim Son = Now.AddSeconds(60)
        While Not File.Exists(Cikti) AndAlso Now < Son
            Threading.Thread.Sleep(200)
        End While
        For Each Pid In If(File.Exists(Cikti & ".pid"), File.ReadAllLines(Cikti & ".pid"), {})
            Try
                Using Kalan = Process.GetProcessById(CInt(Pid))
                    If Not Kalan.WaitForExit(5000) Then Kalan.Kill()
                End Using
            Catch ex As ArgumentException
            End Try
        Next
        Dim Sonuc = If(File.Exists(Cikti), File.ReadAllText(Cikti), "bitmedi")
        For Each Ek In {"", ".pid", ".ilk"}
            File.Delete(Cikti & Ek)
        Next
        Return Sonuc
    End Function
End Module
