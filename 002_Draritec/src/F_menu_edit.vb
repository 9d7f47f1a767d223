''' <summary>
''' メニュー個別表示(編集): edits row dg_rown of F_DataGrid1.DataGridView1 (columns 1-13, the CSV
''' fields 0-12) with checks and a test run. OK writes back into the grid row only; the user saves
''' in F_DataGrid1. Columns 3 and 6 (Reserved) are kept as they are.
''' </summary>
Public Class F_menu_edit
    ''' <summary>
    ''' Row index copied from dg_rown when the form loads. g_val reads this row and B_ok writes to
    ''' it, so the target row stays fixed for this window even if dg_rown changes later.
    ''' </summary>
    Dim e_row As Integer ' 編集中の行

    Private Sub F_menu_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Me.TopMost = True
        ' dg_cl False means no grid row was clicked. The form shows a notice and closes before it
        ' reads any cell.
        If dg_cl = False Then
            Emsg_t = "メニュー全体表示で、編集する項目の行をクリックして下さい。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()
            Me.Close()
            Exit Sub
        End If
        e_row = dg_rown
        L_no.Text = g_val(0)
        TB1_koumoku.Text = g_val(1)
        TB2_memo.Text = g_val(2)
        TB4_lepath.Text = g_val(4)
        TB5_erm.Text = g_val(5)
        ' Only the exact text "1" checks the box; an empty or any other value leaves it unchecked,
        ' and e_val writes back "1" or "".
        CB7_vupm.Checked = (g_val(7) = "1")
        TB8_spath.Text = g_val(8)
        TB9_lpath.Text = g_val(9)
        TB10_efile.Text = g_val(10)
        TB11_cp1.Text = g_val(11)
        TB12_cp2.Text = g_val(12)
        TB13_cp3.Text = g_val(13)
        Exit Sub
L0:
        ' Any failure while filling the boxes closes the form, for example a cell whose Value is
        ' Nothing, because ToString throws in g_val.
        On Error Resume Next
        Me.Close()
    End Sub

    Function g_val(ByVal i As Integer) As String
        Return F_DataGrid1.DataGridView1.Item(i, e_row).Value.ToString
    End Function

    ''' <summary>
    ''' The value of grid column i as edited here; the Reserved columns keep the grid's value.
    ''' </summary>
    Function e_val(ByVal i As Integer) As String
        Select Case i
            Case 1 : Return TB1_koumoku.Text
            Case 2 : Return TB2_memo.Text
            Case 4 : Return TB4_lepath.Text
            Case 5 : Return TB5_erm.Text
            Case 7 : Return IIf(CB7_vupm.Checked, "1", "")
            Case 8 : Return TB8_spath.Text
            Case 9 : Return TB9_lpath.Text
            Case 10 : Return TB10_efile.Text
            Case 11 : Return TB11_cp1.Text
            Case 12 : Return TB12_cp2.Text
            Case 13 : Return TB13_cp3.Text
            ' Columns 0, 3 and 6 land here. B_test and B_ok ask only for 1 to 13, so 3 and 6 pass
            ' through from the grid unchanged.
            Case Else : Return g_val(i)
        End Select
    End Function

    ''' <summary>
    ''' Sets the L*_f results, the m*_f flags (which fields this link needs checked) and ok_ok, and
    ''' colours each checked box green or pink. Fields 8-13 are only used by a 'p' link (para_EXE).
    ''' </summary>
    Public Sub menu_chk()
        On Error Resume Next
        Dim lp As String = TB4_lepath.Text
        ' The trailing backslash joins the file names of fields 10-13 under the server folder:
        ' "\\srv\soft" and "tool.exe" give "\\srv\soft\tool.exe".
        Dim sp As String = TB8_spath.Text & "\"
        m1_f = True
        m4_f = True
        ' "p" in any letter case makes fields 8-10 required, and fields 11-13 are required only
        ' when they are filled in.
        L4_p_f = (lp.ToLower = "p")
        m8_f = L4_p_f
        m9_f = L4_p_f
        m10_f = L4_p_f
        m11_f = L4_p_f And TB11_cp1.Text <> ""
        m12_f = L4_p_f And TB12_cp2.Text <> ""
        m13_f = L4_p_f And TB13_cp3.Text <> ""

        L1_Nam_f = (TB1_koumoku.Text <> "")
        L4_url_f = (Microsoft.VisualBasic.Left(lp, 4).ToLower = "http")
        ' As in link_exe: a last part with a dot names a file, without one a folder.
        L4_dfil_f = InStr(Mid(lp, InStrRev(lp, "\") + 1), ".") > 0
        L4_fil_f = L4_dfil_f And System.IO.File.Exists(lp)
        L4_fol_f = Not L4_dfil_f And System.IO.Directory.Exists(lp)
        L8_fok_f = System.IO.Directory.Exists(TB8_spath.Text)
        L9_fol_f = System.IO.Directory.Exists(TB9_lpath.Text)
        L10_fil_f = System.IO.File.Exists(sp & TB10_efile.Text)
        L11_fol_f = (TB11_cp1.Text.ToLower = "folder")
        L11_fil_f = System.IO.File.Exists(sp & TB11_cp1.Text)
        L12_fil_f = System.IO.File.Exists(sp & TB12_cp2.Text)
        L13_fil_f = System.IO.File.Exists(sp & TB13_cp3.Text)

        ' Only chk_put can clear ok_ok, so one pink box fails the whole check.
        ok_ok = True
        chk_put(TB1_koumoku, m1_f, L1_Nam_f)
        ' The link passes if it is an existing file or folder of the kind its dot implies, any
        ' text starting with http, or "p"; a missing "c:\data\b.xls" turns pink.
        chk_put(TB4_lepath, m4_f, L4_fil_f Or L4_fol_f Or L4_url_f Or L4_p_f)
        chk_put(TB8_spath, m8_f, L8_fok_f)
        chk_put(TB9_lpath, m9_f, L9_fol_f)
        chk_put(TB10_efile, m10_f, L10_fil_f)
        chk_put(TB11_cp1, m11_f, L11_fil_f Or L11_fol_f)
        chk_put(TB12_cp2, m12_f, L12_fil_f)
        chk_put(TB13_cp3, m13_f, L13_fil_f)
    End Sub

    Sub chk_put(ByVal tb As TextBox, ByVal m_f As Boolean, ByVal l_f As Boolean)
        ' Fields that are not required go back to the window colour, which also clears the colour
        ' left by an earlier check.
        If m_f = False Then
            tb.BackColor = SystemColors.Window
        ElseIf l_f Then
            tb.BackColor = Color.FromArgb(173, 255, 45)
        Else
            tb.BackColor = Color.DeepPink
            ok_ok = False
        End If
    End Sub

    Private Sub B_chk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_chk.Click
        On Error Resume Next
        menu_chk()
        If ok_ok Then
            Emsg_t = "チェックOKです。"
        Else
            Emsg_t = "チェックNGです。赤色の項目を確認して下さい。"
        End If
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
    End Sub

    Private Sub B_test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_test.Click
        On Error Resume Next
        Dim i As Integer
        For i = 1 To 13
            ' Grid column i becomes field i-1 of slot (0,0). No check runs first, and the grid is
            ' left untouched.
            koumokut_d(0, 0, i - 1) = e_val(i)
        Next
        link_exe(0, 0, 0)
    End Sub

    Private Sub B_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ok.Click
        On Error GoTo L0
        Dim i As Integer
        ' OK runs the check again itself, so old colours do not count; on NG nothing is written.
        menu_chk()
        If ok_ok = False Then
            Emsg_t = "チェックNGです。赤色の項目を確認して下さい。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()
            Exit Sub
        End If
        For i = 1 To 13
            F_DataGrid1.DataGridView1.Item(i, e_row).Value = e_val(i)
        Next
        Emsg_t = "一覧表に反映しました。メニュー全体表示の【保存】で保存して下さい。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
        Me.Close()
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    Private Sub B_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_help.Click
        On Error Resume Next
        F_standard_help.Show()
    End Sub

    Private Sub B_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        Me.Close()
    End Sub

    Private Sub B_close_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles B_close.MouseMove
        On Error Resume Next
        ' With emenucl_f set, hovering over Close acts like a click.
        If emenucl_f Then Me.Close()
    End Sub
End Class
