''' <summary>
''' メニュー表示設定: sets the [Main] keys of Draritec.ini that ini_fread, the menu's Shown event
''' and mode_check_change read. Opened from the PC-name menu and the tray icon.
''' </summary>
Public Class F_system_set

    Private Sub F_system_set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.TopMost = True
        ' The first-run notice opens this form before the menu has read its settings.
        ini_fread()
        CB_place.SelectedIndex = m_place - 1
        ' m_int is 0 (no key), 1 (Alt) or 3 (Ctrl).
        CB_int.SelectedIndex = IIf(m_int = 3, 2, m_int)
        NU_mousek.Value = m_mousek
        NU_t_pos.Value = t_pos
        NU_y_pos.Value = y_pos
        CB_menu_ahide.Checked = menu_ahide
        NU_hidet.Value = m_hidet
        CB_emenucl_f.Checked = emenucl_f
        CB_clkl_f.Checked = clkl_f
        CB_clklf_f.Checked = clklf_f
        CB_r_desktopm.Checked = r_desktopm
        CB_zhconv_disable.Checked = zhconv_disable
        CB_reverse_lock_mes.Checked = (geti("reverse_lock_mes") = "True")
        RB_mode_local.Checked = (geti("RB_mode_local") = "True")
        RB_mode_remote.Checked = (geti("RB_mode_remote") = "True")
        RB_mode_keep.Checked = Not (RB_mode_local.Checked Or RB_mode_remote.Checked)
    End Sub

    Private Sub B_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_save.Click
        On Error GoTo L0
        puti("m_place", CB_place.SelectedIndex + 1)
        puti("m_int", IIf(CB_int.SelectedIndex = 2, 3, CB_int.SelectedIndex))
        puti("m_mousek", NU_mousek.Value)
        puti("t_pos", NU_t_pos.Value)
        puti("y_pos", NU_y_pos.Value)
        puti("menu_ahide", CB_menu_ahide.Checked)
        puti("m_hidet", NU_hidet.Value)
        puti("emenucl_f", CB_emenucl_f.Checked)
        puti("clkl_f", CB_clkl_f.Checked)
        puti("clklf_f", CB_clklf_f.Checked)
        puti("r_desktopm", CB_r_desktopm.Checked)
        puti("zhconv_disable", CB_zhconv_disable.Checked)
        puti("reverse_lock_mes", CB_reverse_lock_mes.Checked)
        ' Read by mode_check_change at the next start; neither True keeps the last mode.
        puti("RB_mode_local", RB_mode_local.Checked)
        puti("RB_mode_remote", RB_mode_remote.Checked)

        ini_fread()
        clkl_f = CB_clkl_f.Checked
        clklf_f = CB_clklf_f.Checked
        zhconv_disable = CB_zhconv_disable.Checked
        If menu_ahide Then
            hide_p()
        Else
            F_main_menu.Location = New System.Drawing.Point(y_pos, t_pos)
        End If

        Emsg_t = "保存しました。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
        Me.Close()
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    Private Sub B_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        Me.Close()
    End Sub

    Private Sub B_close_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_close.MouseMove
        On Error Resume Next
        If emenucl_f Then Me.Close()
    End Sub
End Class
