Imports Draritec
Imports Draritec.M_main

''' <summary>
''' The menu's events as a user makes them (D2 pop-up and auto-hide, D3 click, D4 click-less launch,
''' D5 floating menu), through the handlers the form joins. Item (j, r) of both menu sets is
''' "項目j-rr"; 2-12 and 9-15 link to folders, the others to nothing. menu_log (Draritec_log.csv
''' in the sys folder) records the category and row that link_exe was given.
''' </summary>
Public Class EventTests
    ''' <summary>
    ''' Drives the shared main menu form through its own event handlers on the test thread and
    ''' checks what the menu moves, launches and logs. The constructor writes the same server and
    ''' local menu sets, selects local mode, rebuilds the menu and clears the click flags, so every
    ''' test starts from one item layout. Timers tick only while Pump runs DoEvents, so timed tests
    ''' restart a timer with Restart, pump until a condition or a deadline, and switch the timer off
    ''' before ending. Launches are seen through C:\host.log (Host) and through the category and row
    ''' columns of Draritec_log.csv (Logged).
    ''' </summary>
    Private ReadOnly menu As F_main_menu = Draritec.My.MyProject.Forms.F_main_menu
    ''' <summary>
    ''' The same path is written into server_pa.ini below, and Logged reads Draritec_log.csv from
    ''' it.
    ''' </summary>
    Const sys As String = "\\srv\Exact\sys"
    ''' <summary>
    ''' OnMouseMove and OnClick are protected instance methods, so reflection needs NonPublic
    ''' together with Instance to find them.
    ''' </summary>
    Private ReadOnly flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Public Sub New()
        Windows.Reset()
        Dialogs.Answer()
        ' server_pa.ini names the sys folder, which must exist before menu_log writes its log
        ' there.
        Windows.Put("C:\exact\server_pa.ini", sys)
        Directory.CreateDirectory(sys)
        Directory.CreateDirectory("c:\data\f2_12")
        Directory.CreateDirectory("c:\data\f9_15")
        ' Both folders get identical files, so an item reads the same in local and in remote mode.
        For Each d In {"c:\exact\menu\", "c:\exact\menu\local\"}
            Windows.Put(d & "bunrui.csv", "分類")
            Windows.Put(d & "Fbunrui.csv", "分類")
            For j = 0 To 9
                Dim rows As New List(Of String) From {"項目名,メモ,Reserved,実行ファイルパス"}
                For r = 0 To 19
                    ' j * 100 + r picks the two linked items: j=2, r=12 gives 212 and the link
                    ' c:\data\f2_12; j=9, r=15 gives 915. Every other row ends with an empty link.
                    ' {1:00} pads the row, so j=0, r=5 becomes 項目0-05.
                    rows.Add(String.Format("項目{0}-{1:00},,,", j, r) & If(j * 100 + r = 212 Or j * 100 + r = 915, String.Format("c:\data\f{0}_{1:00}", j, r), ""))
                Next
                ' The F-prefixed copies hold the same rows for the floating menu, so list row 12
                ' and menu item 2-12 share a link.
                Windows.Put(d & "koumoku" & j & ".csv", rows.ToArray())
                Windows.Put(d & "Fkoumoku" & j & ".csv", rows.ToArray())
            Next
        Next
        ' The mode is set before path_sel, and the same order is repeated when a test switches
        ' mode: path_sel, then menu_main, then dmenu_cheange.
        local_mode = True
        M_sub.path_sel()
        M_sub.menu_main()
        menu.dmenu_cheange()
        ' The flags are cleared here because the form and the module state are shared by all
        ' tests: clkl_f off means hovering launches nothing, and c_key_pub off means a click is
        ' not taken as a Ctrl-click.
        emenucl_f = False
        c_key_pub = False
        clkl_f = False
        rd_mes_one = True
        ' Reading Handle creates the form's window on this thread, so its messages are pumped by
        ' Pump.
        Dim h = menu.Handle
    End Sub

    ''' <summary>
    ''' Loops DoEvents with 20 ms sleeps until until() is True or ms have passed; it never fails by
    ''' itself, so the assertion after it decides. Pump(Function() False, 400) is a plain 400 ms
    ''' wait with messages handled.
    ''' </summary>
    Private Sub Pump(until As Func(Of Boolean), Optional ms As Integer = 5000)
        Dim t = Stopwatch.StartNew()
        While Not until() And t.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Function Host() As String
        ' Waits up to 5 s for the log to appear; if no launch happens, ReadAllText throws
        ' FileNotFoundException and the test fails there.
        Pump(Function() File.Exists("C:\host.log"))
        Return File.ReadAllText("C:\host.log").Trim()
    End Function

    ''' <summary>Category and row of each item menu_log recorded, e.g. "0,15 9,3".</summary>
    Private Function Logged() As String
        ' Takes the fourth and fifth comma fields of each log line (Skip 3, Take 2) and joins
        ' lines with spaces: a line a,b,c,0,15,x gives 0,15. With no log file it returns an empty
        ' string.
        Dim f = sys & "\Draritec_log.csv"
        Return If(File.Exists(f), String.Join(" ", File.ReadAllLines(f, Text.Encoding.Default).Select(Function(l) String.Join(",", l.Split(","c).Skip(3).Take(2)))), "")
    End Function

    Private Function Item(j As Integer, r As Integer) As ToolStripMenuItem
        ' Builds both keys from the numbers: (2, 12) looks up TSM2 and then its drop-down item
        ' TS212; (0, 5) gives TS005.
        Return CType(menu.MenuStrip1.Items("TSM" & j), ToolStripMenuItem).DropDownItems("TS" & j & r.ToString("00"))
    End Function

    ''' <summary>The pointer moves over the item (its MouseMove).</summary>
    Private Sub Over(i As ToolStripItem)
        ' The arguments place the pointer at (5, 5) with no button down, as a plain hover.
        GetType(ToolStripItem).GetMethod("OnMouseMove", flags).Invoke(i, {New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
    End Sub

    ''' <summary>Starts a timer of the menu again on this thread, whose messages the test pumps.</summary>
    Private Sub Restart(t As Timer, ms As Integer)
        ' Switching Enabled off and on again starts the count afresh with the new interval.
        t.Enabled = False
        t.Interval = ms
        t.Enabled = True
    End Sub

    <Fact>
    Sub D2_the_menu_pops_up_at_the_corner_and_hides_itself_again()
        m_place = 5
        m_int = 0
        m_mousek = 10
        menu_ahide = True
        y_pos = 30
        t_pos = 0
        M_sub.hide_p()
        menu.T_menu_move.Interval = 100
        menu.Timer2.Interval = 100
        ' Timer1 is restarted at 60 ms so it checks the pointer often enough to meet the 5 s Pump
        ' below.
        Restart(menu.Timer1, 60)
        ' (1, 1) is the screen's top-left corner, where the menu is expected to pop up.
        Cursor.Position = New Drawing.Point(1, 1)
        Pump(Function() menu.Location.Y = 0)
        ' X 30 matches the y_pos set above, and Y 0 is the popped-up place.
        Assert.Equal(New Drawing.Point(30, 0), menu.Location)
        ' It pops up once while the pointer stays in the corner: moved meanwhile, it stays put.
        menu_ahide = False
        ' menu_ahide is off while the menu is moved, so only the pop-up logic could move it back
        ' during the 400 ms wait.
        menu.Location = New Drawing.Point(30, 200)
        Pump(Function() False, 400)
        Assert.Equal(200, menu.Location.Y)
        menu_ahide = True
        Cursor.Position = New Drawing.Point(600, 600)
        ' With auto-hide back on and the pointer far away, the hidden place is Y 50000.
        Pump(Function() menu.Location.Y = 50000)
        Assert.Equal(50000, menu.Location.Y)
        ' Both timers are stopped because the next test uses the same form.
        menu.Timer1.Enabled = False
        menu.Timer2.Enabled = False
    End Sub

    <Fact>
    Sub Auto_hide_waits_while_the_pointer_is_on_the_menu_and_is_off_without_menu_ahide_but_a_press_elsewhere_hides()
        menu.Location = New Drawing.Point(30, 0)
        menu.TSM1.ShowDropDown()
        Restart(menu.Timer2, 100)
        menu_ahide = True
        ' Two pointer places are tried: on the menu bar at (40, 5) and just inside the bottom-left
        ' of the open drop-down. Timer2 ticks about four times in each 400 ms wait, yet the menu
        ' must stay at Y 0.
        For Each p In {New Drawing.Point(40, 5), New Drawing.Point(menu.TSM1.DropDown.Bounds.X + 5, menu.TSM1.DropDown.Bounds.Bottom - 5)}
            Cursor.Position = p
            Pump(Function() False, 400)
            Assert.Equal(0, menu.Location.Y)
        Next
        menu.TSM1.HideDropDown()
        Cursor.Position = New Drawing.Point(600, 600)
        ' Pointer off the menu but menu_ahide off: Timer2 must leave the menu where it is.
        menu_ahide = False
        Pump(Function() False, 400)
        Assert.Equal(0, menu.Location.Y)
        ' Timer1 starts Timer3 on a press; a second later the pointer is off the menu.
        menu.Timer3.Enabled = True
        Pump(Function() menu.Location.Y = 50000, 2000)
        ' Timer3 is expected to switch itself off once it has hidden the menu.
        Assert.Equal("50000 False", menu.Location.Y & " " & menu.Timer3.Enabled)
        menu.Location = New Drawing.Point(30, 0)
        ' With menu_ahide on again, Timer2 alone hides the menu within 1 s.
        menu_ahide = True
        Pump(Function() menu.Location.Y = 50000, 1000)
        Assert.Equal(50000, menu.Location.Y)
        menu.Timer2.Enabled = False
    End Sub

    <Fact>
    Sub The_screen_size_watch_moves_the_pop_up_to_the_resize_position_after_a_change()
        M_sub.kaizoudo()
        y_pos = 30
        t_pos = 0
        Restart(menu.T_kaizoudo, 100)
        Pump(Function() False, 300)
        ' With no change in screen size, a tick leaves y_pos and t_pos at the 30, 0 set above.
        Assert.Equal("30,0", y_pos & "," & t_pos)
        ' The size at the start was another one; the tick reads the screen again.
        w1_size = 0
        w2_size = 800
        Pump(Function() t_pos <> 0, 1000)
        ' After the change, the tick sets y_pos to 100 and t_pos to 40 and stores the real primary
        ' screen width in w1_size.
        Assert.Equal("100,40 " & Screen.PrimaryScreen.Bounds.Width, y_pos & "," & t_pos & " " & w1_size)
        menu.T_kaizoudo.Enabled = False
    End Sub

    <Fact>
    Sub D3_a_click_on_an_item_launches_its_link()
        ' TS212 links the folder c:\data\f2_12, which is opened by explorer.exe with the path as
        ' its argument.
        menu.TS212.PerformClick()
        Assert.Equal("explorer.exe c:\data\f2_12", Host())
    End Sub

    <Fact>
    Sub D3_in_remote_mode_an_item_on_this_pc_launches_and_one_on_an_unknown_server_says_so()
        Dim pc = Environ("COMPUTERNAME")
        ' Creates the target under this PC's own share name, so the first row points to a file on
        ' this PC.
        Windows.Put("\\" & pc & "\Exact\tools\a.xls")
        ' Replaces server category 3 with two rows: here points to this PC, away to a server named
        ' nosrv.
        Windows.Put("c:\exact\menu\koumoku3.csv", "項目名,メモ,Reserved,実行ファイルパス", "here,,,\\" & pc & "\Exact\tools\a.xls", "away,,,\\nosrv\Exact\tools\a.xls")
        ' Remote mode reads the server set, so the menu is rebuilt in the same order as in the
        ' constructor.
        local_mode = False
        M_sub.path_sel()
        M_sub.menu_main()
        menu.dmenu_cheange()
        Item(3, 0).PerformClick()
        Assert.StartsWith("excel.exe", Host())
        Item(3, 1).PerformClick()
        ' The missing-file notice is read back from Dialogs.Seen; it names the path and ends with
        ' Case1.
        Assert.Equal("\\nosrv\Exact\tools\a.xls　のExcelファイルが見つかりません。Case1", Dialogs.Seen.Last())
    End Sub

    <Fact>
    Sub D3_a_p_item_runs_the_local_copy_when_the_server_lacks_the_file()
        Dim pc = Environ("COMPUTERNAME")
        Directory.CreateDirectory("\\" & pc & "\Exact\tools")
        Windows.Put("c:\tools\run.txt")
        ' Row fields after the empty memo and reserved: p, two empty fields, 1, the server folder
        ' (it exists but holds no run.txt), the local folder c:\tools and the file name. The local
        ' copy c:\tools\run.txt exists, so it is the one opened.
        Windows.Put("c:\exact\menu\local\koumoku3.csv", "項目名,メモ,Reserved,実行ファイルパス", "here,,,p,,,1,\\" & pc & "\Exact\tools,c:\tools,run.txt")
        ' Still in local mode from the constructor, so the local set is read and only the menu is
        ' rebuilt.
        M_sub.menu_main()
        menu.dmenu_cheange()
        Item(3, 0).PerformClick()
        Assert.Equal("shell-open c:\tools\run.txt", Host(), ignoreCase:=True)
    End Sub

    <Fact>
    Sub Each_item_click_reaches_link_exe_once_with_its_own_category_and_row()
        Dim want As New List(Of String)
        For j = 0 To 9
            For r = 0 To 19
                ' All 200 items are clicked in order; each must add exactly one log row with its
                ' own category and row.
                Item(j, r).PerformClick()
                want.Add(j & "," & r)
            Next
        Next
        Assert.Equal(String.Join(" ", want), Logged())
        ' 2-12 and 9-15 start explorer.exe, once each.
        Pump(Function() Host().Split(vbLf).Length = 2, 2000)
        Assert.Equal(2, Host().Split(vbLf).Length)
    End Sub

    <Fact>
    Sub D4_resting_on_an_item_launches_it_without_a_click()
        ' With clkl_f on, hovering arms Tm_clkl1; Host's 5 s wait covers its tick.
        clkl_f = True
        Over(menu.TS915)
        Assert.Equal("explorer.exe c:\data\f9_15", Host())
    End Sub

    <Fact>
    Sub Tm_clkl1_arms_only_with_clkl_f_a_top_level_item_disarms_it_and_it_launches_row_15()
        Over(menu.TS015)
        ' clkl_f is still off from the constructor, so hovering must not arm the timer.
        Assert.False(menu.Tm_clkl1.Enabled)
        clkl_f = True
        Over(menu.TS015)
        ' Arming records the hovered item's name in clkl_no.
        Assert.Equal("True TS015", menu.Tm_clkl1.Enabled & " " & clkl_no)
        ' Hovering a top-level menu entry disarms the pending launch.
        Over(menu.TSM1)
        Assert.False(menu.Tm_clkl1.Enabled)
        Over(menu.TS015)
        Pump(Function() Logged() <> "")
        Assert.Equal("0,15", Logged())
        ' Switched off before the tick: nothing is launched.
        Over(menu.TS101)
        clkl_f = False
        Pump(Function() Not menu.Tm_clkl1.Enabled)
        Pump(Function() False, 200)
        Assert.Equal("0,15", Logged())
    End Sub

    <Fact>
    Sub D5_the_Fmenu_button_opens_the_floating_menu_whose_lists_launch()
        menu.TSMF.PerformClick()
        Dim f = Draritec.My.MyProject.Forms.F_fmenu
        Assert.True(f.Visible)
        ' listbox2 of the floating menu; the expected log 2,12 below shows its row 12 launches
        ' category 2 row 12.
        Dim lb = CType(f.Controls("listbox2"), ListBox)
        lb.SelectedIndex = 12
        ' The list's click handler is reached through the protected OnClick, as a user's click
        ' would.
        GetType(Control).GetMethod("OnClick", flags).Invoke(lb, {EventArgs.Empty})
        Assert.Equal("explorer.exe c:\data\f2_12", Host())
        ' After a launch the floating menu is hidden.
        Assert.Equal("2,12 False", Logged() & " " & f.Visible)
        ' Click-less: resting on the button opens it again.
        clkl_f = True
        ' Hovering the button with clkl_f on arms Tm_clkl1; once the timer has stopped, the
        ' floating menu must be shown again.
        Over(menu.TSMF)
        Pump(Function() Not menu.Tm_clkl1.Enabled)
        Assert.True(Draritec.My.MyProject.Forms.F_fmenu.Visible)
        Draritec.My.MyProject.Forms.F_fmenu.Close()
    End Sub
End Class
