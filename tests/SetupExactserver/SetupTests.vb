''' <summary>
''' The server-mode setup (I1), run from a setup folder C:\setup that holds its files; each run is a
''' whole setup in its own process, because a missing file ends it with End.
''' </summary>
Public Class SetupTests
    ''' <summary>
    ''' Deleted in the constructor because the setup copies the shortcut here and the test checks
    ''' that it exists.
    ''' </summary>
    Private ReadOnly desktopLnk As String = Path.Combine(Windows.Desktop, "Exact_st_sc.lnk")

    ''' <summary>
    ''' Puts every file the setup needs into C:\setup and creates both shares. The missing-file
    ''' tests delete one of these files each.
    ''' </summary>
    Public Sub New()
        Windows.Reset()
        File.Delete(desktopLnk)
        Directory.CreateDirectory("\\srv\Exact\sys")
        Directory.CreateDirectory("\\srv\Exact\menu")
        Windows.Put("C:\setup\server_pa.ini", "\\srv\Exact\sys")
        Windows.Put("C:\setup\Exact_st.exe", "exe")
        Windows.Put("C:\setup\Draritec.ini", "[Main]", "MLocal_ModeSW=False")
        Windows.Put("C:\setup\server_p.ini", "\\srv\Exact\menu")
        Windows.Put("C:\setup\re_path_list.txt", "\\srv\Exact\menu")
        Windows.Put("C:\setup\Exact_st_sc.lnk", "lnk")
    End Sub

    Private Function Rows() As String
        ' Throws if the setup wrote no log, so callers also check that the log exists.
        Return File.ReadAllText("\\srv\Exact\sys\Exact_Setup.csv")
    End Function

    <Fact>
    Public Sub I1_setup_copies_the_files_makes_the_shortcuts_logs_and_starts_the_menu()
        Dim out = Launcher.Run("SetupExactserver.exe", "C:\setup", "OK")
        For Each f In {"C:\exact\server_pa.ini", "C:\exact\Exact_st.exe", "c:\exact\menu\Draritec.ini", "C:\exact\server_p.ini", "C:\exact\re_path_list.txt", "\Exact_st_sc.lnk", desktopLnk}
            Assert.True(File.Exists(f), f)
        Next
        Assert.Contains("セットアップが完了しました", out)
        Dim rows = File.ReadAllLines("\\srv\Exact\sys\Exact_Setup.csv")
        ' Exactly two rows: Start first, then Success.
        Assert.Equal(2, rows.Length)
        Assert.StartsWith(Environ("COMPUTERNAME") & ",Setup_Exact.exe, Ver. 1.0.0.0,", rows(0))
        Assert.EndsWith(",Start", rows(0))
        Assert.EndsWith(",Success", rows(1))
        Assert.Contains("shell-open C:\Exact_st_sc.lnk", File.ReadAllText("C:\host.log"))
    End Sub

    <Fact>
    Public Sub I1_cancel_installs_nothing()
        Launcher.Run("SetupExactserver.exe", "C:\setup", "Cancel")
        ' Cancel stops before anything is copied.
        Assert.False(Directory.Exists("c:\exact"))
    End Sub

    <Theory>
    <InlineData("Exact_st.exe", "Exact_st.exeがありません")>
    <InlineData("Draritec.ini", "Draritec.ini がありません")>
    <InlineData("server_p.ini", "server_p.ini がありません")>
    <InlineData("Exact_st_sc.lnk", "Exact_st_sc.lnk のファイルがありません")>
    Public Sub I1_a_missing_file_ends_the_setup_with_its_message(missing As String, message As String)
        File.Delete("C:\setup\" & missing)
        Dim out = Launcher.Run("SetupExactserver.exe", "C:\setup", "OK")
        Assert.Contains(message, out)
        Assert.DoesNotContain("セットアップが完了しました", out)
        ' Rows still reads the log, so the Start row is written even when a file check ends the
        ' setup.
        Assert.DoesNotContain("Success", Rows())
    End Sub

    <Fact>
    Public Sub I1_an_invalid_server_path_ends_the_setup()
        Windows.Put("C:\setup\server_p.ini", "\\srv\Exact\none")
        Dim out = Launcher.Run("SetupExactserver.exe", "C:\setup", "OK")
        Assert.Contains("server_p.ini で指定されたサーバーパスは無効です", out)
        ' The bad path stops the setup before server_p.ini is copied.
        Assert.False(File.Exists("C:\exact\server_p.ini"))
    End Sub
End Class
