''' <summary>
''' Tests.exe part.exe [answer ...]: runs a part's own start in this process, with Dialogs answering
''' its message boxes and printing each text ("MSG: ..."), so that a test can follow a start that
''' ends the whole process (End). Run() starts it from a Windows folder (which the part sees as its
''' Application.StartupPath) under the stand-ins, and returns what it printed.
''' </summary>
Public Module Launcher
    <STAThread()>
    Public Sub Main(args() As String)
        ' The part runs in an application domain of its own, where it is the entry assembly, as when
        ' it is started by itself (its settings files are named after it).
        Dim part = AppDomain.CreateDomain(Path.GetFileName(args(0)), Nothing, AppDomain.CurrentDomain.SetupInformation)
        part.SetData("answers", args.Skip(1).ToArray())
        part.DoCallBack(AddressOf Watch)
        part.ExecuteAssembly(args(0))
    End Sub

    Private Sub Watch()
        Dialogs.Echo = True
        Dialogs.Answer(CType(AppDomain.CurrentDomain.GetData("answers"), String()))
    End Sub

    Public Function Run(exe As String, folder As String, ParamArray answers() As String) As String
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        Dim dir = Windows.Linux(folder)
        Directory.CreateDirectory(dir)
        For Each f In Directory.GetFiles(bin, "*.dll").Concat({"Tests.exe", "Tests.exe.config", exe})
            File.Copy(Path.Combine(bin, f), Path.Combine(dir, Path.GetFileName(f)), True)
        Next
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(dir, "Tests.exe") & """ """ & Path.Combine(dir, exe) & """ " & String.Join(" ", answers))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.StandardOutputEncoding = Text.Encoding.Default
        Using p = Process.Start(psi)
            Dim out = p.StandardOutput.ReadToEndAsync()
            Dim err = p.StandardError.ReadToEndAsync()
            If Not p.WaitForExit(60000) Then p.Kill()
            Return out.Result & err.Result
        End Using
    End Function
End Module
