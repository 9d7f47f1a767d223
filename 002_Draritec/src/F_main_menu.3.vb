Partial Public Class F_main_menu
    Inherits System.Windows.Forms.Form

    Private Sub Tm_clkl1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tm_clkl1.Tick
On Error GoTo ERR
        Dim c As ToolStripMenuItem

        ' The timer turns itself off first, so each arming gives at most one launch, and an error
        ' further down still leaves it stopped.
        Tm_clkl1.Enabled = False
        If clkl_f = True Then
            For Each c In MenuStrip1.Items
                c.HideDropDown()
            Next
            hide_p()
            If clkl_no = "TSMF" Then
                ' "TSMF" opens F_fmenu directly, and the modifier-key check does not apply to it.
                F_fmenu.Show()
            ElseIf clkl_int() Then
                ' Mid takes one character each, at positions 3 and 5 of clkl_no, so "xx1_2" gives
                ' "1" and "2". An index of two or more digits cannot be passed this way.
                Call link_exe(1, Mid(clkl_no, 3, 1), Mid(clkl_no, 5, 1))
            End If
        End If
        Exit Sub
ERR:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Returns False when the modifier key chosen by m_int is held (1 Alt, 2 Shift, 3 Ctrl), which
    ''' stops the launch in the tick.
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
        ' Holding Ctrl always cancels the launch, whatever m_int is, so the m_int = 3 check above
        ' never changes the result on its own.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            clkl_int = False
        End If
        Exit Function
ERR:
        On Error Resume Next
    End Function
    Private Sub Tm_server_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tm_server.Tick
On Error Resume Next
        Call server_path_p(False)
        Call e_status_put()
        If Not Exact_External_sta Then
            ' A new thread is started on each tick while Exact_External_sta is False, and the tick
            ' does not wait for it to finish.
            Dim th As New System.Threading.Thread(AddressOf Exact_Ext)
            th.Start()
        End If
    End Sub

    Private Sub VerHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerHelpToolStripMenuItem.Click
On Error Resume Next
        ver_inf.Show()
    End Sub
    Private Sub TM_restart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TM_restart.Click
On Error Resume Next
        ExactMenu_restart("", True, False)
    End Sub
    Private Sub ExactMenu終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExactMenu終了ToolStripMenuItem.Click
        end_pro()
    End Sub

    Private Sub m_menu_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ' The width is reset by MENU_SIZE every time the form moves.
        Me.Width = MENU_SIZE()
    End Sub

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
        Timer2.Enabled = True
        T_menu_move.Enabled = False
    End Sub
    Sub menu_auto_close_cont()
        ' Timer2 is paused, then re-enabled by the first T_menu_move tick, so the pause lasts one
        ' T_menu_move interval.
        Timer2.Enabled = False
        T_menu_move.Enabled = True
    End Sub

    Private Sub TSMM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMM.Click
On Error GoTo ERR
        Dim msg As String = Environment.NewLine & Environment.NewLine & "本メッセージは表示しない設定も可能です。"
        Timer3.Enabled = False
        ' The stored setting is written as the opposite of the current mode before dmenu_cheange
        ' runs. The branch below reads local_mode after that call.
        If local_mode Then puti("MLocal_ModeSW", "False") Else puti("MLocal_ModeSW", "True")
        Call dmenu_cheange()
        ' This is an exact, case-sensitive match, so only "True" suppresses the message.
        If geti("reverse_lock_mes") = "True" Then Exit Sub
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
        Emsg_t = "このメニューを実行しているパソコン名を表示しています。" & vbCrLf & "リモートデスクトップ側でも、Exact Menuを実行している時に判別出来ます。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
        hide_p()
    End Sub
    ''' <summary>
    ''' The top-level TSM0 to TSM9 items never launch anything and only show this notice.
    ''' </summary>
    Sub click_ngmsg()
        Emsg_t = "トップメニューは、ブルーボタンのみクリック可能です"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
    End Sub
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
