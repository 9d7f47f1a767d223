' Menu-bar behaviour of the main menu form: a hover-to-launch timer, auto-hide timers, the server
' poll and the click handlers of the bar's fixed items. Moving over a TS item stores its name in
' clkl_no and restarts Tm_clkl1; when it fires, the menu closes and the name becomes a link_exe
' call unless clkl_int sees a blocking modifier key. Timer2 hides the menu once the pointer is off
' it, and menu_auto_close_cont pauses that for one T_menu_move interval. Tm_server refreshes
' server state and starts Exact_Ext on a separate thread. Every notice goes through the shared
' fields Emsg_t, Exact_mbs and Eb_num, which are set before Exact_msgbox is called.
Partial Public Class F_main_menu
    Inherits System.Windows.Forms.Form

    Private Sub Tm_clkl1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tm_clkl1.Tick
        On Error GoTo ERR
        Dim c As ToolStripMenuItem

        ' The timer is switched off first, so one hover launches at most once until TS_MouseMove
        ' arms it again; clkl_f is tested again, so nothing launches if click-less mode was turned
        ' off during the countdown.
        Tm_clkl1.Enabled = False
        If clkl_f = True Then
            ' The drop-downs and the bar are closed before anything is opened.
            For Each c In MenuStrip1.Items
                c.HideDropDown()
            Next
            hide_p()
            ' TSMF is armed by name like a TS item, so resting on it opens F_fmenu just as
            ' clicking it does.
            If clkl_no = "TSMF" Then
                F_fmenu.Show()
            ElseIf clkl_int() Then
                ' The category is the one digit at position 3 and the row the two digits from
                ' position 4, as click_ex reads them: "TS112" gives "1" and "12".
                Call link_exe(1, Mid(clkl_no, 3, 1), Mid(clkl_no, 4, 2))
            End If
        End If
        Exit Sub
ERR:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Click-less launch: moving over an item arms Tm_clkl1 for it, moving onto a top-level
    ''' category or TSMS disarms it.
    ''' </summary>
    Private Sub TS_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TS000.MouseMove, TS001.MouseMove, TS002.MouseMove, TS003.MouseMove, TS004.MouseMove, TS005.MouseMove, TS006.MouseMove, TS007.MouseMove, TS008.MouseMove, TS009.MouseMove, TS010.MouseMove, TS011.MouseMove, TS012.MouseMove, TS013.MouseMove, TS014.MouseMove, TS015.MouseMove, TS016.MouseMove, TS017.MouseMove, TS018.MouseMove, TS019.MouseMove, _
        TS101.MouseMove, TS102.MouseMove, TS103.MouseMove, TS104.MouseMove, TS105.MouseMove, TS106.MouseMove, TS107.MouseMove, TS108.MouseMove, TS109.MouseMove, TS110.MouseMove, TS111.MouseMove, TS112.MouseMove, TS113.MouseMove, TS114.MouseMove, TS115.MouseMove, TS116.MouseMove, TS117.MouseMove, TS118.MouseMove, TS119.MouseMove, _
        TS201.MouseMove, TS202.MouseMove, TS203.MouseMove, TS204.MouseMove, TS205.MouseMove, TS206.MouseMove, TS207.MouseMove, TS208.MouseMove, TS209.MouseMove, TS210.MouseMove, TS211.MouseMove, TS212.MouseMove, TS213.MouseMove, TS214.MouseMove, TS215.MouseMove, TS216.MouseMove, TS217.MouseMove, TS218.MouseMove, TS219.MouseMove, _
        TS301.MouseMove, TS302.MouseMove, TS303.MouseMove, TS304.MouseMove, TS305.MouseMove, TS306.MouseMove, TS307.MouseMove, TS308.MouseMove, TS309.MouseMove, TS310.MouseMove, TS311.MouseMove, TS312.MouseMove, TS313.MouseMove, TS314.MouseMove, TS315.MouseMove, TS316.MouseMove, TS317.MouseMove, TS318.MouseMove, TS319.MouseMove, _
        TS401.MouseMove, TS402.MouseMove, TS403.MouseMove, TS404.MouseMove, TS405.MouseMove, TS406.MouseMove, TS407.MouseMove, TS408.MouseMove, TS409.MouseMove, TS410.MouseMove, TS411.MouseMove, TS412.MouseMove, TS413.MouseMove, TS414.MouseMove, TS415.MouseMove, TS416.MouseMove, TS417.MouseMove, TS418.MouseMove, TS419.MouseMove, _
        TS501.MouseMove, TS502.MouseMove, TS503.MouseMove, TS504.MouseMove, TS505.MouseMove, TS506.MouseMove, TS507.MouseMove, TS508.MouseMove, TS509.MouseMove, TS510.MouseMove, TS511.MouseMove, TS512.MouseMove, TS513.MouseMove, TS514.MouseMove, TS515.MouseMove, TS516.MouseMove, TS517.MouseMove, TS518.MouseMove, TS519.MouseMove, _
        TS601.MouseMove, TS602.MouseMove, TS603.MouseMove, TS604.MouseMove, TS605.MouseMove, TS606.MouseMove, TS607.MouseMove, TS608.MouseMove, TS609.MouseMove, TS610.MouseMove, TS611.MouseMove, TS612.MouseMove, TS613.MouseMove, TS614.MouseMove, TS615.MouseMove, TS616.MouseMove, TS617.MouseMove, TS618.MouseMove, TS619.MouseMove, _
        TS701.MouseMove, TS702.MouseMove, TS703.MouseMove, TS704.MouseMove, TS705.MouseMove, TS706.MouseMove, TS707.MouseMove, TS708.MouseMove, TS709.MouseMove, TS710.MouseMove, TS711.MouseMove, TS712.MouseMove, TS713.MouseMove, TS714.MouseMove, TS715.MouseMove, TS716.MouseMove, TS717.MouseMove, TS718.MouseMove, TS719.MouseMove, _
        TS801.MouseMove, TS802.MouseMove, TS803.MouseMove, TS804.MouseMove, TS805.MouseMove, TS806.MouseMove, TS807.MouseMove, TS808.MouseMove, TS809.MouseMove, TS810.MouseMove, TS811.MouseMove, TS812.MouseMove, TS813.MouseMove, TS814.MouseMove, TS815.MouseMove, TS816.MouseMove, TS817.MouseMove, TS818.MouseMove, TS819.MouseMove, _
        TS901.MouseMove, TS902.MouseMove, TS903.MouseMove, TS904.MouseMove, TS905.MouseMove, TS906.MouseMove, TS907.MouseMove, TS908.MouseMove, TS909.MouseMove, TS910.MouseMove, TS911.MouseMove, TS912.MouseMove, TS913.MouseMove, TS914.MouseMove, TS915.MouseMove, TS916.MouseMove, TS917.MouseMove, TS918.MouseMove, TS919.MouseMove, _
        TSM0.MouseMove, TSM1.MouseMove, TSM2.MouseMove, TSM3.MouseMove, TSM4.MouseMove, TSM5.MouseMove, TSM6.MouseMove, TSM7.MouseMove, TSM8.MouseMove, TSM9.MouseMove, TSMF.MouseMove, TSMS.MouseMove
        On Error Resume Next
        If clkl_f = False Then Exit Sub
        ' Each move switches the timer off before arming it again, which restarts the countdown:
        ' the launch fires only after the pointer has stayed on one item for a whole interval.
        Tm_clkl1.Enabled = False
        ' TSMF has F in the last place and does not match this pattern, so it is armed here and
        ' handled by name in Tm_clkl1_Tick.
        If sender.Name Like "TSM[0-9S]" Then Exit Sub
        clkl_no = sender.Name
        Tm_clkl1.Enabled = True
    End Sub
    ''' <summary>
    ''' True when a hover launch may go ahead; m_int picks the blocking key: Alt for 1, Shift for 2,
    ''' Control for 3. The last test makes Control block for any m_int. Example: Shift held with
    ''' m_int 2 gives False, Shift held with m_int 1 gives True. The result is set to True before
    ''' the tests, so an error part way leaves the launch allowed.
    ''' </summary>
    Function clkl_int()
        On Error GoTo ERR
        clkl_int = True
        If (Control.ModifierKeys And Keys.Alt) = Keys.Alt And m_int = 1 Then
            clkl_int = False
        End If
        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift And m_int = 2 Then
            clkl_int = False
        End If
        If (Control.ModifierKeys And Keys.Control) = Keys.Control And m_int = 3 Then
            clkl_int = False
        End If
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            clkl_int = False
        End If
        Exit Function
ERR:
        On Error Resume Next
    End Function
    ''' <summary>
    ''' Each tick refreshes the server path and status, then starts Exact_Ext on a new thread
    ''' whenever Exact_External_sta is False; a new thread is started on every tick for as long as
    ''' that flag stays False.
    ''' </summary>
    Private Sub Tm_server_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tm_server.Tick
        On Error Resume Next
        Call server_path_p(False)
        Call e_status_put()
        If Not Exact_External_sta Then
            Dim th As New System.Threading.Thread(AddressOf Exact_Ext)
            th.Start()
        End If
    End Sub

    Private Sub VerHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerHelpToolStripMenuItem.Click
        On Error Resume Next
        F_Splash_FM.Show()
    End Sub
    Private Sub TM_restart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TM_restart.Click
        On Error Resume Next
        ExactMenu_restart("", True, False)
    End Sub
    Private Sub ExactMenu終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExactMenu終了ToolStripMenuItem.Click
        end_pro()
    End Sub

    Private Sub m_menu_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ' Any move of the form resets its width to MENU_SIZE(), so a move cannot leave the bar at
        ' another width.
        Me.Width = MENU_SIZE()
    End Sub

    ''' <summary>
    ''' Labels TSMM with the mode held in local_mode; TSMM_Click is the handler that switches the
    ''' mode.
    ''' </summary>
    Sub Menu_RM_Show()
        On Error GoTo ERR
        Dim str As String
        If local_mode Then
            str = "Local  "
        Else
            str = "Remote"
        End If
        TSMM.Text = "【" & str & " 】"
        Exit Sub
ERR:
        On Error Resume Next
    End Sub
    Private Sub T_debug_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_debug.Tick

    End Sub

    Private Sub T_menu_move_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_menu_move.Tick
        ' One-shot delay set by menu_auto_close_cont: it turns Timer2's auto-hide back on and then
        ' switches itself off.
        Timer2.Enabled = True
        T_menu_move.Enabled = False
    End Sub
    ''' <summary>
    ''' True while the pointer is on the menu bar or on one of its open drop-downs.
    ''' </summary>
    Function menu_mon() As Boolean
        Dim c As ToolStripMenuItem
        ' MousePosition and the form's Bounds are both screen coordinates, so no conversion is
        ' needed; only the top-level items' drop-downs are tested below, so a nested submenu lying
        ' outside them counts as off the menu.
        menu_mon = Me.Bounds.Contains(MousePosition)
        For Each c In MenuStrip1.Items
            ' The Visible test keeps the bounds of a closed drop-down from counting.
            If c.DropDown.Visible And c.DropDown.Bounds.Contains(MousePosition) Then menu_mon = True
        Next
    End Function
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Auto-hide every m_hidet ms, unless the pointer is on the menu.
        If menu_ahide And Not menu_mon() Then hide_p()
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Timer1 started this on a mouse press: a press off the menu hides it.
        Timer3.Enabled = False
        If Not menu_mon() Then hide_p()
    End Sub
    Private Sub T_kaizoudo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_kaizoudo.Tick
        On Error Resume Next
        ' Timer1's edge zones follow the screen size; after a change from the start size the
        ' menu opens at the resize position.
        Call kaizoudo1()
        ' kaizoudo1 runs on every tick, and while w1/h1 differ from w2/h2 the open position is
        ' overwritten from t_posr and y_posr again on each tick.
        If w1_size <> w2_size Or h1_size <> h2_size Then
            t_pos = t_posr
            y_pos = y_posr
        End If
    End Sub
    ''' <summary>
    ''' Pauses auto-hide: Timer2 stops and T_menu_move restarts it when it fires, so the menu stays
    ''' up for at least one T_menu_move interval wherever the pointer is.
    ''' </summary>
    Sub menu_auto_close_cont()
        Timer2.Enabled = False
        T_menu_move.Enabled = True
    End Sub

    Private Sub TSMM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMM.Click
        On Error GoTo ERR
        Dim msg As String = Environment.NewLine & Environment.NewLine & "本メッセージは表示しない設定も可能です。"
        ' Stops a pending Timer3 press check before the mode switch.
        Timer3.Enabled = False
        ' The stored switch is written as the opposite of the current local_mode, e.g. "False"
        ' when local_mode is True, and dmenu_cheange is called after the write.
        If local_mode Then puti("MLocal_ModeSW", "False") Else puti("MLocal_ModeSW", "True")
        Call dmenu_cheange()
        ' With reverse_lock_mes set to "True" the switch happens without a notice; the notice text
        ' itself tells the user it can be turned off.
        If geti("reverse_lock_mes") = "True" Then Exit Sub
        ' local_mode is read after dmenu_cheange, so the notice reports the value it holds at that
        ' point.
        If local_mode Then
            Emsg_t = "ローカルメニューを表示しました。" & msg
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()
        Else
            Emsg_t = "リモートメニューを表示しました。" & msg
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()
        End If
        Exit Sub
ERR:
        On Error Resume Next
    End Sub

    Private Sub TSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMS.Click
        On Error Resume Next
        ' The notice explains that TSMS shows the name of the PC running this menu, so the menu
        ' can be told apart on the remote desktop side; hide_p runs once Exact_msgbox returns.
        Emsg_t = "このメニューを実行しているパソコン名を表示しています。" & vbCrLf & "リモートデスクトップ側でも、Exact Menuを実行している時に判別出来ます。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
        hide_p()
    End Sub
    Private Sub TSMF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMF.Click
        On Error Resume Next
        ' Opens F_fmenu on a click, the same form the hover path opens for TSMF.
        F_fmenu.Show()
    End Sub
    Private Sub 設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定ToolStripMenuItem.Click
        On Error Resume Next
        F_system_set.Show()
    End Sub
    ''' <summary>
    ''' Shared notice for clicks on the top-level categories TSM0 to TSM9, saying that only the blue
    ''' buttons of the top menu can be clicked. Exact_msgbox reads Emsg_t, Exact_mbs and Eb_num, so
    ''' all three are set before the call; Exact_mbs is the inverse of emenucl_f, as in every notice
    ''' of this form.
    ''' </summary>
    Sub click_ngmsg()
        Emsg_t = "トップメニューは、ブルーボタンのみクリック可能です"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
    End Sub
    ''' <summary>
    ''' Each of the ten category headers has its own handler, and every one of them only calls
    ''' click_ngmsg.
    ''' </summary>
    Private Sub TSM0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM0.Click
        click_ngmsg()
    End Sub
    Private Sub TSM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM1.Click
        click_ngmsg()
    End Sub
    Private Sub TSM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM2.Click
        click_ngmsg()
    End Sub
    Private Sub TSM3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM3.Click
        click_ngmsg()
    End Sub
    Private Sub TSM4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM4.Click
        click_ngmsg()
    End Sub
    Private Sub TSM5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM5.Click
        click_ngmsg()
    End Sub
    Private Sub TSM6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM6.Click
        click_ngmsg()
    End Sub
    Private Sub TSM7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM7.Click
        click_ngmsg()
    End Sub
    Private Sub TSM8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM8.Click
        click_ngmsg()
    End Sub
    Private Sub TSM9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM9.Click
        click_ngmsg()
    End Sub
End Class
