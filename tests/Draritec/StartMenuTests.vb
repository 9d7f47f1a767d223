Imports System.Runtime.InteropServices
Imports Draritec
Imports Draritec.M_main

''' <summary>
''' Exact Menu's start (D1, in its own process), its version window (D8), the password of the
''' quick view (D10) and the Remote Desktop check of the edge pop-up.
''' </summary>
Public Class StartMenuTests
    ''' <summary>
    ''' Covers the program's start in a process of its own, the version window, the quick-view
    ''' password and rdmax_chk. The constructor writes only the server menu set into c:\exact\menu,
    ''' so the start test can see the local set being created. TypeIn answers an InputBox from a
    ''' thread-pool timer by posting to the box's form, since the box blocks the test thread while
    ''' it is open. The last test sets window-manager properties on the X root window through
    ''' libX11, so rdmax_chk sees a chosen foreground process and window state.
    ''' </summary>
    Private ReadOnly menu As F_main_menu = Draritec.My.MyProject.Forms.F_main_menu
    Private ReadOnly pc As String = Environ("COMPUTERNAME")
    ''' <summary>
    ''' Held in a field because a System.Threading.Timer with no reference left can be collected and
    ''' stop firing.
    ''' </summary>
    Private ask As Threading.Timer

    Public Sub New()
        Windows.Reset()
        Dialogs.Answer()
        ' Notices then come as message boxes, which Dialogs answers (ini_fread sets it True).
        emenucl_f = False
        ' The server's menu set, as Exact_st copies it into c:\exact\menu.
        For Each f In {"bunrui", "Fbunrui"}
            Windows.Put("c:\exact\menu\" & f & ".csv", "分類")
        Next
        For j = 0 To 9
            For Each f In {"koumoku", "Fkoumoku"}
                Windows.Put("c:\exact\menu\" & f & j & ".csv", "項目名,メモ,Reserved,実行ファイルパス", "項目" & j & ",メモ,,c:\data\a.xls")
            Next
        Next
    End Sub

    ''' <summary>Answers the next InputBox (a plain Form with a TextBox): types text and presses OK,
    ''' or presses Cancel when text is Nothing.</summary>
    Private Sub TypeIn(text As String)
        ' done is shared with the timer callback, so the box is answered once although the timer
        ' keeps firing every 200 ms.
        Dim done As Boolean
        ask = New Threading.Timer(Sub()
                                      Try
                                          ' Picks a form whose type is exactly Form, so the
                                          ' program's own derived forms are passed over; First
                                          ' throws while no box is open, the Catch ignores it and
                                          ' the next tick tries again.
                                          Dim f = Application.OpenForms.Cast(Of Form)().First(Function(x) x.GetType() Is GetType(Form) AndAlso x.IsHandleCreated)
                                          If done Then Return
                                          done = True
                                          ' The callback runs on a pool thread, so the text is
                                          ' typed and the button pressed on the form's own thread
                                          ' through BeginInvoke.
                                          f.BeginInvoke(New MethodInvoker(Sub()
                                                                              f.Controls.OfType(Of TextBox)().First().Text = text
                                                                              f.Controls.OfType(Of Button)().First(Function(b) b.DialogResult = If(text Is Nothing, DialogResult.Cancel, DialogResult.OK)).PerformClick()
                                                                          End Sub))
                                      Catch
                                      End Try
                                  End Sub, Nothing, 200, 200)
    End Sub

    <Fact>
    Sub D1_start_logs_this_pc_makes_the_local_set_and_gives_the_first_run_notice()
        Windows.Put("C:\exact\server_pa.ini", "\\srv\Exact\sys")
        Directory.CreateDirectory("\\srv\Exact\sys")
        File.WriteAllText("C:\Exact_st_sc.lnk", "")
        ' The start is ended by a command to end at the first Tm_server tick.
        Windows.Put("\\srv\Exact\sys\Exact_ex.txt", "[EXM1001]", "pan_all=True", "end=True")
        Dim t = Stopwatch.StartNew()
        ' The output carries the texts of the message boxes the program showed, each answered with
        ' OK.
        Dim out = Launcher.Run("Draritec.exe", "c:\exact\menu", "OK")
        ' The command to end must stop the process well within 40 s.
        Assert.True(t.ElapsedMilliseconds < 40000)
        Assert.Contains("MSG: はじめに　Exactの設定メニューを開きます。", out)
        ' The first line of the server's start log begins with this PC, the program name, its
        ' version and the mode.
        Assert.StartsWith(pc & ",Draritec.exe, Ver. 1.0.0.0,Menu Local Mode,,", File.ReadAllText("\\srv\Exact\sys\Draritec.csv"))
        ' The local set has been made, up to the last floating-menu file.
        Assert.True(File.Exists("c:\exact\menu\local\Fkoumoku9.csv"))
        Assert.Contains("sysset_ini=True", File.ReadAllText("c:\exact\menu\Draritec.ini"))
    End Sub

    <Fact>
    Sub D8_VerHelp_opens_the_version_window()
        menu.VerHelpToolStripMenuItem.PerformClick()
        Dim v = Draritec.My.MyProject.Forms.F_Splash_FM
        Assert.Equal("True Ver. 1.0.0.0", v.Visible & " " & v.Label2.Text)
        ' Left open without its closing timer: under Mono a form that set ShowInTaskbar in Load loops
        ' on WM_PAINT once it is disposed.
        v.Timer1.Enabled = False
        v.Hide()
        emenucl_f = False
    End Sub

    <Fact>
    Sub D10_ctrl_click_in_remote_mode_asks_the_password_then_shows_the_item()
        M_menu.menu_ini()
        local_mode = False
        qm_edit_pwok = False
        c_key_pub = True
        TypeIn("5555")
        menu.click_ex(1, "TS000")
        Dim q = Draritec.My.MyProject.Forms.F_qm_edit
        ' The password 5555 is accepted: the quick view opens, qm_edit_pwok becomes True and
        ' T_para0 holds item 0's caption.
        Assert.Equal("True True 項目0", q.Visible & " " & qm_edit_pwok & " " & q.T_para0.Text)
        q.Close()
        c_key_pub = False
    End Sub

    <Fact>
    Sub A_wrong_or_cancelled_password_is_refused()
        local_mode = False
        qm_edit_pwok = False
        TypeIn("1234")
        ' 1234 is refused, and the refusal is the first notice seen.
        Assert.False(Draritec.My.MyProject.Forms.F_qm_edit.qme_pwchk())
        Assert.Contains("パスワードNG", Dialogs.Seen(0))
        ' Nothing presses Cancel, which pass_chk also counts as a refusal.
        TypeIn(Nothing)
        Assert.False(pass_chk())
    End Sub

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal d As IntPtr) As IntPtr
    Private Declare Function XInternAtom Lib "libX11.so.6" (ByVal d As IntPtr, ByVal name As String, ByVal only As Boolean) As IntPtr
    Private Declare Function XChangeProperty Lib "libX11.so.6" (ByVal d As IntPtr, ByVal w As IntPtr, ByVal prop As IntPtr, ByVal type As IntPtr, ByVal format As Integer, ByVal mode As Integer, ByVal data() As IntPtr, ByVal n As Integer) As Integer
    Private Declare Function XDeleteProperty Lib "libX11.so.6" (ByVal d As IntPtr, ByVal w As IntPtr, ByVal prop As IntPtr) As Integer
    Private Declare Function XSync Lib "libX11.so.6" (ByVal d As IntPtr, ByVal discard As Boolean) As Integer

    ''' <summary>Makes the root window the foreground window, owned by pid, maximized or not.</summary>
    Private Sub Foreground(x As IntPtr, pid As Integer, states() As String)
        Dim root = XDefaultRootWindow(x)
        ' Marks the root window as the active window, then gives it the pid and the window state
        ' that rdmax_chk reads.
        XChangeProperty(x, root, XInternAtom(x, "_NET_ACTIVE_WINDOW", False), New IntPtr(33), 32, 0, {root}, 1)
        XChangeProperty(x, root, XInternAtom(x, "_NET_WM_PID", False), New IntPtr(6), 32, 0, {New IntPtr(pid)}, 1)
        XChangeProperty(x, root, XInternAtom(x, "_NET_WM_STATE", False), New IntPtr(4), 32, 0, states.Select(Function(s) XInternAtom(x, s, False)).ToArray(), states.Length)
        ' Flushes the requests so the properties are set before rdmax_chk reads them.
        XSync(x, False)
    End Sub

    <Fact>
    Sub Rdmax_chk_keeps_the_menu_closed_over_a_maximized_Remote_Desktop_client()
        Dim x = XOpenDisplay(IntPtr.Zero)
        Dim dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "rd")).FullName
        ' A copy of sleep named mstsc gives a live process with that name for 30 s.
        File.Copy("/bin/sleep", Path.Combine(dir, "mstsc"), True)
        Dim mstsc = Process.Start(Path.Combine(dir, "mstsc"), "30")
        Dim max = {"_NET_WM_STATE_MAXIMIZED_VERT", "_NET_WM_STATE_MAXIMIZED_HORZ"}
        Try
            Dim seen As New List(Of String)
            ' Expected results: mstsc fully maximized with r_desktopm off gives True; the same
            ' with r_desktopm on gives False; only vertically maximized gives False and leaves
            ' mstsc_f False; the test's own process gives False.
            For Each c In {(mstsc.Id, max, False), (mstsc.Id, max, True), (mstsc.Id, {max(0)}, False), (Process.GetCurrentProcess().Id, max, False)}
                Foreground(x, c.Item1, c.Item2)
                r_desktopm = c.Item3
                seen.Add(menu.rdmax_chk() & "/" & mstsc_f)
            Next
            Assert.Equal({"True/True", "False/True", "False/False", "False/False"}, seen)
        Finally
            ' The fake client and the root window properties are removed even when an assertion
            ' fails, so later tests see no foreground window.
            mstsc.Kill()
            r_desktopm = False
            For Each p In {"_NET_ACTIVE_WINDOW", "_NET_WM_PID", "_NET_WM_STATE"}
                XDeleteProperty(x, XDefaultRootWindow(x), XInternAtom(x, p, False))
            Next
            XSync(x, False)
        End Try
    End Sub
End Class
