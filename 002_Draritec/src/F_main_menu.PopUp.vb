Imports System.Text
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices
Partial Public Class F_main_menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only for the processes cadpia, notepad and Draw. As a side effect, it shows the
    ''' foreground process name on F_system_set every time it is called.
    ''' </summary>
    Public Function cs_top()
        Dim shandle As IntPtr
        Dim sflg As Integer
        Dim wname As System.Text.StringBuilder
        Dim spid As Integer
        Dim proc As System.Diagnostics.Process
        '書き込める最大文字数を指定する
        wname = New System.Text.StringBuilder(256)
        'アクティブウィンドウのハンドルを取得する (IntPtr を返す)
        shandle = GetForegroundWindow()
        'ウィンドウタイトルを取得してwnameに渡す
        sflg = GetWindowText(shandle, wname, 256)
        'IntPtr をプロセス Id に変換する
        GetWindowThreadProcessId(shandle, spid)
        'プロセス Id からプロセスを取得する
        proc = System.Diagnostics.Process.GetProcessById(spid)
        'プロセス名を取得する
        F_system_set.L_ProcessName.Text = proc.ProcessName
        ' Comparison is exact and case-sensitive on ProcessName, which carries no ".exe"
        ' extension.
        If proc.ProcessName = "cadpia" Or proc.ProcessName = "notepad" Or proc.ProcessName = "Draw" Then
            Return True
        Else
            Return False
        End If
    End Function
    '0326
    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Tray left click does not open the menu directly. menu_show makes the next Timer1
            ' tick show it at the configured position.
            menu_show = True
            Me.Visible = True
            F_system_set.TopMost = True
            F_system_set.Show()
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            Me.TopMost = True
            Emsg_t = "Exact Menuを終了します！"
            If emenucl_f = True Then
                Exact_mbs = False
            Else
                Exact_mbs = True
            End If
            Eb_num = 2
            Call Exact_msgbox()

            ' Exact_msg = 2 keeps the program running. Any other result goes to end_pro.
            If Exact_msg = 2 Then
                Exit Sub
            Else
                end_pro()
            End If
        End If

        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If

        Me.Activate()
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' main_inie is set True on both the success and the error path, so it marks the end of
        ' loading, not success.
        On Error GoTo ERR

        vbs_exe()

        '2012.2.1 start
        Call mode_check_change()
        Call M_ini_file.geti("MLocal_ModeSW")
        '2012.2.1 end
        server_path_p(False)
        path_sel()

        F_Splash_FM.Show()

        Call local_fmake()
        Call stupchk()

        Call kaizoudo()

        ' The four-second pause runs while the splash form is shown, before settings are applied.
        Thread.Sleep(4000)
        Call sysset_ini_p()

        access_data_write()
        Call f_make()

        NotifyIcon1.Text = "Exact Menu"
        NotifyIcon1.Icon = Me.Icon
        Call hide_p()
        Me.Opacity = 1

        Me.ControlBox = False
        Me.Text = ""
        Me.TopMost = True

        AddHandler Me.TSM0.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSM1.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSM2.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSM3.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSM4.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSM5.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSM6.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSM7.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSM8.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSM9.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSMF.Paint, AddressOf menu1ToolStripMenuItem_Paint
        AddHandler Me.TSMS.Paint, AddressOf menu1ToolStripMenuItem_Paint

        '1216　新サーバーストプロ対応
        If File.Exists(server_p & "\exact_st.exe") Then
            File.Copy(server_p & "\exact_st.exe", "C:\EXACT\exact_st.exe", True)
        End If
        '100217===========
        Call ini_fread()
        Call e_status_put()
        Call sys_fmake()
        main_inie = True
        Exit Sub
ERR:
        MsgBox("err！　Form1_Load")
        main_inie = True
    End Sub
    Public Sub vbs_exe()
        On Error GoTo ERR
        Dim chkfn As String = "c:\exact\reg.vbs"

        ' reg.vbs runs only once. The flag is also written on the error path, so a failed run is
        ' not retried.
        If M_ini_file.geti("ini_vbs_exe") = "True" Then
            Exit Sub
        Else
            'レジストリ読み込みをバックグランドで起動
            Process.Start(chkfn)

            M_ini_file.puti("ini_vbs_exe", "True")
            ' Process.Start does not wait for the script. The two-second pause gives it time to
            ' start before its file is deleted.
            Thread.Sleep(2000)
            If File.Exists(chkfn) Then
                File.Delete(chkfn)
            End If
            Exit Sub
        End If
ERR:
        On Error Resume Next
        M_ini_file.puti("ini_vbs_exe", "True")
        Exit Sub
    End Sub
    Public Sub mode_check_change()
        On Error GoTo ERR
        ' If both RB_mode flags are True, remote wins because it is checked last. If neither is
        ' True, MLocal_ModeSW is left unchanged.
        If M_ini_file.geti("RB_mode_local") = "True" Then
            M_ini_file.puti("MLocal_ModeSW", "True")
        End If
        If M_ini_file.geti("RB_mode_remote") = "True" Then
            M_ini_file.puti("MLocal_ModeSW", "False")
        End If
        Exit Sub
ERR:
        On Error Resume Next
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error GoTo err
        Dim m_point As Point
        Dim m_but As Windows.Forms.MouseButtons
        Dim m_place_check As Boolean = False
        Dim cs_mouse_check As Boolean = False
        Dim c_key_ch As Boolean
        Dim s_key_ch As Boolean
        m_point = System.Windows.Forms.Control.MousePosition
        m_but = System.Windows.Forms.Control.MouseButtons
        ' Any pressed mouse button enables Timer3. Reaching the edge zone disables it again.
        If m_but <> Windows.Forms.MouseButtons.None Then
            Timer3.Enabled = True
        End If

        If (System.Windows.Forms.Control.ModifierKeys And System.Windows.Forms.Keys.Alt) = System.Windows.Forms.Keys.Alt And m_int = 1 Then
            cs_mouse_check = True
        End If
        If (System.Windows.Forms.Control.ModifierKeys And System.Windows.Forms.Keys.Control) = System.Windows.Forms.Keys.Control And m_int = 3 Then
            cs_mouse_check = True
        End If
        ' The conversion runs only while the foreground process is one that cs_top accepts and
        ' zhconv_disable is False. If cs_top throws, for example because the process has already
        ' exited, the rest of this tick is skipped through the err label.
        If zhconv_disable Or cs_top() = False Then
        Else
            '10/04/18====================
            If (System.Windows.Forms.Control.ModifierKeys And System.Windows.Forms.Keys.Control) = System.Windows.Forms.Keys.Control Then
                c_key_ch = True
                c_key_pub = True
            Else
                c_key_ch = False
                c_key_pub = False
            End If

            If (System.Windows.Forms.Control.ModifierKeys And System.Windows.Forms.Keys.Shift) = System.Windows.Forms.Keys.Shift Then
                s_key_ch = True
            Else
                s_key_ch = False
            End If
            ' Full-width fires only when Ctrl was already held on the previous tick and Shift has
            ' just gone down now. Pressing Shift first and then Ctrl takes the half-width branch
            ' below instead.
            If c_keym = True And s_key_ch = True And s_keym = False Then
                ' zen_o latches so the conversion runs once per key combination. It is cleared
                ' only when the combination breaks, so holding the keys does not copy and paste
                ' again on every tick.
                If zen_o = False Then
                    zen_o = True
                    ' The clipboard is cleared before the copy so that ContainsText afterwards
                    ' reflects this selection. If nothing was selected, no stale text gets pasted.
                    If Clipboard.ContainsText() Then
                        Clipboard.Clear()
                    End If
                    SendKeys.SendWait("^c")
                    If Clipboard.ContainsText() Then
                        Clipboard.SetText(StrConv(Clipboard.GetText(), VbStrConv.Wide))
                        SendKeys.SendWait("^v")
                    End If
                End If
            Else
                zen_o = False
            End If
            '//半角
            If s_keym = True And c_key_ch = True And c_keym = False Then
                If han_o = False Then
                    han_o = True
                    If Clipboard.ContainsText() Then
                        Clipboard.Clear()
                    End If
                    SendKeys.SendWait("^c")
                    If Clipboard.ContainsText() Then
                        Clipboard.SetText(StrConv(Clipboard.GetText(), VbStrConv.Narrow))
                        SendKeys.SendWait("^v")
                    End If
                End If
            Else
                han_o = False
            End If
            ' c_keym and s_keym are updated only after both checks, so during the checks they
            ' still hold the previous tick's key state. Moving these lines up would break the
            ' "newly pressed" test.
            If c_key_ch = True Then
                c_keym = True
            Else
                c_keym = False
            End If
            If s_key_ch = True Then
                s_keym = True
            Else
                s_keym = False
            End If
            '10/04/18====================
        End If
        ' m_int selects the trigger. 0 needs no key, 1 needs Alt held and 3 needs Ctrl held. Any
        ' other value never opens the menu from the edge.
        If m_int = 0 Then cs_mouse_check = True
        If cs_mouse_check = False Then Exit Sub
        Select Case m_place
            Case 1 'top
                If Cursor.Position.Y.ToString < m_mousek Then
                    Timer3.Enabled = False
                    m_place_check = True
                End If
            Case 2 'bottom
                If Cursor.Position.Y.ToString > (h1_size - m_mousek) Then
                    Timer3.Enabled = False
                    m_place_check = True
                End If
            Case 3 'right
                If Cursor.Position.X.ToString > (w1_size - m_mousek) Then
                    Timer3.Enabled = False
                    m_place_check = True
                End If
            Case 4 'left
                If Cursor.Position.X.ToString < m_mousek Then
                    Timer3.Enabled = False
                    m_place_check = True
                End If
            Case 5 'topleft
                If Cursor.Position.X.ToString < m_mousek And Cursor.Position.Y.ToString < m_mousek Then
                    Timer3.Enabled = False
                    m_place_check = True
                End If
            Case 6 'topright
                If Cursor.Position.X.ToString > (w1_size - m_mousek) And Cursor.Position.Y.ToString < m_mousek Then
                    Timer3.Enabled = False
                    m_place_check = True
                End If
            Case 7 'bottomleft
                If Cursor.Position.X.ToString < m_mousek And Cursor.Position.Y.ToString > (h1_size - m_mousek) Then
                    Timer3.Enabled = False
                    m_place_check = True
                End If
            Case 8 'bottomright
                If Cursor.Position.X.ToString > (w1_size - m_mousek) And Cursor.Position.Y.ToString > (h1_size - m_mousek) Then
                    Timer3.Enabled = False
                    m_place_check = True
                End If
        End Select
        ' MOUSE_TO makes the menu open once per entry into the edge zone. It resets only when the
        ' cursor is outside the zone and no tray request is pending. menu_show forces the menu
        ' open regardless of the cursor position.
        If (m_place_check = True And MOUSE_TO = False) Or menu_show = True Then
            Dim ds1 As Rectangle
            ds1 = Screen.PrimaryScreen.Bounds
            If Cursor.Position.X.ToString <= ds1.Width Or menu_show = True Then
                menu_show = False
                MOUSE_TO = True
                If rdmax_chk() = False Then
                    ' c_key_ch is set only when the conversion branch ran this tick. With m_int =
                    ' 3, Ctrl is itself the trigger, so it always opens the main menu rather than
                    ' F_fmenu.
                    If c_key_ch = True And m_int <> 3 Then
                        F_fmenu.Show()
                    Else
                        Call menu_auto_close_cont()
                        Call dmenu_cheange()
                        Me.StartPosition = FormStartPosition.Manual
                        Me.Location = New System.Drawing.Point(y_pos, t_pos)
                        Me.TopMost = True
                    End If
                    ' rd_msg_pro runs only while rd_mes_one is False, and it is set True before
                    ' the call.
                    If rd_mes_one = False Then
                        rd_mes_one = True
                        Call rd_msg_pro()
                    End If
                End If
            End If

        ElseIf m_place_check = False Then
            MOUSE_TO = False
        End If

        Exit Sub
err:
    End Sub
    Public Sub dmenu_cheange()
        On Error GoTo ERR
        ' Passing False loads the local menu set and passing True loads the server set. The green
        ' colour on TSMM, TSMF and TSMS marks local mode.
        If local_mode = True Then
            Call bunrui_put(False)
            Call koumoku_put(False)
            Call tooltip_put(False)
            Call exe_no(False, True)
            Call icon_set(False, True)

            TSMM.BackColor = Color.FromArgb(173, 255, 45)
            TSMF.BackColor = Color.FromArgb(173, 255, 45)
            TSMS.BackColor = Color.FromArgb(173, 255, 45)

        Else
            Call bunrui_put(True)
            Call koumoku_put(True)
            Call tooltip_put(True)
            Call exe_no(True, True)
            Call icon_set(True, True)

            TSMM.BackColor = SystemColors.GradientActiveCaption
            TSMF.BackColor = SystemColors.GradientActiveCaption
            TSMS.BackColor = SystemColors.GradientActiveCaption

        End If
        Call Menu_RM_Show()
        ' Width is taken only after the items have been loaded and Menu_RM_Show has run.
        Me.Width = MENU_SIZE()
        Exit Sub
ERR:
        On Error Resume Next
    End Sub

    Public Sub sys_fmake()
        On Error Resume Next

        ' The server sys folder is created only when the share itself is reachable. Errors are
        ' ignored.
        If Directory.Exists("\\menuhost.example\Exact") Then
            If Not Directory.Exists("\\menuhost.example\Exact\sys") Then
                Directory.CreateDirectory("\\menuhost.example\Exact\sys\")
            End If
        End If

        If Directory.Exists("C:\sp_tool\tmp\") Then
            Exit Sub
        Else
            Dim di As DirectoryInfo = _
            Directory.CreateDirectory("C:\sp_tool\tmp")
            Exit Sub
        End If
    End Sub
    '20100619
    Private Sub m_menu_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        On Error Resume Next
        menu_main()
        ' An empty key falls back to the default. Other text is converted implicitly to Boolean;
        ' text that cannot convert raises an error that Resume Next skips, leaving the previous
        ' value in place.
        If M_ini_file.geti("menu_ahide") = "" Then
            menu_ahide = True
        Else
            menu_ahide = M_ini_file.geti("menu_ahide")
        End If
        If menu_ahide = True Then
            hide_p()
        Else
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New System.Drawing.Point(y_pos, t_pos)
        End If

        '0318
        If M_ini_file.geti("clkl_f") = "" Then
            clkl_f = False
        Else
            clkl_f = M_ini_file.geti("clkl_f")
        End If
        If M_ini_file.geti("clklf_f") = "" Then
            clklf_f = False
        Else
            clklf_f = M_ini_file.geti("clklf_f")
        End If

        If M_ini_file.geti("zhconv_disable") = "" Then
            zhconv_disable = False
        Else
            zhconv_disable = M_ini_file.geti("zhconv_disable")
        End If
    End Sub
    '0319===============
    Private Sub m_menu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next

        '100205=======================
        NotifyIcon1.Icon = Nothing
        '==========================
    End Sub
    '0322
    Private Sub m_menu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Closing the window only hides it, so the process keeps running in the tray. Exiting goes
        ' through end_pro from the tray right-click.
        e.Cancel = True
        Me.Visible = False

    End Sub
    '===============
    '1209
    Public Sub local_fmake()
        On Error Resume Next
        ' Only in local mode, both csv sets 1 and 2 are created under the local menu folder.
        If local_mode Then
            Dim local_csv_p As String = "C:\exact\menu\local"
            If Not Directory.Exists(local_csv_p) Then
                Directory.CreateDirectory(local_csv_p)
            End If
            csv_Fmake(local_csv_p, 1, True)
            csv_Fmake(local_csv_p, 2, True)
            csv_make(local_csv_p, 1, True)
            csv_make(local_csv_p, 2, True)
        End If
    End Sub
    '1216
    Public Sub sysset_ini_p()
        On Error Resume Next
        ' The flag is written before the notice is shown, so the first-run notice and the settings
        ' form appear only once.
        If M_ini_file.geti("sysset_ini") = "" Then
            M_ini_file.puti("sysset_ini", "True")
            Dim st As String
            st = "はじめに　Exactの設定メニューを開きます。" & vbNewLine & _
            "再度設定メニューを開くには" & vbNewLine & _
            "・　Exactメニューの【パソコン名】から（メニュー表示設定）を選択して下さい。" & vbNewLine & _
            "　または、" & vbNewLine & _
            "・　画面右下タスクトレイからExアイコンをクリックして下さい。"
            ' TopMost is raised so the message box appears above other windows, then lowered
            ' again.
            Me.TopMost = True
            MessageBox.Show(Me, st)
            Me.TopMost = False
            F_system_set.Show()
        End If
    End Sub
    '20100828==========
    Public Sub testt()
        On Error Resume Next
        menu_main()
        If M_ini_file.geti("menu_ahide") = "" Then
            menu_ahide = True
        Else
            menu_ahide = M_ini_file.geti("menu_ahide")
        End If
        If menu_ahide = True Then
            hide_p()
        Else
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New System.Drawing.Point(y_pos, t_pos)
        End If
    End Sub
    '0326
    Public Sub menu1ToolStripMenuItem_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        On Error GoTo ERR
        Dim menuItem As ToolStripMenuItem = _
                    CType(sender, ToolStripMenuItem)
        ' Opening the dropdown whenever a selected item repaints makes submenus open on hover
        ' without a click.
        If menuItem.Selected Then
            menuItem.ShowDropDown()
        End If

        Exit Sub
ERR:
        MsgBox("err！　menu1ToolStripMenuItem_Paint")
    End Sub

    Private Sub TSS01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSS01.Click
        On Error Resume Next
        Emsg_t = "Exact Menuを休止します。Exact Menuを起動するにはタスクトレイのExactアイコンをクリックして下さい。"
        If emenucl_f = True Then
            Exact_mbs = False
        Else
            Exact_mbs = True
        End If
        Eb_num = 1
        Call Exact_msgbox()

        ' Pausing only hides the form. A tray click shows it again.
        Me.Visible = False
    End Sub


    Private Sub TSS03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSS03.Click
        On Error Resume Next
        F_mode.Show()
    End Sub

    ''' <summary>
    ''' s_name is the clicked item's control name. For "TS012", Mid gives "0" at position 3 and "12"
    ''' from position 4, and for "TS101" it gives "1" and "01".
    ''' </summary>
    Public Sub click_ex(ByVal k_n As Integer, ByVal s_name As String)
        ' c_key_pub is written only in Timer1_Tick when the foreground-window check passes. When
        ' it is True, the item editor opens instead of the link being launched.
        If c_key_pub = True Then
            qm_edit0 = k_n
            qm_edit3 = Mid(s_name, 3, 1)
            qm_edit4 = Mid(s_name, 4, 2)
            F_qm_edit.Show()
        Else
            link_exe(1, Mid(s_name, 3, 1), Mid(s_name, 4, 2))
        End If
    End Sub
    Private Sub TS000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS000.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS001.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS002_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS002.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS003_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS003.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS004_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS004.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS005_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS005.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS006_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS006.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS007_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS007.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS008_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS008.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS009_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS009.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS010_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS010.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS011_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS011.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS012_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS012.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS013_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS013.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS014_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS014.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS015_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS015.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS016_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS016.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS017_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS017.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS018_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS018.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS019_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS019.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub

    Private Sub TS100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS100.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub


    Private Sub TS101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS101.Click, _
        TS102.Click, TS103.Click, TS104.Click, TS105.Click, TS106.Click, TS107.Click, TS108.Click, TS109.Click, TS110.Click, TS111.Click, TS112.Click, TS113.Click, TS114.Click, TS115.Click, TS116.Click, TS117.Click, TS118.Click, TS119.Click, _
        TS200.Click, TS201.Click, TS202.Click, TS203.Click, TS204.Click, TS205.Click, TS206.Click, TS207.Click, TS208.Click, TS209.Click, TS210.Click, TS211.Click, TS212.Click, TS213.Click, TS214.Click, TS215.Click, TS216.Click, TS217.Click, TS218.Click, TS219.Click, _
        TS300.Click, TS301.Click, TS302.Click, TS303.Click, TS304.Click, TS305.Click, TS306.Click, TS307.Click, TS308.Click, TS309.Click, TS310.Click, TS311.Click, TS312.Click, TS313.Click, TS314.Click, TS315.Click, TS316.Click, TS317.Click, TS318.Click, TS319.Click, _
        TS400.Click, TS401.Click, TS402.Click, TS403.Click, TS404.Click, TS405.Click, TS406.Click, TS407.Click, TS408.Click, TS409.Click, TS410.Click, TS411.Click, TS412.Click, TS413.Click, TS414.Click, TS415.Click, TS416.Click, TS417.Click, TS418.Click, TS419.Click, _
        TS500.Click, TS501.Click, TS502.Click, TS503.Click, TS504.Click, TS505.Click, TS506.Click, TS507.Click, TS508.Click, TS509.Click, TS510.Click, TS511.Click, TS512.Click, TS513.Click, TS514.Click, TS515.Click, TS516.Click, TS517.Click, TS518.Click, TS519.Click, _
        TS600.Click, TS601.Click, TS602.Click, TS603.Click, TS604.Click, TS605.Click, TS606.Click, TS607.Click, TS608.Click, TS609.Click, TS610.Click, TS611.Click, TS612.Click, TS613.Click, TS614.Click, TS615.Click, TS616.Click, TS617.Click, TS618.Click, TS619.Click, _
        TS700.Click, TS701.Click, TS702.Click, TS703.Click, TS704.Click, TS705.Click, TS706.Click, TS707.Click, TS708.Click, TS709.Click, TS710.Click, TS711.Click, TS712.Click, TS713.Click, TS714.Click, TS715.Click, TS716.Click, TS717.Click, TS718.Click, TS719.Click, _
        TS800.Click, TS801.Click, TS802.Click, TS803.Click, TS804.Click, TS805.Click, TS806.Click, TS807.Click, TS808.Click, TS809.Click, TS810.Click, TS811.Click, TS812.Click, TS813.Click, TS814.Click, TS815.Click, TS816.Click, TS817.Click, TS818.Click, TS819.Click, _
        TS900.Click, TS901.Click, TS902.Click, TS903.Click, TS904.Click, TS905.Click, TS906.Click, TS907.Click, TS908.Click, TS909.Click, TS910.Click, TS911.Click, TS912.Click, TS913.Click, TS914.Click, TS915.Click, TS916.Click, TS917.Click, TS918.Click, TS919.Click
        On Error Resume Next
        Call click_ex(1, sender.name)
    End Sub
End Class
