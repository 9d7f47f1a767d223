Imports Draritec
Imports Draritec.M_main

''' <summary>
''' D9's menu editor F_DataGrid1 (reading, saving) and its per-item editor F_menu_edit, opened on
''' the clicked row, and D8's settings window F_system_set, whose saved keys the menu reads back.
''' </summary>
Public Class EditSettingsTests
    ''' <summary>
    ''' The shared default instance of the main menu; the settings test opens its window through
    ''' this form's menu item.
    ''' </summary>
    Private ReadOnly menu As F_main_menu = Draritec.My.MyProject.Forms.F_main_menu

    Public Sub New()
        ' Each test starts with the helpers reset and emenucl_f off, so hovering over a Close
        ' button cannot close a window during a test.
        Windows.Reset()
        Dialogs.Answer()
        emenucl_f = False
    End Sub

    ''' <summary>
    ''' Runs the message loop every 20 ms until the condition holds or 10 s pass. A timeout does not
    ''' fail here; the assert after it does.
    ''' </summary>
    Private Sub Pump(until As Func(Of Boolean))
        Dim t = Stopwatch.StartNew()
        While Not until() And t.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Local mode, whose menu folder c:\exact\menu\local holds item "主j" in each koumokuj.csv.</summary>
    Private Sub LocalMenu()
        local_mode = True
        M_sub.path_sel()
        For j = 0 To 9
            Windows.Put("c:\exact\menu\local\koumoku" & j & ".csv", "項目名", "主" & j & ",")
        Next
    End Sub

    ''' <summary>Opens the menu editor afresh, as a new window reads its files.</summary>
    Private Function Editor() As F_DataGrid1
        Draritec.My.MyProject.Forms.F_DataGrid1 = Nothing
        ' Clearing the flag before Show lets Pump wait until the new form has finished loading and
        ' sets it again.
        DataGrid1_act = False
        Dim g = Draritec.My.MyProject.Forms.F_DataGrid1
        g.Show()
        Pump(Function() DataGrid1_act)
        Return g
    End Function

    <Fact>
    Sub D9_the_item_editor_edits_the_clicked_row_checks_it_test_runs_it_and_writes_it_back()
        local_mode = True
        M_sub.path_sel()
        Directory.CreateDirectory("c:\data")
        For j = 0 To 9
            ' Only koumoku1.csv gets a full item; the test then reads that item from grid row 21.
            Windows.Put("c:\exact\menu\local\koumoku" & j & ".csv", "項目名", ",", If(j = 1, "道具,メモ,r,c:\data\a.xls,,r1,1,,,,,,", ","))
        Next
        DataGrid1_act = False
        Dim g = Draritec.My.MyProject.Forms.F_DataGrid1
        g.Show()
        Pump(Function() DataGrid1_act)
        ' Selecting the cell and calling DataGrid_click stands in for the user's row click, which
        ' the editor needs before it will open.
        g.DataGridView1.CurrentCell = g.DataGridView1.Item(1, 21)
        g.DataGrid_click()
        g.B_edit.PerformClick()
        Dim ed = Draritec.My.MyProject.Forms.F_menu_edit
        ' Column 7 holds "1", so the checkbox reads True.
        Assert.Equal("102 道具 c:\data\a.xls True", String.Join(" ", ed.L_no.Text, ed.TB1_koumoku.Text, ed.TB4_lepath.Text, ed.CB7_vupm.Checked))
        ' a.xls is not there: OK refuses and the row stays as it was.
        ed.B_ok.PerformClick()
        Assert.Contains("チェックNG", Dialogs.Seen.Last())
        Assert.Equal("c:\data\a.xls", g.DataGridView1.Item(4, 21).Value)
        ed.TB1_koumoku.Text = "データ"
        ' c:\data was created above. With no dot it is tested as a folder and exists, so both the
        ' name and the link pass.
        ed.TB4_lepath.Text = "c:\data"
        ed.B_test.PerformClick()
        ' Waits for the launch that B_test triggers to be recorded, then expects the folder to
        ' open in explorer.exe.
        Pump(Function() File.Exists("C:\host.log"))
        Assert.Equal("explorer.exe c:\data", File.ReadAllText("C:\host.log").Trim())
        ed.B_ok.PerformClick()
        Assert.False(ed.Visible)
        ' Columns 3 and 6 keep "r" and "r1", column 7 is written back as "1", and column 8 stays
        ' empty.
        Assert.Equal("データ|メモ|r|c:\data||r1|1|", String.Join("|", Enumerable.Range(1, 8).Select(Function(i) g.DataGridView1.Item(i, 21).Value)))
        DataGrid1_act = False
        g.Hide()
    End Sub

    <Fact>
    Sub D9_after_a_switch_to_Flexible_the_editor_holds_200_rows_and_saving_keeps_the_items()
        LocalMenu()
        For j = 0 To 9
            Windows.Put("c:\exact\menu\local\Fkoumoku" & j & ".csv", "項目名", "副" & j & ",")
        Next
        Dim g = Editor()
        g.B_fm.PerformClick()
        Assert.Equal(200, g.DataGridView1.Rows.Count)
        Dialogs.Answer("No", "Yes")
        g.B_dgsave.PerformClick()
        ' Reads the first field of the second line of each Fkoumoku file. Every 副j must still be
        ' there after the save.
        Assert.Equal("副0 副1 副2 副3 副4 副5 副6 副7 副8 副9", String.Join(" ", Enumerable.Range(0, 10).Select(Function(j) File.ReadAllLines("c:\exact\menu\local\Fkoumoku" & j & ".csv", Text.Encoding.Default)(1).Split(","c)(0))))
        Draritec.My.MyProject.Forms.F_DataGrid1 = Nothing
    End Sub

    <Fact>
    Sub D9_a_cancelled_save_keeps_the_edits_marked_and_a_failed_one_says_so()
        LocalMenu()
        Windows.Put("c:\exact\menu\local\bunrui.csv", "分類")
        Windows.Put("c:\exact\menu\local\Fbunrui.csv", "分類")
        Dim g = Editor()
        g.DataGridView1.CurrentCell = g.DataGridView1.Item(1, 21)
        g.DataGrid_click()
        Dialogs.Answer("OK", "Cancel", "Cancel")
        g.B_dgsave.PerformClick()
        ' A cancelled save leaves dg_edit True, so the edits are still marked as unsaved.
        Assert.True(g.dg_edit)
        ' Replacing the files with folders of the same name makes writing them fail.
        For Each f In {"koumoku3.csv", "bunrui.csv"}
            File.Delete("c:\exact\menu\local\" & f)
            Directory.CreateDirectory("c:\exact\menu\local\" & f)
        Next
        Dialogs.Answer("OK", "Cancel")
        g.B_dgsave.PerformClick()
        Assert.EndsWith(" へ保存出来ませんでした。", Dialogs.Seen.Last().Trim())
        Assert.True(g.dg_edit)
        g.B_bunrui.PerformClick()
        Draritec.My.MyProject.Forms.F_bunruiset.B_save.PerformClick()
        Assert.Equal("保存出来ませんでした。", Dialogs.Seen.Last().Trim())
        Draritec.My.MyProject.Forms.F_bunruiset.Close()
        Draritec.My.MyProject.Forms.F_DataGrid1 = Nothing
    End Sub

    <Fact>
    Sub D9_the_editor_says_when_the_category_file_cannot_be_read()
        LocalMenu()
        Editor()
        ' LocalMenu writes no bunrui.csv, so the editor reports that it cannot read the category
        ' file.
        Assert.Contains(Dialogs.Seen, Function(m) m.StartsWith("分類csvデータ読込エラー！"))
        Draritec.My.MyProject.Forms.F_DataGrid1 = Nothing
    End Sub

    <Fact>
    Sub The_checks_want_a_name_and_a_link_that_is_there_and_for_p_the_update_fields()
        Windows.Put("c:\data\a.xls")
        Windows.Put("\\srv\soft\tool.exe")
        Windows.Put("\\srv\soft\x.dll")
        Directory.CreateDirectory("c:\soft")
        Dim seen As New List(Of String)
        For Each c In {"|http://x.jp", "n|http://x.jp", "n|c:\data\a.xls", "n|c:\data\b.xls", "n|c:\data", "n|c:\nodata",
                       "n|c:\data\a.xls|\\nosrv", "n|p|\\srv\soft|c:\soft|tool.exe|folder", "n|p|\\srv\soft|c:\soft|tool.exe|x.dll|y.dll",
                       "n|p|\\srv\soft|c:\nosoft|tool.exe"}
            ' Six empty fields are appended so that indexes 0-6 exist even for short cases.
            Dim f = c.Split("|"c).Concat(Enumerable.Repeat("", 6)).ToArray()
            Using ed As New F_menu_edit
                ed.TB1_koumoku.Text = f(0) : ed.TB4_lepath.Text = f(1) : ed.TB8_spath.Text = f(2) : ed.TB9_lpath.Text = f(3)
                ed.TB10_efile.Text = f(4) : ed.TB11_cp1.Text = f(5) : ed.TB12_cp2.Text = f(6)
                ed.menu_chk()
            End Using
            ' ok_ok is shared state, so it can still be read after the form is disposed.
            seen.Add(ok_ok)
        Next
        ' Tracing the cases: no name fails; b.xls is missing; c:\nodata does not exist; "\\nosrv"
        ' is ignored because the link is not "p"; "folder" passes field 11; y.dll is missing;
        ' c:\nosoft does not exist.
        Assert.Equal("False True True False True False True True False False", String.Join(" ", seen))
    End Sub

    <Fact>
    Sub D8_the_settings_window_shows_the_saved_keys_and_saves_what_the_menu_reads_back()
        Directory.CreateDirectory("c:\exact\menu")
        ' These stored values should show as "右" and "Alt" when the window opens.
        M_ini_file.puti("m_place", "3")
        M_ini_file.puti("m_int", "1")
        M_ini_file.puti("emenucl_f", "False")
        M_ini_file.puti("RB_mode_local", "True")
        menu.設定ToolStripMenuItem.PerformClick()
        Dim s = Draritec.My.MyProject.Forms.F_system_set
        Assert.Equal("True 右 Alt True", String.Join(" ", s.Visible, s.CB_place.Text, s.CB_int.Text, s.RB_mode_local.Checked))
        ' Index 7 saves m_place 8, and index 2 saves m_int 3 (Ctrl).
        s.CB_place.SelectedIndex = 7
        s.CB_int.SelectedIndex = 2
        s.NU_mousek.Value = 20
        s.NU_t_pos.Value = 100
        s.NU_y_pos.Value = 200
        s.NU_hidet.Value = 3000
        s.CB_menu_ahide.Checked = False
        For Each c In {s.CB_r_desktopm, s.CB_clkl_f, s.CB_clklf_f, s.CB_zhconv_disable, s.CB_reverse_lock_mes}
            c.Checked = True
        Next
        s.RB_mode_remote.Checked = True
        s.B_save.PerformClick()
        Assert.Equal("False 保存しました。", s.Visible & " " & Dialogs.Seen.Last().Trim())
        ' The in-memory values are zeroed so that ini_fread has to reload every one of them from
        ' the file.
        m_place = 0 : m_int = 0 : m_mousek = 0 : t_pos = 0 : y_pos = 0 : r_desktopm = False
        M_sub.ini_fread()
        ' Timer2.Interval is expected to follow the saved m_hidet of 3000, and emenucl_f stays
        ' False because its box was not changed.
        Assert.Equal("8 3 20 100 200 False 3000 True False", String.Join(" ", m_place, m_int, m_mousek, t_pos, y_pos, menu_ahide, menu.Timer2.Interval, r_desktopm, emenucl_f))
        Assert.Equal("True True True True", String.Join(" ", {"clkl_f", "clklf_f", "zhconv_disable", "reverse_lock_mes"}.Select(Function(k) M_ini_file.geti(k))))
        ' RB_mode_remote was saved as True, so mode_check_change should store "False" in
        ' MLocal_ModeSW.
        menu.mode_check_change()
        Assert.Equal("False", M_ini_file.geti("MLocal_ModeSW"))
    End Sub
End Class
