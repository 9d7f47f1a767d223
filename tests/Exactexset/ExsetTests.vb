Imports Exact_exset

''' <summary>
''' Exact External (001) driven on its form as a user would: C:\exact\server_pa.ini names the sys
''' folder \\srv\Exact\sys, which holds Draritec.csv (PC02, PC01, PC02) and Exact_st.csv (ST01);
''' EXM1001 is in C:\EXACT\Exact_ex_no.txt and EXM1003 in C:\EXACT\Draritec_ex.ini.
''' </summary>
Public Class ExsetTests
    Implements IDisposable
    ''' <summary>
    ''' Share folder that server_pa.ini names. The form reads its PC lists from here, and the start
    ''' log, the run folder and the ini-folder label all point at it.
    ''' </summary>
    Const sys As String = "\\srv\Exact\sys"
    Const txt As String = "C:\EXACT\Exact_ex_no.txt"
    ''' <summary>
    ''' Desktop file that Create writes the number's section into. The constructor deletes it so
    ''' that X6's read and X9's existence check see only this test's output.
    ''' </summary>
    Private ReadOnly desk As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "/Exact_ex.txt"
    ''' <summary>
    ''' File that Opened polls. It sits under Windows.Root's c folder, which Reset deletes, so each
    ''' test starts without it.
    ''' </summary>
    Private ReadOnly log As String = Path.Combine(Windows.Root, "c", "host.log")
    ''' <summary>
    ''' Form under test. Open replaces it and Dispose releases it; the test that reopens the form
    ''' disposes the first one itself.
    ''' </summary>
    Private f As F_main

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this rebuilds the whole PC before each one.
    ''' </summary>
    Public Sub New()
        Windows.Reset()
        Windows.Put("C:\exact\server_pa.ini", sys)
        Directory.CreateDirectory(sys)
        ' PC02 appears twice and first, so X1's "PC01 PC02" shows the list is deduplicated and
        ' sorted.
        Windows.Put(sys & "\Draritec.csv", "PC02,Draritec.exe", "PC01,Draritec.exe", "PC02,Draritec.exe")
        Windows.Put(sys & "\Exact_st.csv", "ST01,Exact_st.exe")
        Windows.Put(txt, "EXM1001")
        Windows.Put("C:\EXACT\Draritec_ex.ini", "[Main]", "EXM1003=True")
        Directory.CreateDirectory(Path.GetDirectoryName(desk))
        ' The folder is created first so the delete has a folder to look in.
        File.Delete(desk)
        ' Shared flag reset here because X9 changes the form's state through the admin dialog, and
        ' the field outlives the form.
        M_sub.adm_f = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Null-conditional, so disposing a test that never opened the form does nothing.
        f?.Dispose()
    End Sub

    Private Sub Open()
        ' No answers clears Seen, so any box shown while the form loads closes with its default
        ' button. Seen then holds only load-time messages, which is what the history test checks.
        Dialogs.Answer()
        f = New F_main
        f.Show()
    End Sub

    ''' <summary>
    ''' Queues the answers before clicking, because the handler runs synchronously and any message
    ''' box it shows blocks until Dialogs clicks it.
    ''' </summary>
    Private Sub Click(c As Control, ParamArray answers() As String)
        Dialogs.Answer(answers)
        ' Control.OnClick is protected, so reflection raises Click on any control, including
        ' labels such as Label20, which have no PerformClick.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Space-joined items, or "" for an empty list.
    ''' </summary>
    Private Function Items(lb As ListBox) As String
        Return String.Join(" ", lb.Items.Cast(Of Object))
    End Function

    ''' <summary>
    ''' One digit per control in argument order, 1 for enabled. For example, three controls with
    ''' only the second disabled give "101".
    ''' </summary>
    Private Function Enabled(ParamArray cs() As Control) As String
        Return String.Concat(cs.Select(Function(c) If(c.Enabled, "1", "0")))
    End Function

    ''' <summary>
    ''' Polls 50 times at 100 ms, about 5 s, for the log written by whatever the form shell-opened.
    ''' It returns "" if the log never appears.
    ''' </summary>
    Private Function Opened() As String
        For i = 1 To 50
            If File.Exists(log) Then Return File.ReadAllText(log).Trim()
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Open alone shows the version title, the number history, the PC list and a start row in
    ''' Exactexset.csv.
    ''' </summary>
    <Fact>
    Sub X1_OpenShowsVersionUsedNumbersAndPCsAndLogsTheStart()
        Open()
        Assert.Equal("Exact External Ver. 1.0.0.0", f.Text)
        Assert.Equal("EXM1001 EXM1003", Items(f.LB_nom))
        Assert.Equal("PC01 PC02", Items(f.LB_pan))
        Assert.StartsWith(Environ("ComputerName") & ",Exactexset.exe, Ver. 1.0.0.0,", File.ReadAllText(sys & "\Exactexset.csv"))
    End Sub

    <Fact>
    Sub X2_SetGivesTheNumberItsPrefix()
        Open()
        f.TB_nom.Text = "1234"
        Click(f.B_nom)
        ' Digits 1234 pass the checks and get the prefix of the checked radio button. Switching to
        ' RB_exs rewrites the same digits as EXS1234.
        Assert.Equal("EXM1234", f.L_nom.Text)
        f.RB_exs.Checked = True
        Assert.Equal("EXS1234", f.L_nom.Text)
    End Sub

    <Fact>
    Sub SetRefusesOutOfRangeNonNumericAndUsedNumbers()
        Open()
        Dim got As New List(Of String)
        ' 999 and 10000 fall just outside 1000–9999. 1003 is refused although it appears only in
        ' Draritec_ex.ini, so that history counts too.
        For Each x In {"999", "10000", "abc", "1003"}
            ' L_nom is refilled before each try so that its "" proves a refused value clears it.
            ' Click clears Seen, so Single sees exactly this try's one box.
            f.L_nom.Text = "EXM1234"
            f.TB_nom.Text = x
            Click(f.B_nom)
            got.Add(f.L_nom.Text & "|" & Dialogs.Seen.Single())
        Next
        Assert.Equal({"|1000 以上で入力して下さい。", "|9999　以下で入力して下さい。", "|数字を入力して下さい。",
                      "|既にこの管理No.は履歴に存在します。設定出来ません。"}, got)
    End Sub

    <Fact>
    Sub X3_PickedPCsJoinWithCommasAndAManualNameStandsAlone()
        Open()
        ' Picks PC02, PC01 and then PC02 again. L_pan is "PC02,PC01", so a repeated pick adds
        ' nothing and the first-pick order is kept.
        f.LB_pan.SelectedIndex = 1
        f.LB_pan.SelectedIndex = 0
        f.LB_pan.SelectedIndex = 1
        Click(f.B_pan)
        Assert.Equal("PC02,PC01", f.L_pan.Text)
        ' Selecting an entry in the picked list removes it: PC02 at index 0 goes and PC01 stays.
        f.LB_pan_s.SelectedIndex = 0
        Assert.Equal("PC01", Items(f.LB_pan_s))
        f.RB_man.Checked = True
        f.TB_pan.Text = "PC99"
        Click(f.B_pan)
        Assert.Equal("PC99", f.L_pan.Text)
    End Sub

    <Fact>
    Sub PCListComesFromTheChosenSource()
        Open()
        ' RB_sta reloads the list from Exact_st.csv. RB_man empties both lists, and the label
        ' keeps showing the sys folder.
        f.RB_sta.Checked = True
        Assert.Equal("ST01", Items(f.LB_pan))
        f.LB_pan.SelectedIndex = 0
        f.RB_man.Checked = True
        Assert.Equal("|", Items(f.LB_pan) & "|" & Items(f.LB_pan_s))
        Assert.Equal(sys, f.L_pan_ini.Text)
    End Sub

    <Fact>
    Sub X4_PathIsCheckedOnRequestAndACommandIsNot()
        Windows.Put("\\pc100\tmp\test.bat", "echo")
        Open()
        f.TB_pat.Text = "\\pc100\tmp\test.bat"
        ' The check shows three boxes, each answered OK; the third reports that the file exists.
        Click(f.B_pat, "OK", "OK")
        Assert.Equal("ファイルは存在します。", Dialogs.Seen(2))
        Assert.Equal(f.TB_pat.Text, f.L_pat.Text)
        ' With CB_dos the text is taken as a command, so only one box appears and no file check
        ' runs.
        f.CB_dos.Checked = True
        f.TB_pat.Text = "copy a b"
        Click(f.B_pat)
        Assert.Equal(1, Dialogs.Seen.Count)
        Assert.Equal("copy a b", f.L_pat.Text)
    End Sub

    <Fact>
    Sub X5_PairedOptionsUncheckEachOtherAndLongWaitsAreConfirmed()
        Open()
        f.CB_tim.Checked = True
        f.CB_wai.Checked = True
        f.CB_end.Checked = True
        f.CB_res.Checked = True
        f.CB_loc.Checked = True
        f.CB_rem.Checked = True
        f.CB_pan_oth.Checked = True
        f.CB_pan_all.Checked = True
        ' Checking the second of each pair (tim/wai, end/res, loc/rem, pan_oth/pan_all) unchecks
        ' the first, giving alternating False True.
        Assert.Equal("False True False True False True False True", String.Join(" ", f.L_tim.Text, f.L_wai.Text, f.L_end.Text, f.L_res.Text, f.L_loc.Text, f.L_rem.Text, f.L_pan_oth.Text, f.L_pan_all.Text))
        f.TB_tim_t.Text = "25000"
        ' 25000 ms is over 20 s, so confirmation is asked. Cancel leaves the label empty and OK
        ' stores the value.
        Click(f.B_tim_t, "Cancel")
        Assert.Equal("|待ち時間が20秒以上になりますが、よろしいですか？", f.L_tim_t.Text & "|" & Dialogs.Seen.Single())
        Click(f.B_tim_t, "OK")
        Assert.Equal("25000", f.L_tim_t.Text)
        f.TB_tim_t.Text = "x1"
        Click(f.B_tim_t)
        ' Non-numeric input clears both the text box and the label.
        Assert.Equal("", f.TB_tim_t.Text & f.L_tim_t.Text)
    End Sub

    <Fact>
    Sub InterlocksLockWhatEachOptionExcludes()
        Open()
        ' Digits in this order: LB_pan TB_pan CB_pan_oth TB_tim_t CB_tim CB_wai CB_end CB_one
        ' TB_pat CB_res CB_loc CB_dos. Each step unchecks the previous option so that one
        ' interlock is seen at a time.
        Dim state = Function() Enabled(f.LB_pan, f.TB_pan, f.CB_pan_oth, f.TB_tim_t, f.CB_tim, f.CB_wai, f.CB_end, f.CB_one, f.TB_pat, f.CB_res, f.CB_loc, f.CB_dos)
        f.CB_pan_all.Checked = True
        f.CB_tim.Checked = True
        ' pan_all locks the three PC selectors, and tim locks nothing listed.
        Assert.Equal("000111111111", state())
        f.CB_pan_all.Checked = False
        f.CB_loc.Checked = True
        ' loc locks everything from TB_tim_t to CB_res, plus CB_dos.
        Assert.Equal("111000000010", state())
        f.CB_loc.Checked = False
        f.CB_res.Checked = True
        ' res locks CB_one and TB_pat.
        Assert.Equal("111111100111", state())
        f.CB_res.Checked = False
        f.CB_dos.Checked = True
        ' dos locks CB_res and CB_loc.
        Assert.Equal("111111111001", state())
    End Sub

    <Fact>
    Sub X6_CreateRecordsTheNumberWritesItsSectionOnTheDesktopAndOpensTheRunFolder()
        Open()
        f.TB_nom.Text = "1234"
        Click(f.B_nom)
        ' Index 1 of the sorted list is PC02.
        f.LB_pan.SelectedIndex = 1
        Click(f.B_pan)
        f.CB_dos.Checked = True
        f.TB_pat.Text = "copy a b"
        Click(f.B_pat)
        Click(f.B_ex, "OK", "OK")
        ' Keys come in this fixed order, with one=True and empty tim_t as the untouched defaults.
        Assert.Equal({"[EXM1234]", "pan_oth=False", "pan_all=False", "pan=PC02", "pat=copy a b", "one=True", "wai=False", "end=False",
                      "res=False", "loc=False", "rem=False", "tim=False", "tim_t=", "dos=True"}, File.ReadAllLines(desk))
        ' The number is appended to the history file, and the list at 190 shows the form reloaded
        ' it.
        Assert.Equal({"EXM1001", "EXM1234"}, File.ReadAllLines(txt))
        Assert.Equal("EXM1001 EXM1003 EXM1234", Items(f.LB_nom))
        Assert.Equal("shell-open " & sys, Opened())
    End Sub

    <Fact>
    Sub CreateNeedsANumberTargetsAndAPathOrAnEndOption()
        Open()
        ' Clears the load-time boxes so the count covers ERR_CHK alone. A fresh form fails it with
        ' three boxes, then passes once a number, targets and an end option are set.
        Dialogs.Answer()
        Assert.False(CBool(f.ERR_CHK()))
        Assert.Equal(3, Dialogs.Seen.Count)
        f.L_nom.Text = "EXM1234"
        f.CB_pan_all.Checked = True
        f.CB_rem.Checked = True
        Assert.True(CBool(f.ERR_CHK()))
    End Sub

    <Fact>
    Sub X7_EditOpensTheNumberFileReloadRereadsItHelpExplains()
        Open()
        Click(f.B_nom_e)
        ' Case-insensitive because the form may spell the path in another case.
        Assert.Equal("shell-open " & txt, Opened(), ignoreCase:=True)
        File.AppendAllLines(txt, {"EXM2000"})
        ' Reload rereads the file, so the line appended outside the form shows up.
        Click(f.B_nom_r)
        Assert.Equal("EXM1001 EXM1003 EXM2000", Items(f.LB_nom))
        Click(f.B_nom_h)
        Assert.StartsWith("管理No.は、ワンショット処理に利用します。", Dialogs.Seen.Single())
    End Sub

    <Fact>
    Sub NumberListTakesEitherHistoryFileAloneAndSaysWhenTheTxtIsMissing()
        File.Delete(txt)
        Open()
        ' A missing txt gives one box at load, and the list still comes from the ini alone.
        Assert.StartsWith("管理No.の履歴ファイルがありません。", Dialogs.Seen.Single())
        Assert.Equal("EXM1003", Items(f.LB_nom))
        f.Dispose()
        File.Delete("C:\EXACT\Draritec_ex.ini")
        ' With only the txt, the blank line is skipped and the numbers come out sorted.
        Windows.Put(txt, "EXM1002", "", "EXM1001")
        Open()
        Assert.Equal("EXM1001 EXM1002", Items(f.LB_nom))
    End Sub

    <Fact>
    Sub X8_HelpWindowTellsWhereTheRunHistoryIsAndRunFolderOpens()
        Open()
        Click(f.Button1)
        ' The help form is found after Click returns, so it is shown without blocking. Button2
        ' closes it.
        Dim help = Application.OpenForms.OfType(Of F_help).Single()
        Assert.Contains("Draritec_ex_<パソコン名>.ini", help.Label1.Text)
        Click(help.Button2)
        Assert.Empty(Application.OpenForms.OfType(Of F_help))
        Click(f.Button3)
        Assert.Contains("Draritec.csv", Dialogs.Seen.Single())
        Click(f.Button2)
        Assert.Equal("shell-open " & sys, Opened())
    End Sub

    <Fact>
    Sub X9_ShowingUnfinishedFeaturesBlocksSavingUntilTheAdminName()
        Open()
        f.TB_nom.Text = "1234"
        Click(f.B_nom)
        f.CB_pan_all.Checked = True
        f.CB_rem.Checked = True
        ' The admin checkbox refuses to be unchecked.
        f.CB_syourai.Checked = False
        Assert.True(f.CB_syourai.Checked)
        Click(f.B_ex)
        Assert.Equal("保存できません。", Dialogs.Seen.Single())
        Assert.False(File.Exists(desk))
        ' Click(Label20) blocks while its dialog is modal, so this one-shot timer, after 1 s,
        ' fills the only text box of each other form with an AcceptButton and presses that button.
        ' BeginInvoke does the work on the form's thread.
        Dim typist As New Threading.Timer(
            Sub() Application.OpenForms.Cast(Of Form).Where(Function(b) b IsNot f AndAlso b.AcceptButton IsNot Nothing).ToList().ForEach(
                Sub(b) b.BeginInvoke(Sub()
                                         b.Controls.OfType(Of TextBox).Single().Text = "ADMIN_CODE"
                                         b.AcceptButton.PerformClick()
                                     End Sub)), Nothing, 1000, Threading.Timeout.Infinite)
        Click(f.Label20)
        ' Disposed so it cannot fire into a later test.
        typist.Dispose()
        Click(f.B_ex)
        ' After the admin code, the same Create saves.
        Assert.Contains("rem=True", File.ReadAllLines(desk))
    End Sub
End Class
