' Builds a set of run settings on a WinForms form and saves them: a management number, target PC
' names, a file path or command, and option flags. On load it merges two Shift-JIS history sources
' into LB_nom, and it reads PC names from a CSV in the folder returned by
' access_data.server_path_pa into LB_pan. Every option change goes through DoEvents_ex, which
' copies checkbox states into label texts and recomputes which controls are enabled or visible.
' Each Set button copies its input into a label only after its checks pass. B_ex_Click then
' validates those labels, appends the number to the history file and passes each label to
' ini_file.puti_ex. The flags dable_f, save_not and adm_f, and the shared counter max_kan, carry
' state between these handlers.
Imports System.IO
Imports System.Text

Public Class F_main
    ''' <summary>
    ''' Lines of the management-number history file, one per element. The array stays Nothing until
    ''' that file exists, and kanri_input detects that case because UBound throws on it.
    ''' </summary>
    Public kanri_no() As String
    ''' <summary>
    ''' First seven characters of each line of the rireki_ex file that is neither blank nor the
    ''' header, in file order. Skipped lines leave Nothing slots behind.
    ''' </summary>
    Public kanri_noex() As String
    ''' <summary>
    ''' kanri_noex with duplicates removed, sorted ordinally ignoring case. It always holds at least
    ''' one Nothing slot beyond the unique values.
    ''' </summary>
    Public kanri_noexm() As String
    ''' <summary>
    ''' Unique values of kanri_noex in first-seen order, as returned by array_uniqe.
    ''' </summary>
    Public kanri_l As New ArrayList
    ''' <summary>
    ''' Upper bound shared by kanri_input, ex_rireki_get and pason_get. Each of them resets it, so
    ''' it holds what the last one left: a line count minus one, or zero after pason_get.
    ''' </summary>
    Public max_kan As Integer
    ''' <summary>
    ''' Holds whatever the last kanri_Set call left. An empty TB_nom or a range error does not reset
    ''' it.
    ''' </summary>
    Public dable_f As Boolean
    ''' <summary>
    ''' First comma-separated field of each row of the selected PC CSV. It is sized one slot past
    ''' the row count, so its last slot stays Nothing.
    ''' </summary>
    Public paso_n() As String
    ''' <summary>
    ''' Unique PC names from paso_l, sorted ordinally ignoring case, that feed LB_pan.
    ''' </summary>
    Public paso_nm() As String
    ''' <summary>
    ''' paso_n with duplicates removed, in first-seen order.
    ''' </summary>
    Public paso_l As New ArrayList
    ''' <summary>
    ''' Folder returned by access_data.server_path_pa. The CSVs are read from it, L_pan_ini displays
    ''' it, and Button2 and B_ex_Click open it through the shell.
    ''' </summary>
    Public rireki_fp As String
    ''' <summary>
    ''' Copy of CB_syourai.Checked. When True, syourai_show hides CB_tim, CB_end, CB_one, CB_wai and
    ''' the controls tied to them.
    ''' </summary>
    Public syourai_f As Boolean
    Public kanrino_path As String = "C:\EXACT\Exact_ex_no.txt"
    Public rireki_ex As String = "C:\EXACT\Draritec_ex.ini"
    ''' <summary>
    ''' Set to True when a non-admin unchecks CB_syourai, and nothing here resets it. While it is
    ''' True and adm_f is False, B_ex_Click refuses to save and CB_syourai is forced back on.
    ''' </summary>
    Public save_not As Boolean

    ''' <summary>
    ''' The order matters. kanri_input fills LB_nom, DoEvents_ex sets enabling and the EXM/EXS
    ''' header, and pason_get then sets rireki_fp and loads LB_pan. Any error jumps to L0, and the
    ''' remaining startup steps are skipped without a message.
    ''' </summary>
    Private Sub F_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0

        access_data.access_data_write()
        Me.Text = "Exact External Ver. " & My.Application.Info.Version.ToString
        kanri_input()
        DoEvents_ex()
        pason_get()

        pb_green()
        Exit Sub
L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Rebuilds LB_nom from both histories: the text file goes into kanri_no, ex_rireki_get fills
    ''' kanri_noexm, and the two are merged, sorted and filtered for blanks. It runs at load, from
    ''' B_nom_r and after B_ex_Click appends a number, so kanri_no_chk checks against whatever was
    ''' last reloaded.
    ''' </summary>
    Sub kanri_input()
        Dim i As Integer
        Dim a As Integer

        ''管理no履歴ファイルがなかったら作成
        If File.Exists(kanrino_path) Then
        Else
            MsgBox("管理No.の履歴ファイルがありません。" & vbCrLf & kanrino_path & "を作成します。")
        End If

        ''管理no履歴を呼び込む---------------------------------------------------------
        If File.Exists(kanrino_path) Then
            Dim sr1 As New System.IO.StreamReader(kanrino_path, System.Text.Encoding.GetEncoding("shift_jis"))
            Dim line As String
            ' The file is read in two passes; the first only counts lines so the array can be
            ' sized. For example, three lines give max_kan 2 and kanri_no(0..2), and an empty file
            ' gives max_kan -1 and a zero-length array.
            max_kan = 0
            'すべての行を読み込む
            While sr1.Peek() > -1
                line = sr1.ReadLine()
                max_kan = max_kan + 1
            End While
            max_kan = max_kan - 1
            sr1.Close()
            Dim sr As New System.IO.StreamReader(kanrino_path, System.Text.Encoding.GetEncoding("shift_jis"))
            ReDim kanri_no(max_kan)
            a = 0
            'すべての行を読み込む
            While sr.Peek() > -1
                line = sr.ReadLine()
                kanri_no(a) = line
                a = a + 1
            End While
            sr.Close()
        End If
        ex_rireki_get()
        Dim k1 As Boolean = True
        Dim k2 As Boolean = True
        ' UBound throws when an array was never created because its source file was absent, and
        ' that source is then left out of the merge. An empty array returns -1 and is kept.
        Try
            i = UBound(kanri_no)
        Catch
            k1 = False
        End Try
        Try
            i = UBound(kanri_noexm)
        Catch
            k2 = False
        End Try
        Dim std As New ArrayList

        If k1 = True Then
            std.AddRange(kanri_no)
        End If
        If k2 = True Then
            std.AddRange(kanri_noexm)
        End If
        ' ArrayList.Sort uses the default comparer, so this merged list follows current-culture
        ' order, unlike the ordinal ignore-case sort applied to kanri_noexm.
        std.Sort()
        LB_nom.Items.Clear()
        a = 0
        For Each paso As Object In std
            ' Nothing entries, such as the spare slot of kanri_noexm, equal "" under VB string
            ' comparison, so they are skipped along with blank lines.
            If std.Item(a) = "" Then
            Else
                LB_nom.Items.Add(std.Item(a))
            End If
            a = a + 1
        Next
        ' Selecting the last item shows the highest number after the sort, which is the reference
        ' for choosing the next one.
        If LB_nom.Items.Count > 0 Then
            LB_nom.SetSelected(LB_nom.Items.Count - 1, True)
        End If
    End Sub

    ''' <summary>
    ''' Paints B_nom, B_tim_t, B_pan and B_pat yellow-green; any error while doing so is ignored.
    ''' </summary>
    Sub pb_green()
        On Error Resume Next


        'ＢＣＳ機能関連------------
        Me.B_nom.BackColor = Color.FromArgb(173, 255, 45)
        Me.B_tim_t.BackColor = Color.FromArgb(173, 255, 45)
        Me.B_pan.BackColor = Color.FromArgb(173, 255, 45)
        Me.B_pat.BackColor = Color.FromArgb(173, 255, 45)

    End Sub
    ''' <summary>
    ''' Prompts for a path, shows what dara_chk returns, then shows fol_fo and fol_fn as they stand
    ''' after that call.
    ''' </summary>
    Sub test()
        On Error Resume Next
        Dim bg_fp As String = InputBox("パスを入力して下さい。")
        Dim fol_fo, fol_fn As Boolean
        Dim dara_no As Integer

        MsgBox(dara_chk(bg_fp, dara_no, fol_fo, fol_fn))
        MsgBox("フォルダがあるか＝" & fol_fo)
        MsgBox("￥があるか＝" & fol_fn)
    End Sub
    Private Sub B_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        Close()
    End Sub

    ''' <summary>
    ''' Only forwards to kanri_Set. The RB_exm and RB_exs handlers call the same method so that
    ''' L_nom picks up a changed header.
    ''' </summary>
    Private Sub B_nom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_nom.Click
        On Error Resume Next
        Call kanri_Set()
    End Sub

    ''' <summary>
    ''' Turns TB_nom into a management number in L_nom. The text must parse as a number from 1000 to
    ''' 9999 and is prefixed with the header that DoEvents_ex1 put in L_nom_hed, so 1234 with RB_exm
    ''' checked becomes EXM1234. Every rejection clears L_nom, which makes ERR_CHK fail until a
    ''' valid number is set.
    ''' </summary>
    Sub kanri_Set()
        On Error GoTo L0
        Dim x As String
        Dim v As Double

        x = TB_nom.Text

        If x = "" Then
            L_nom.Text = ""
            Exit Sub
        End If
        If Double.TryParse(x, v) Then
            ' x is a String, and comparing it with 1000 converts it to a number, so "0999" is
            ' rejected here while "1000" passes.
            If x >= 1000 Then
                If x <= 9999 Then
                    x = L_nom_hed.Text & x
                    ' The candidate is checked against LB_nom, which holds both history files as
                    ' last loaded. A duplicate sets dable_f so that B_ex_Click does not append it
                    ' again, and clears L_nom so that it cannot be saved.
                    If kanri_no_chk(x) = True Then
                        dable_f = False
                        L_nom.Text = x
                    Else
                        dable_f = True
                        L_nom.Text = ""
                        MsgBox("既にこの管理No.は履歴に存在します。設定出来ません。")
                    End If
                Else
                    L_nom.Text = ""
                    MsgBox("9999　以下で入力して下さい。")
                End If
            Else
                L_nom.Text = ""
                MsgBox("1000 以上で入力して下さい。")
            End If
        Else
            L_nom.Text = ""
            MsgBox("数字を入力して下さい。")
        End If
        Exit Sub
L0:
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Single entry point for option changes. DoEvents_ex1 recomputes the label copies and
    ''' enabling, then syourai_show applies visibility and calls DoEvents_ex1 again when it shows
    ''' everything.
    ''' </summary>
    Sub DoEvents_ex()
        On Error GoTo L0
        Call DoEvents_ex1()
        Call syourai_show()
        Exit Sub
L0:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Copies each checkbox into its label as "True" or "False", the exact text B_ex_Click later
    ''' stores. It then applies enabling rules in blocks whose order matters, because later blocks
    ''' overwrite controls that earlier blocks set.
    ''' </summary>
    Sub DoEvents_ex1()
        On Error GoTo L0

        L_end.Text = CStr(CB_end.Checked)
        L_res.Text = CStr(CB_res.Checked)
        L_wai.Text = CStr(CB_wai.Checked)
        L_one.Text = CStr(CB_one.Checked)
        L_loc.Text = CStr(CB_loc.Checked)
        L_rem.Text = CStr(CB_rem.Checked)
        L_tim.Text = CStr(CB_tim.Checked)
        L_dos.Text = CStr(CB_dos.Checked)

        ' RB_man selects typed PC names over picking names from LB_pan.
        If RB_man.Checked Then
            LB_pan.Enabled = False
            TB_pan.Enabled = True
            B_pan.Enabled = True
        Else
            LB_pan.Enabled = True
            TB_pan.Enabled = False
            B_pan.Enabled = False
        End If

        ' Only pason_get sets rireki_fp, so this label shows the folder from its last run.
        L_pan_ini.Text = rireki_fp

        ' L_nom_hed supplies the prefix that kanri_Set puts in front of the four-digit number.
        If RB_exm.Checked Then
            L_nom_hed.Text = "EXM"
        Else
            L_nom_hed.Text = "EXS"
        End If
        L_pan_oth.Text = CStr(CB_pan_oth.Checked)
        L_pan_all.Text = CStr(CB_pan_all.Checked)

        ' This block runs after the RB_man block and sets LB_pan, TB_pan and B_pan again, so their
        ' Enabled state ends as set here.
        If CB_pan_all.Checked Then
            RB_mas.Enabled = False
            RB_sta.Enabled = False
            RB_man.Enabled = False
            LB_pan.Enabled = False
            LB_pan_s.Enabled = False
            B_pan_cl.Enabled = False

            TB_pan.Enabled = False
            B_pan.Enabled = False
            L_pan.Enabled = False
            CB_pan_oth.Enabled = False
        Else
            RB_mas.Enabled = True
            RB_sta.Enabled = True
            RB_man.Enabled = True
            LB_pan.Enabled = True
            LB_pan_s.Enabled = True
            B_pan_cl.Enabled = True

            TB_pan.Enabled = True
            B_pan.Enabled = True
            L_pan.Enabled = True
            CB_pan_oth.Enabled = True
        End If

        If CB_tim.Checked Then
            TB_tim_t.Enabled = True
            B_tim_t.Enabled = True
            L_tim_t.Enabled = True
        Else
            TB_tim_t.Enabled = False
            B_tim_t.Enabled = False
            L_tim_t.Enabled = False
        End If

        ' Checking CB_loc or CB_rem locks out the run options. When unlocked, CB_tim's own
        ' controls follow CB_tim.Checked.
        If CB_loc.Checked Or CB_rem.Checked Then
            CB_one.Enabled = False
            CB_tim.Enabled = False
            TB_tim_t.Enabled = False
            B_tim_t.Enabled = False
            CB_wai.Enabled = False
            CB_end.Enabled = False
            CB_res.Enabled = False
            L_one.Enabled = False
            L_tim.Enabled = False
            L_tim_t.Enabled = False
            L_wai.Enabled = False
            L_end.Enabled = False
            L_res.Enabled = False
            TB_pat.Enabled = False
            B_pat.Enabled = False
            Label7.Enabled = False
            L_pat.Enabled = False
            CB_dos.Enabled = False
            L_dos.Enabled = False
        Else
            CB_one.Enabled = True
            CB_tim.Enabled = True
            TB_tim_t.Enabled = CB_tim.Checked
            B_tim_t.Enabled = CB_tim.Checked
            CB_wai.Enabled = True
            CB_end.Enabled = True
            CB_res.Enabled = True
            L_one.Enabled = True
            L_tim.Enabled = True
            L_tim_t.Enabled = CB_tim.Checked
            L_wai.Enabled = True
            L_end.Enabled = True
            L_res.Enabled = True
            TB_pat.Enabled = True
            B_pat.Enabled = True
            Label7.Enabled = True
            L_pat.Enabled = True
            CB_dos.Enabled = True
            L_dos.Enabled = True
        End If

        ' When CB_res is unchecked, CB_one and TB_pat stay disabled while CB_loc or CB_rem is checked.
        If CB_res.Checked Then
            CB_one.Enabled = False
            L_one.Enabled = False
            CB_loc.Enabled = False
            L_loc.Enabled = False
            CB_rem.Enabled = False
            L_rem.Enabled = False
            TB_pat.Enabled = False
            B_pat.Enabled = False
            L_pat.Enabled = False
        Else
            CB_one.Enabled = Not (CB_loc.Checked Or CB_rem.Checked)
            L_one.Enabled = Not (CB_loc.Checked Or CB_rem.Checked)
            CB_loc.Enabled = True
            L_loc.Enabled = True
            CB_rem.Enabled = True
            L_rem.Enabled = True
            TB_pat.Enabled = Not (CB_loc.Checked Or CB_rem.Checked)
            B_pat.Enabled = Not (CB_loc.Checked Or CB_rem.Checked)
            L_pat.Enabled = Not (CB_loc.Checked Or CB_rem.Checked)
        End If

        ' The CB_dos block comes last and has the final say on CB_res, CB_loc and CB_rem. For
        ' example, with CB_loc checked and CB_dos clear, CB_res ends disabled while CB_loc and
        ' CB_rem end enabled.
        If CB_dos.Checked Then
            CB_res.Enabled = False
            CB_loc.Enabled = False
            CB_rem.Enabled = False
        Else
            CB_res.Enabled = Not (CB_loc.Checked Or CB_rem.Checked)
            CB_loc.Enabled = True
            CB_rem.Enabled = True
        End If

        Exit Sub
L0:
        On Error Resume Next

    End Sub


    Private Sub CB_one_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_one.CheckedChanged
        On Error Resume Next
        Call DoEvents_ex()

    End Sub

    ''' <summary>
    ''' CB_wai and CB_tim exclude each other. Clearing the other box raises its own handler when it
    ''' was checked, so DoEvents_ex runs once from there and once here.
    ''' </summary>
    Private Sub CB_wai_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_wai.CheckedChanged
        On Error GoTo L0

        If CB_wai.Checked Then
            CB_tim.Checked = False
        End If
        Call DoEvents_ex()
        Exit Sub
L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' CB_end and CB_res are kept mutually exclusive in the same way, with CB_res_CheckedChanged
    ''' below as the other half.
    ''' </summary>
    Private Sub CB_end_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_end.CheckedChanged
        On Error GoTo L0

        If CB_end.Checked Then
            CB_res.Checked = False
        End If
        Call DoEvents_ex()
        Exit Sub
L0:
        On Error Resume Next

    End Sub

    Private Sub CB_res_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_res.CheckedChanged
        On Error GoTo L0

        If CB_res.Checked Then
            CB_end.Checked = False
        End If
        Call DoEvents_ex()
        Exit Sub
L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Saves only after the save_not gate and ERR_CHK pass. The ini keys receive the label texts
    ''' set by DoEvents_ex1 and the Set buttons, not the text boxes, so a TB_pat edited without
    ''' pressing B_pat saves the old L_pat.
    ''' </summary>
    Private Sub B_ex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ex.Click
        On Error GoTo L0
        Dim x As String

        If save_not And adm_f = False Then
            MsgBox("保存できません。")
            Exit Sub
        End If

        If ERR_CHK() = False Then Exit Sub
        ' When dable_f is True, kanri_Set found the number in LB_nom, so the history is left
        ' unchanged. Otherwise the number is appended and LB_nom is reloaded to include it.
        If dable_f = False Then
            kanri_out()
            kanri_input()
        End If
        ' set_name receives the number only after the history write.
        set_name = L_nom.Text

        ini_file.puti_ex("pan_oth", L_pan_oth.Text)
        ini_file.puti_ex("pan_all", L_pan_all.Text)
        ini_file.puti_ex("pan", L_pan.Text)
        ini_file.puti_ex("pat", L_pat.Text)
        ini_file.puti_ex("one", L_one.Text)
        ini_file.puti_ex("wai", L_wai.Text)
        ini_file.puti_ex("end", L_end.Text)
        ini_file.puti_ex("res", L_res.Text)
        ini_file.puti_ex("loc", L_loc.Text)
        ini_file.puti_ex("rem", L_rem.Text)
        ini_file.puti_ex("tim", L_tim.Text)
        ini_file.puti_ex("tim_t", L_tim_t.Text)
        ini_file.puti_ex("dos", L_dos.Text)

        x = "Exact_ex.txt ファイルをデスクトップに作成しました。" & vbCrLf & vbCrLf & "★作成したファイルを、" & rireki_fp & "に移動すると、すぐにクライアントのExact Menuから実行されます。★" & vbCrLf & vbCrLf & "実行されるタイミングは、現状10sec以内です。（予告なく仕様変更する場合があります。）" & vbCrLf & vbCrLf & "実行履歴は、ヘルプに記載してあるので、参照下さい。"
        MsgBox(x)
        ' vbDefaultButton2 makes Cancel the default, so pressing Enter skips opening the folder.
        If MsgBox("実行フォルダをエクスプローラーで開きますか？", vbOKCancel Or vbQuestion Or vbDefaultButton2, "確認") = vbCancel Then
            Exit Sub
        End If
        Process.Start(rireki_fp)

        Exit Sub
L0:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Checks all three rules without stopping at the first failure, showing one message per
    ''' failure and returning False if any fails. L_nom must be set. L_pan must be set unless
    ''' CB_pan_all is checked. L_pat must be set unless CB_end, CB_res, CB_loc or CB_rem is checked.
    ''' </summary>
    Function ERR_CHK()
        On Error GoTo L0
        ERR_CHK = True

        If L_nom.Text = "" Then
            ERR_CHK = False
            MsgBox("管理No.を入力して下さい。")
        End If

        If L_pan.Text = "" Then
            If CB_pan_all.Checked = False Then
                ERR_CHK = False
                MsgBox("実行するパソコン名を指定するか、全てのパソコンにチェックを入れて下さい。")
            End If
        End If

        If L_pat.Text = "" Then
            If CB_end.Checked = False And CB_res.Checked = False And CB_loc.Checked = False And CB_rem.Checked = False Then
                ERR_CHK = False
                MsgBox("実行するファイルのパスを入力するか、動作指定の⑪～⑭のいずれかを指定して下さい。")
            End If
        End If

        Exit Function
L0:
        On Error Resume Next

        Exit Function
    End Function

    ''' <summary>
    ''' Appends L_nom as one Shift-JIS line, and the append-mode StreamWriter creates the file if it
    ''' is absent. An empty L_nom writes nothing.
    ''' </summary>
    Sub kanri_out()
        On Error GoTo L0
        Dim sw As StreamWriter

        If L_nom.Text = "" Then Exit Sub

        sw = New StreamWriter(kanrino_path, True, System.Text.Encoding.GetEncoding("shift_jis"))

        sw.WriteLine(L_nom.Text)

        sw.Close()
        Exit Sub
L0:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Recreates the history file with kanri_no(0) through kanri_no(max_kan). max_kan must
    ''' therefore equal kanri_no's upper bound when this runs, since any reader that resets max_kan
    ''' changes how many lines are written.
    ''' </summary>
    Sub kanri_out_re()
        On Error GoTo L0
        Dim sw As StreamWriter
        Dim i As Integer

        '現状のファイルを削除する
        If File.Exists(kanrino_path) Then
            File.Delete(kanrino_path)
        End If
        ''削除したファイルを再作成し、データを書き込む
        sw = New StreamWriter(kanrino_path, True, System.Text.Encoding.GetEncoding("shift_jis"))

        For i = 0 To max_kan
            sw.WriteLine(kanri_no(i))
        Next
        sw.Close()
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Returns False on the first LB_nom item equal to kanri_t. When no item matches, the result
    ''' stays True.
    ''' </summary>
    Function kanri_no_chk(ByVal kanri_t As String)
        On Error GoTo L0
        Dim x As String
        Dim i As Integer

        x = TB_nom.Text
        kanri_no_chk = True
        For i = 0 To LB_nom.Items.Count
            If LB_nom.Items.Item(i) = kanri_t Then
                kanri_no_chk = False
                Exit Function
            End If
        Next
        Exit Function
L0:
        On Error Resume Next

        Exit Function
    End Function

    ''' <summary>
    ''' Opens the history file with the program the shell associates with it. Edits show in LB_nom
    ''' only after B_nom_r reloads it.
    ''' </summary>
    Private Sub B_nom_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_nom_e.Click
        On Error Resume Next

        MsgBox("C:\EXACT\Exact_ex_no.txtのファイルを編集します。管理No.を追加して使用出来なくする事が可能です。")
        Process.Start(kanrino_path)
    End Sub

    Private Sub B_nom_r_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_nom_r.Click
        On Error Resume Next
        Call kanri_input()

    End Sub

    Private Sub B_nom_h_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_nom_h.Click
        On Error Resume Next

        MsgBox("管理No.は、ワンショット処理に利用します。" & vbCrLf & vbCrLf & "ユーザーに一度しか実行させない場合に、" & vbCrLf & vbCrLf & "この管理No.でプログラムが認識します。" & vbCrLf & vbCrLf & "管理No.の発行履歴です。C:\EXACT\Draritec_ex.iniと。C:\EXACT\Exact_ex_no.txtの内容から発行済み履歴として判断しています。次の管理No.決定の参考にします。")
    End Sub

    ''' <summary>
    ''' Loads PC names for LB_pan from the first column of a CSV in rireki_fp, choosing the file by
    ''' RB_mas or RB_sta; in manual mode both lists are cleared instead. Switching between the two
    ''' file sources keeps LB_pan_s, so picks made from the other file stay selected.
    ''' </summary>
    Sub pason_get()
        On Error GoTo L0

        rireki_fp = CStr(access_data.server_path_pa())
        Dim fp_mas As String
        If RB_mas.Checked Then
            fp_mas = "Draritec.csv"
        ElseIf RB_sta.Checked Then
            fp_mas = "Exact_st.csv"
        Else
            Me.LB_pan.Items.Clear()
            Me.LB_pan_s.Items.Clear()
            Exit Sub
        End If

        Dim w_rnum As Integer
        ' GetFileRow counts the rows so paso_n can be sized. ReDim with that count adds one extra
        ' last slot, which stays Nothing.
        w_rnum = GetFileRow(rireki_fp & "\" & fp_mas)
        Dim paso() As String
        ReDim paso_n(w_rnum)
        Dim a, b As Integer
        Dim sr As New System.IO.StreamReader(rireki_fp & "\" & fp_mas, System.Text.Encoding.GetEncoding("shift_jis"))
        Dim line As String

        max_kan = 0
        'すべての行を読み込む
        While sr.Peek() > -1
            line = sr.ReadLine()
            ' Only field 0 is kept. For example, rows PC01,a / PC02,b / PC01,c give PC01, PC02,
            ' PC01 and a trailing Nothing.
            paso = line.Split(","c)
            paso_n(a) = paso(0)
            a = a + 1
        End While
        sr.Close()

        ' Continuing that example, deduplication leaves PC01, PC02 and one Nothing. b counts 3 and
        ' drops to 2, sizing paso_nm to exactly three slots.
        paso_l = array_uniqe(paso_n)
        For Each k As Object In paso_l
            b = b + 1
        Next
        b = b - 1

        ReDim paso_nm(b)
        a = 0


        For Each k As Object In paso_l
            paso_nm(a) = CStr(paso_l(a))
            a = a + 1
        Next
        ' The ordinal ignore-case sort puts Nothing first, and the blank test below keeps it out
        ' of LB_pan.
        System.Array.Sort(paso_nm, StringComparer.OrdinalIgnoreCase)

        Me.LB_pan.Items.Clear()
        For Each tkm As Object In paso_nm
            If tkm = "" Then
            Else
                Me.LB_pan.Items.Add(tkm)
            End If
        Next

        Exit Sub
L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Returns a new ArrayList holding the first occurrence of each value, in original order.
    ''' Contains uses Equals, so values differing only in case are both kept, and Nothing is kept
    ''' once.
    ''' </summary>
    Function array_uniqe(ByVal List)
        On Error GoTo L0
        Dim NewList As New ArrayList
        Dim Obj As String
        For Each Obj In List
            If NewList.Contains(Obj) = False Then NewList.Add(Obj)
        Next
        array_uniqe = NewList

        Exit Function
L0:
        On Error Resume Next

        Exit Function
    End Function
    ''' <summary>
    ''' Counts lines by reading to the end. A last line without a newline is counted, and an empty
    ''' file gives zero.
    ''' </summary>
    Public Function GetFileRow(ByVal strPath As String) As Long
        On Error GoTo L0

        'ファイルの行数を返す
        Dim lngLnum As Long = 0
        Using sr As New IO.StreamReader(strPath)
            Do While sr.Peek() >= 0
                sr.ReadLine()
                lngLnum += 1
            Loop
        End Using
        Return lngLnum

        Exit Function
L0:
        On Error Resume Next

        Exit Function
    End Function
    ''' <summary>
    ''' Returns the index of the first item equal to str, or -1. LB_pan_SelectedIndexChanged uses it
    ''' to avoid adding the same PC twice.
    ''' </summary>
    Public Function SearchItem(ByRef objList As ListBox, ByVal str As String) As Integer
        On Error GoTo L0

        '指定された文字列と同じ内容のアイテムを検索し、見つかった時、インデックスを返す
        '見つからなかった場合、-1を返す
        If objList.Items.Contains(str) Then
            Return objList.Items.IndexOf(str)
        End If
        Return -1

        Exit Function
L0:
        On Error Resume Next

        Exit Function
    End Function

    ''' <summary>
    ''' A radio switch raises CheckedChanged on both the old and the new button, so pason_get and
    ''' DoEvents_ex run twice per switch; the second run sees the final state.
    ''' </summary>
    Private Sub RB_mas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_mas.CheckedChanged
        On Error Resume Next
        pason_get()
        Call DoEvents_ex()

    End Sub

    Private Sub RB_sta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_sta.CheckedChanged
        On Error Resume Next
        pason_get()
        Call DoEvents_ex()

    End Sub

    Private Sub RB_man_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_man.CheckedChanged
        On Error Resume Next
        pason_get()

        Call DoEvents_ex()

    End Sub

    ''' <summary>
    ''' In list mode, joins the LB_pan_s items into L_pan with commas, so PC01 and PC02 give
    ''' "PC01,PC02". In manual mode, copies TB_pan unchanged. L_pan keeps its old value when the
    ''' needed input is empty.
    ''' </summary>
    Private Sub B_pan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_pan.Click
        On Error GoTo L0

        Dim i As Integer

        If RB_man.Checked = False Then
            If LB_pan_s.Items.Count <> 0 Then
                Dim pan_n As String
                pan_n = CStr(LB_pan_s.Items.Item(0))
                For i = 1 To LB_pan_s.Items.Count - 1
                    pan_n = pan_n & "," & LB_pan_s.Items.Item(i)
                Next
                L_pan.Text = pan_n
            Else
                MsgBox("パソコンを選択して下さい。")
            End If
            Exit Sub
        End If
        If TB_pan.Text = "" Then
            MsgBox("パソコン名を入力して下さい。")
        Else
            L_pan.Text = TB_pan.Text
        End If

        Exit Sub
L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Requires TB_pat and shows the format hint. Unless CB_dos is checked, it offers a File.Exists
    ''' check whose result is only reported, and L_pat is set either way.
    ''' </summary>
    Private Sub B_pat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_pat.Click
        On Error GoTo L0

        If TB_pat.Text = "" Then
            MsgBox("実行ファイルのパス、またはdosコマンドを入力して下さい。")
            Exit Sub
        End If

        MsgBox("\\pc100\tmp\test.bat 等の様に実行するファイルのパス" & vbCrLf & vbCrLf & "または、dosコマンド　copy \\pc999\exact\test.dat c:\tmp の様に指定します。")

        If CB_dos.Checked = False Then
            If MsgBox("入力されたパスにファイルが存在するかをチェックしますか？", vbOKCancel Or vbQuestion Or vbDefaultButton2, "確認") <> vbCancel Then
                If File.Exists(TB_pat.Text) Then
                    MsgBox("ファイルは存在します。")
                Else
                    MsgBox("ファイルは存在しません。")
                End If
            End If
        End If

        L_pat.Text = TB_pat.Text

        Exit Sub
L0:
        On Error Resume Next

    End Sub


    ''' <summary>
    ''' Changing the header re-runs kanri_Set, so L_nom gets the new prefix or is cleared when that
    ''' number is already in the history.
    ''' </summary>
    Private Sub RB_exm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_exm.CheckedChanged
        On Error Resume Next
        Call DoEvents_ex()
        kanri_Set()
    End Sub

    Private Sub RB_exs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_exs.CheckedChanged
        On Error Resume Next
        Call DoEvents_ex()
        kanri_Set()
    End Sub

    ''' <summary>
    ''' CB_pan_oth and CB_pan_all exclude each other, as do CB_loc and CB_rem below.
    ''' </summary>
    Private Sub CB_pan_oth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_pan_oth.CheckedChanged
        On Error GoTo L0

        If CB_pan_oth.Checked Then
            CB_pan_all.Checked = False
        End If
        Call DoEvents_ex()

        Exit Sub
L0:
        On Error Resume Next

    End Sub

    Private Sub CB_pan_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_pan_all.CheckedChanged
        On Error GoTo L0

        If CB_pan_all.Checked Then
            CB_pan_oth.Checked = False
        End If
        Call DoEvents_ex()

        Exit Sub
L0:
        On Error Resume Next

    End Sub

    Private Sub CB_loc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_loc.CheckedChanged
        On Error GoTo L0

        If CB_loc.Checked Then
            CB_rem.Checked = False
        End If
        Call DoEvents_ex()

        Exit Sub
L0:
        On Error Resume Next

    End Sub

    Private Sub CB_rem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_rem.CheckedChanged
        On Error GoTo L0

        If CB_rem.Checked Then
            CB_loc.Checked = False
        End If
        Call DoEvents_ex()

        Exit Sub
L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Clicking a name in LB_pan copies it into LB_pan_s once; B_pan later joins LB_pan_s into
    ''' L_pan.
    ''' </summary>
    Private Sub LB_pan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB_pan.SelectedIndexChanged
        On Error GoTo L0

        If SearchItem(LB_pan_s, LB_pan.Text) = -1 Then
            Me.LB_pan_s.Items.Add(LB_pan.Text)
            Call DoEvents_ex()
        End If


        Exit Sub
L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Clicking an entry in LB_pan_s removes it, so that list doubles as the way to deselect.
    ''' </summary>
    Private Sub LB_pan_s_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB_pan_s.SelectedIndexChanged
        On Error Resume Next

        Me.LB_pan_s.Items.Remove(LB_pan_s.Text)

    End Sub

    Private Sub B_pan_cl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_pan_cl.Click
        On Error Resume Next

        Me.LB_pan_s.Items.Clear()

    End Sub

    ''' <summary>
    ''' Copies TB_tim_t into L_tim_t after checks. An entry that fails the numeric test clears both
    ''' TB_tim_t and L_tim_t.
    ''' </summary>
    Private Sub B_tim_t_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_tim_t.Click
        On Error GoTo L0
        Dim i As Integer
        If TB_tim_t.Text = "" Then
            MsgBox("時間を設定して下さい。")
            Exit Sub
        End If

        If Char.IsNumber(TB_tim_t.Text) Then
        Else
            TB_tim_t.Text = ""
            L_tim_t.Text = ""
            Exit Sub
        End If

        ' Values of 20000 and above need confirmation, and the prompt shows i / 1000, which is 20.
        ' For example, "25000" asks first, while "15000" goes straight to L_tim_t.
        i = 20000
        If TB_tim_t.Text >= i Then
            If MsgBox("待ち時間が" & CStr(i / 1000) & "秒以上になりますが、よろしいですか？", vbOKCancel Or vbQuestion Or vbDefaultButton2, "確認") = vbCancel Then
                Exit Sub
            End If

        End If
        L_tim_t.Text = TB_tim_t.Text

        Exit Sub
L0:
        On Error Resume Next

    End Sub

    Private Sub CB_tim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_tim.CheckedChanged
        On Error GoTo L0

        If CB_tim.Checked Then
            CB_wai.Checked = False
        End If
        Call DoEvents_ex()

        Exit Sub
L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' When a non-admin unchecks the box, a message appears, save_not is set to True, and
    ''' CB_syourai is set back to checked. That re-enters this handler and hides the controls again,
    ''' and from then on saving stays blocked until adm_f is True.
    ''' </summary>
    Private Sub CB_syourai_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_syourai.CheckedChanged
        On Error GoTo L0

        syourai_f = CB_syourai.Checked
        Call syourai_show()
        If CB_syourai.Checked = False And adm_f = False Then
            MsgBox("未開発機能表示時は、データは保存出来ません。")
            save_not = True
        End If

        If save_not = True And adm_f = False Then
            CB_syourai.Checked = True
        End If

        Exit Sub
L0:
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' When syourai_f is False, every listed control is made visible and DoEvents_ex1 reapplies
    ''' enabling. When it is True only a subset is hidden, so controls missing from the second list
    ''' keep their current visibility.
    ''' </summary>
    Sub syourai_show()
        On Error GoTo L0
        ''''''''''''''''''''未開発機能関連
        If syourai_f = False Then
            Me.B_nom.Visible = True
            Me.B_nom_e.Visible = True
            Me.B_nom_h.Visible = True
            Me.B_nom_r.Visible = True
            Me.B_pan.Visible = True
            Me.B_pan_cl.Visible = True
            Me.B_pat.Visible = True
            Me.B_tim_t.Visible = True
            Me.CB_end.Visible = True
            Me.CB_loc.Visible = True
            Me.CB_one.Visible = True
            Me.CB_pan_all.Visible = True
            Me.CB_pan_oth.Visible = True
            Me.CB_rem.Visible = True
            Me.CB_res.Visible = True
            Me.CB_tim.Visible = True
            Me.CB_wai.Visible = True
            Me.L_end.Visible = True
            Me.L_loc.Visible = True
            Me.L_nom.Visible = True
            Me.L_nom_hed.Visible = True
            Me.L_one.Visible = True
            Me.L_pan.Visible = True
            Me.L_pan_all.Visible = True
            Me.L_pan_ini.Visible = True
            Me.L_pan_oth.Visible = True
            Me.L_pat.Visible = True
            Me.L_rem.Visible = True
            Me.L_res.Visible = True
            Me.L_tim.Visible = True
            Me.L_tim_t.Visible = True
            Me.L_wai.Visible = True
            Me.Label1.Visible = True
            Me.Label10.Visible = True
            Me.Label11.Visible = True
            Me.Label12.Visible = True
            Me.Label13.Visible = True
            Me.Label14.Visible = True
            Me.Label15.Visible = True
            Me.Label16.Visible = True
            Me.Label17.Visible = True
            Me.Label2.Visible = True
            Me.Label3.Visible = True
            Me.Label4.Visible = True
            Me.Label5.Visible = True
            Me.Label6.Visible = True
            Me.Label7.Visible = True
            Me.Label8.Visible = True
            Me.Label9.Visible = True
            Me.LB_nom.Visible = True
            Me.LB_pan.Visible = True
            Me.LB_pan_s.Visible = True
            Me.RB_exm.Visible = True
            Me.RB_exs.Visible = True
            Me.RB_man.Visible = True
            Me.RB_man.Visible = True
            Me.RB_mas.Visible = True
            Me.RB_sta.Visible = True
            Me.TB_nom.Visible = True
            Me.TB_pan.Visible = True
            Me.TB_pat.Visible = True
            Me.TB_tim_t.Visible = True
            Me.CB_dos.Visible = True
            Me.L_dos.Visible = True
            Call DoEvents_ex1()
        Else
            Me.B_pan_cl.Visible = False
            Me.B_tim_t.Visible = False
            Me.CB_end.Visible = False
            Me.CB_one.Visible = False
            Me.CB_tim.Visible = False
            Me.CB_wai.Visible = False
            Me.L_end.Visible = False
            Me.L_one.Visible = False
            Me.L_tim.Visible = False
            Me.L_tim_t.Visible = False
            Me.L_wai.Visible = False
            Me.Label10.Visible = False
            Me.Label11.Visible = False
            Me.Label15.Visible = False
            Me.Label16.Visible = False
            Me.Label17.Visible = False
            Me.Label8.Visible = False
            Me.RB_exs.Visible = False
            Me.TB_tim_t.Visible = False
        End If
        Exit Sub
L0:
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Shows F_help without blocking this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        F_help.Show()
    End Sub

    ''' <summary>
    ''' Prompts for a name, and a match with the fixed string sets adm_f. That lifts the save_not
    ''' gate in B_ex_Click and in the CB_syourai handler.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        On Error GoTo L0
        Dim strName As String
        strName = InputBox("名前を入力してください")

        If strName = "ADMIN_CODE" Then
            adm_f = True
        End If
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    Private Sub CB_dos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_dos.CheckedChanged
        On Error Resume Next
        Call DoEvents_ex()

    End Sub
    ''' <summary>
    ''' Collects issued numbers from the rireki_ex file. After counting lines to size kanri_noex, it
    ''' takes the first seven characters of every line other than blanks and "[Main]", deduplicates
    ''' them into kanri_l, and sorts them into kanri_noexm. If the file is absent it returns at
    ''' once, and kanri_noexm keeps its previous contents.
    ''' </summary>
    Sub ex_rireki_get()
        Dim k1 As Integer

        On Error GoTo L0
        If File.Exists(rireki_ex) Then
        Else
            Exit Sub
        End If
        Dim k As Integer
        Dim sr1 As New System.IO.StreamReader(rireki_ex, System.Text.Encoding.GetEncoding("shift_jis"))
        Dim line As String
        ' max_kan becomes this file's line count minus one, replacing the value kanri_input set
        ' just before.
        max_kan = 0

        'すべての行を読み込む
        While sr1.Peek() > -1
            line = sr1.ReadLine()
            max_kan = max_kan + 1
        End While
        max_kan = max_kan - 1
        sr1.Close()
        Dim sr As New System.IO.StreamReader(rireki_ex, System.Text.Encoding.GetEncoding("shift_jis"))
        sr.Close()
        ReDim kanri_noex(max_kan)
        k = 0
        Dim objSr As New StreamReader(rireki_ex, Encoding.Default)
        Dim strData As String = String.Empty
        k = 0
        Dim rireki_line As String
        While objSr.Peek() >= 0
            rireki_line = objSr.ReadLine()
            If rireki_line = "" Or rireki_line = "[Main]" Then
            Else
                ' Seven characters match the prefix plus four digits that kanri_Set builds, so a
                ' line starting EXM1234 gives EXM1234. Lines shorter than seven characters are
                ' taken whole.
                kanri_noex(k) = Strings.Left(rireki_line, 7)
                k = k + 1
            End If

        End While
        objSr.Close()

        kanri_l = array_uniqe(kanri_noex)
        For Each kan As Object In kanri_l
            k1 = k1 + 1
        Next

        ' ReDim kanri_noexm(k1) gives k1 + 1 slots for k1 values, so one slot stays Nothing and
        ' kanri_input's blank filter drops it. For example, [Main], EXM1001=…, EXM1002=… give
        ' kanri_noex EXM1001, EXM1002 and Nothing, three unique values, and four slots in
        ' kanri_noexm.
        ReDim kanri_noexm(k1)
        k = 0
        For Each kan As Object In kanri_l
            If k = k1 Then Exit For
            kanri_noexm(k) = CStr(kan)
            k = k + 1
        Next
        Array.Sort(kanri_noexm, StringComparer.OrdinalIgnoreCase)

        Exit Sub
L0:
        On Error Resume Next

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MsgBox("自分のパソコンのC:\EXACT\server_pa.iniの内容で示すフォルダ仲のDraritec.csv Exact_st.dsvを対象にします。")

    End Sub

    ''' <summary>
    ''' Opens the rireki_fp folder through the shell, the same target B_ex_Click offers after
    ''' saving.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next

        Process.Start(rireki_fp)
    End Sub

End Class
