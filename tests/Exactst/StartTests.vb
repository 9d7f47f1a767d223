''' <summary>
''' Exact_st (S1), run from C:\exact as the setup installs it: each run is a whole start in its own
''' process, because the start ends with End.
''' </summary>
Public Class StartTests
    Public Sub New()
        ' Each test starts from an empty PC with no menu or server files.
        Windows.Reset()
    End Sub

    Private Sub Server(menu As String)
        Windows.Put("C:\exact\server_pa.ini", "\\srv\Exact\sys")
        Directory.CreateDirectory("\\srv\Exact\sys")
        ' ICON\a.ico gives the menu a subfolder, so S1 can see that the copy includes the whole
        ' tree.
        Directory.CreateDirectory(menu & "\ICON")
        File.WriteAllText(menu & "\ICON\a.ico", "")
        ' The menu program: a host stand-in that records its start in C:\host.log.
        File.Copy(Path.Combine(Path.GetDirectoryName(Environment.GetEnvironmentVariable("COMSPEC")), "shell-open"), menu & "\Draritec.exe")
    End Sub

    <Fact>
    Public Sub S1_start_logs_copies_the_server_menu_and_starts_it()
        Server("\\srv\Exact\menu")
        Windows.Put("C:\exact\server_p.ini", "\\srv\Exact\menu")
        ' OK answers the server notice. The test then checks the copied icon, the start row with
        ' mode and menu path, the started menu, the Draritec.ini switch and reg.vbs.
        Dim out = Launcher.Run("Exact_st.exe", "C:\exact", "OK")
        Assert.Contains("サーバー指定が見つかりました", out)
        Assert.True(File.Exists("c:\exact\menu\ICON\a.ico"))
        Assert.Contains(Environ("COMPUTERNAME") & ",Exact_st.exe, Ver. 1.0.0.0,Menu Remote Mode,\\srv\Exact\menu,", File.ReadAllText("\\srv\Exact\sys\Exact_st.csv"))
        Assert.Contains("Draritec.exe", File.ReadAllText("C:\host.log"))
        Assert.Contains("MLocal_ModeSW=False", File.ReadAllText("c:\exact\menu\Draritec.ini"))
        Assert.True(File.Exists("C:\exact\reg.vbs"))
    End Sub

    <Fact>
    Public Sub S1_without_server_p_ini_the_default_share_is_used()
        ' Without server_p.ini the menu is looked for at main_m.server_pd, so the test follows
        ' whatever that field holds.
        Server(Exact_st.main_m.server_pd)
        Launcher.Run("Exact_st.exe", "C:\exact", "OK")
        Assert.Contains("Draritec.exe", File.ReadAllText("C:\host.log"))
    End Sub

    <Fact>
    Public Sub S1_a_process_only_named_like_the_menu_is_left_running_and_the_menu_starts()
        Server("\\srv\Exact\menu")
        Windows.Put("C:\exact\server_p.ini", "\\srv\Exact\menu")
        Dim agent = Path.Combine(Path.GetTempPath(), "DraritecAgent")
        ' A copy of sleep whose name only starts with Draritec, which must survive the start. Kill
        ' stops it before the handle is disposed.
        File.Copy("/bin/sleep", agent, True)
        Using p = Process.Start(agent, "60")
            Launcher.Run("Exact_st.exe", "C:\exact", "OK")
            Assert.False(p.HasExited)
            p.Kill()
        End Using
        Assert.Contains("Draritec.exe", File.ReadAllText("C:\host.log"))
    End Sub

    <Fact>
    Public Sub S1_a_failed_copy_of_the_server_menu_says_so_and_starts_the_menu_already_here()
        Server("\\srv\Exact\menu")
        Windows.Put("C:\exact\server_p.ini", "\\srv\Exact\menu")
        ' A file where the server has a folder: the copy fails after Draritec.exe.
        Windows.Put("c:\exact\menu\ICON")
        ' The error is printed, and the menu already copied locally is still started.
        Assert.Contains("err no.10", Launcher.Run("Exact_st.exe", "C:\exact", "OK"))
        Assert.Contains("Draritec.exe", File.ReadAllText("C:\host.log"))
    End Sub

    ''' <summary>The Exact Menus that run now, once their number has settled (up to 10 s).</summary>
    Private Function Menus(count As Integer) As Process()
        ' Polls every 100 ms until the count matches or 10 s pass, then returns whatever runs. A
        ' caller's Single fails if the count was never reached.
        Dim t = Stopwatch.StartNew()
        While Process.GetProcessesByName("Draritec").Length <> count And t.ElapsedMilliseconds < 10000
            Threading.Thread.Sleep(100)
        End While
        Return Process.GetProcessesByName("Draritec")
    End Function

    <Fact>
    Public Sub S1_a_running_menu_is_ended_and_the_one_copied_from_the_server_comes_up()
        Server("\\srv\Exact\menu")
        Windows.Put("C:\exact\server_p.ini", "\\srv\Exact\menu")
        ' sv_mes=True suppresses the server notice, so both real starts need no answers.
        Windows.Put("C:\exact\Exact_st.ini", "[Main]", "sv_mes=True")
        Windows.Put("C:\Exact_st_sc.lnk")
        Dim bin = AppDomain.CurrentDomain.BaseDirectory
        ' The real menu and starter are copied to both the server and C:\exact. The second start
        ' must end the first menu and bring up a new one with a different Id.
        For Each f In Directory.GetFiles(bin, "*.dll").Concat({Path.Combine(bin, "Draritec.exe"), Path.Combine(bin, "Exact_st.exe")})
            File.Copy(f, "\\srv\Exact\menu\" & Path.GetFileName(f), True)
            File.Copy(f, "C:\exact\" & Path.GetFileName(f), True)
        Next
        Try
            Process.Start("C:\exact\Exact_st.exe").WaitForExit(60000)
            Dim first = Menus(1).Single()
            Process.Start("C:\exact\Exact_st.exe").WaitForExit(60000)
            Threading.Thread.Sleep(3000)
            Assert.NotEqual(first.Id, Menus(1).Single().Id)
        Finally
            ' Every Draritec process is killed even on failure, because Menus counts by name and
            ' leftovers would break later tests.
            For Each p In Process.GetProcessesByName("Draritec")
                p.Kill()
            Next
        End Try
    End Sub

    <Theory>
    <InlineData(Nothing)>
    <InlineData("\\srv\Exact\none")>
    Public Sub S1_no_server_found_says_so_and_that_the_menu_is_missing(serverP As String)
        ' Both a missing server_p.ini and one naming a folder that does not exist give the
        ' not-found path.
        If serverP IsNot Nothing Then Windows.Put("C:\exact\server_p.ini", serverP)
        Dim out = Launcher.Run("Exact_st.exe", "C:\exact", "Cancel")
        Assert.Contains("サーバー指定が見つかりません", out)
        Assert.Contains("c:\exact\menu\Draritec.exeがありません", out)
        ' Cancel leaves sv_mes unwritten.
        Assert.DoesNotContain("sv_mes", File.ReadAllText("C:\exact\Exact_st.ini"))
    End Sub

    <Fact>
    Public Sub S1_the_server_notice_stops_once_answered_OK()
        Server("\\srv\Exact\menu")
        Windows.Put("C:\exact\server_p.ini", "\\srv\Exact\menu")
        ' Cancel keeps the notice, OK records sv_mes=True, and the third run, with no answers,
        ' shows none.
        Assert.Contains("サーバー指定", Launcher.Run("Exact_st.exe", "C:\exact", "Cancel"))
        Assert.Contains("サーバー指定", Launcher.Run("Exact_st.exe", "C:\exact", "OK"))
        Assert.Contains("sv_mes=True", File.ReadAllText("C:\exact\Exact_st.ini"))
        Assert.DoesNotContain("サーバー指定", Launcher.Run("Exact_st.exe", "C:\exact"))
    End Sub
End Class
