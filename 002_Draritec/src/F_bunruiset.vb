''' <summary>
''' Lets the user rename the ten category labels of either the main or the flexible menu.
''' m_menuselect picks which one, and it also picks column 0 or 1 of the shared table. ini_ex copies
''' arrCsvData_b into bunrui_d_tmp, and lb_add lists that copy. Selecting a row loads its label into
''' TB_sel, and B_set writes the text back and relists. Nothing reaches disk until B_save writes the
''' copy through dgone_Ffout and reloads the data. B_ini can back up the file and then regenerate
''' it.
''' </summary>
Public Class F_bunruiset

    Private Sub F_bunruiset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors during loading are ignored so the form still opens.
        On Error Resume Next

        Me.TopMost = True
        Me.ShowInTaskbar = False
        ini_ex()
    End Sub

    Public Sub ini_ex()
        On Error GoTo L0
        ReDim bunrui_d_tmp(1, 9)
        ' The clone replaces the array just dimensioned, so edits change only this copy until
        ' saved, and closing without saving discards them.
        bunrui_d_tmp = CType(arrCsvData_b.Clone, String(,))

        lb_add()
        ' The path label shows the local folder or the server folder depending on local_mode, with
        ' the file name chosen by menu kind.
        If local_mode = True Then
            If m_menuselect = True Then
                L_menu_sel.Text = "Main Menu"
                L_path.Text = sys_path_sel & "\" & "bunrui.csv"
            Else
                L_menu_sel.Text = "Flexible Menu"
                L_path.Text = sys_path_sel & "\" & "Fbunrui.csv"
            End If
        Else
            If m_menuselect = True Then
                L_menu_sel.Text = "Main Menu"
                L_path.Text = server_p & "\" & "bunrui.csv"
            Else
                L_menu_sel.Text = "Flexible Menu"
                L_path.Text = server_p & "\" & "Fbunrui.csv"
            End If
        End If
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    Private Sub LB_bunrui_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB_bunrui.SelectedIndexChanged
        On Error GoTo L0
        Dim i As Integer
        i = LB_bunrui.SelectedIndex
        If m_menuselect = True Then
            ' The row index matches the list position because lb_add adds rows 0 to 9 in order.
            ' When the selection is cleared the index is -1, the lookup fails, and control jumps
            ' to L0, leaving TB_sel unchanged.
            TB_sel.Text = bunrui_d_tmp(0, LB_bunrui.SelectedIndex)
        Else
            TB_sel.Text = bunrui_d_tmp(1, LB_bunrui.SelectedIndex)
        End If
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    Public Sub lb_add()
        On Error GoTo L0
        LB_bunrui.Items.Clear()
        Dim i As Integer         '行数
        Dim c_end As Integer    '列数
        If m_menuselect = True Then
            c_end = 0
        Else
            c_end = 1
        End If
        ' Row 0 gets the fixed code 001, because the formula below would give 1.
        LB_bunrui.Items.Add("001: " & bunrui_d_tmp(c_end, 0))
        For i = 1 To 9
            ' The code is i*100+1, so row 3 is shown as "301: " followed by its label.
            LB_bunrui.Items.Add(i * 100 + 1 & ": " & bunrui_d_tmp(c_end, i))
        Next
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    Private Sub B_set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_set.Click
        On Error GoTo L0
        If LB_bunrui.SelectedIndex <> -1 Then
            Dim j As Integer         '行数
            Dim c_end As Integer    '列数
            If m_menuselect = True Then
                c_end = 0
            Else
                c_end = 1
            End If

            ' Rebuilding the list clears the current selection, so the user must pick the row
            ' again before the next set.
            bunrui_d_tmp(c_end, LB_bunrui.SelectedIndex) = TB_sel.Text
            lb_add()

        Else
            ' Eb_num 1 shows a single-button message, here asking the user to pick an item first.
            Emsg_t = "項目を選択して下さい。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()
            Exit Sub

        End If
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    Private Sub B_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_save.Click
        On Error GoTo L0

        Dim pass_ As String
        Dim ski_ As Integer

        If m_menuselect = True Then
            ' The file is written under F_main(), and ski_ carries the same 0 or 1 menu column
            ' choice as c_end elsewhere.
            pass_ = F_main() & "\" & "bunrui.csv"
            ski_ = 0
        Else
            pass_ = F_main() & "\" & "Fbunrui.csv"
            ski_ = 1
        End If
        dgone_Ffout(pass_, ski_)

        ' After writing, the table is reread from disk, this form's copy is refreshed from it, and
        ' the main data is reloaded, so the display follows what was saved.
        csv_read_b()
        ini_ex()
        csv_read_main_b()

        Emsg_t = "保存しました。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()

        ' The form closes only after an error-free save. A failure jumps to L0 and shows the
        ' not-saved message instead.
        Me.Close()
        Exit Sub
L0:
        On Error Resume Next
        Emsg_t = "保存出来ませんでした。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()

    End Sub

    Private Sub B_ini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ini.Click
        On Error GoTo L0
        Dim buf_f As String

        If m_menuselect = True Then

            ' Eb_num 2 asks a two-choice question whose answer is read back from Exact_msg: 1 goes
            ' ahead with the backup, and any other answer skips it.
            Emsg_t = "現在のcsvファイルをバックアップしますか？"
            Exact_mbs = Not emenucl_f
            Eb_num = 2
            Exact_msgbox()

            If Exact_msg = 1 Then
                ' If csv_Fback returns False the reset is abandoned, so the file is not rebuilt
                ' without the requested backup.
                If csv_Fback(1) = True Then
                    Emsg_t = F_BAK() & " にバックアップしました。"
                    Exact_mbs = Not emenucl_f
                    Eb_num = 1
                    Exact_msgbox()
                Else
                    Emsg_t = "エラー！csvファイルが存在しないか、バックアップエラーしました。"
                    Exact_mbs = Not emenucl_f
                    Eb_num = 1
                    Exact_msgbox()
                    Exit Sub
                End If
            End If

            buf_f = "★メニューファイルを初期化します！★" & vbCrLf & _
            "初期化する種別=Main Menu" & vbCrLf & _
            "初期化するフォルダ=" & F_DataGrid1.L_spath.Text & vbCrLf & _
            "初期化するファイル=bunrui.csv" & vbCrLf & vbCrLf & _
            "実行してよろしいですか？"

            Emsg_t = buf_f
            Exact_mbs = Not emenucl_f
            Eb_num = 2
            Exact_msgbox()
            ' Answer 2 cancels. Any other answer rebuilds bunrui.csv in the folder shown on
            ' F_DataGrid1.
            If Exact_msg = 2 Then
                Exit Sub
            Else
                csv_Fmake(F_DataGrid1.L_spath.Text, 1, False)
            End If

        Else

            Emsg_t = "現在のcsvファイルをバックアップしますか？"
            Exact_mbs = Not emenucl_f
            Eb_num = 2
            Exact_msgbox()

            If Exact_msg = 1 Then
                ' This follows the same flow as the main branch, with 2 selecting the flexible
                ' menu file for backup and rebuild.
                If csv_Fback(2) = True Then
                    Emsg_t = F_BAK() & " にバックアップしました。"
                    Exact_mbs = Not emenucl_f
                    Eb_num = 1
                    Exact_msgbox()
                Else
                    Emsg_t = "エラー！csvファイルが存在しないか、バックアップエラーしました。"
                    Exact_mbs = Not emenucl_f
                    Eb_num = 1
                    Exact_msgbox()
                    Exit Sub
                End If
            End If

            buf_f = "★メニューファイルを初期化します！★" & vbCrLf & _
            "初期化する種別=Flexble Menu" & vbCrLf & _
            "初期化するフォルダ=" & F_DataGrid1.L_spath.Text & vbCrLf & _
            "初期化するファイル=Fbunrui.csv" & vbCrLf & vbCrLf & _
            "実行してよろしいですか？"

            Emsg_t = buf_f
            Exact_mbs = Not emenucl_f
            Eb_num = 2
            Exact_msgbox()
            If Exact_msg = 2 Then
                Exit Sub
            Else
                csv_Fmake(F_DataGrid1.L_spath.Text, 2, False)
            End If

        End If

        Emsg_t = "メニューファイルを初期化初期化しました。データ表示を更新します。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
        ' The data is reloaded in the same order as after saving, so the list shows the rebuilt
        ' file.
        csv_read_b()
        ini_ex()
        csv_read_main_b()

        Exit Sub
L0:
        On Error Resume Next
    End Sub

    Private Sub B_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_can.Click
        On Error Resume Next
        ' Closing here without saving drops any edits made through B_set.
        Me.Close()
    End Sub
End Class
