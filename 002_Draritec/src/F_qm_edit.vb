''' <summary>
''' Form for editing one menu entry, driven by shared qm_edit values set before it opens: qm_edit0
''' selects Main (1) or Function (any other value), and qm_edit3/qm_edit4 identify the entry.
''' Loading runs the password check unless qm_edit_pwok is already set, shows the values through
''' ini_ex, then hands them to link_edit with mode 1 or 2. Buttons open folders, open the entry's
''' menu CSV directly, or restart the menu. Closing clears the shared values, but not qm_edit_pwok,
''' so a password accepted once is not asked for again.
''' </summary>
Public Class F_qm_edit

    Private Sub F_qm_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If qm_edit_pwok = False Then
            If qme_pwchk() = False Then Me.Close()
        End If

        ini_ex()

        If qm_edit0 = 1 Then
            link_edit(1, qm_edit3, qm_edit4)
        Else
            link_edit(2, qm_edit3, qm_edit4)
        End If

    End Sub

    Public Sub ini_ex()

        ' Only 1 means Main; 0 or any other value is labelled Function, matching the link_edit
        ' mode chosen on load.
        If qm_edit0 = 1 Then
            L_m_kubun.Text = "Main"
        Else
            L_m_kubun.Text = "Function"
        End If

        L_qm_edit3.Text = qm_edit3
        L_qm_edit4.Text = qm_edit4

    End Sub

    Private Sub F_qm_edit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Reset here so a later open cannot reuse this entry's values by accident.
        qm_edit0 = 0
        qm_edit1 = ""
        qm_edit2 = ""
        qm_edit3 = 0
        qm_edit4 = 0
        qm_edit5 = ""
    End Sub

    ''' <summary>
    ''' The result is set by assigning to the function name. Local mode returns True without setting
    ''' qm_edit_pwok, so the check runs again on every open.
    ''' </summary>
    Function qme_pwchk()

        If local_mode = True Then
            ' ローカルモード時は、パスワード無し。
            qme_pwchk = True
        Else
            If pass_chk() = True Then
                qme_pwchk = True
                qm_edit_pwok = True
            Else
                Emsg_t = "パスワードNG"
                Exact_mbs = (emenucl_f = False)
                Eb_num = 1
                Exact_msgbox()
                qme_pwchk = False
                qm_edit_pwok = False
            End If
        End If

    End Function

    Private Sub B_f_open3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_f_open3.Click

        ' The comparison ignores case, so "p" and "P" both stop here.
        If T_para3.Text.ToLower = "p" Then
            MessageBox.Show("設定が、P のため、自動バージョンアップの方を利用下さい。")
            Exit Sub
        End If

        ' Fallback for when T_para3 holds a file path: for "c:\a\b.exe", which is not a folder,
        ' the parent "c:\a" is opened instead.
        Dim fpath As String = System.IO.Path.GetDirectoryName(T_para3.Text)

        If System.IO.Directory.Exists(T_para3.Text) = True Then
            System.Diagnostics.Process.Start(T_para3.Text)
        ElseIf System.IO.Directory.Exists(fpath) = True Then
            System.Diagnostics.Process.Start(fpath)
        Else
            MessageBox.Show("フォルダがありません")
        End If

    End Sub

    Private Sub B_f_open7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_f_open7.Click
        If System.IO.Directory.Exists(T_para7.Text) = True Then
            System.Diagnostics.Process.Start(T_para7.Text)
        Else
            MessageBox.Show("フォルダがありません")
        End If
    End Sub

    Private Sub B_f_open8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_f_open8.Click
        If System.IO.Directory.Exists(T_para8.Text) = True Then
            System.Diagnostics.Process.Start(T_para8.Text)
        Else
            MessageBox.Show("フォルダがありません")
        End If
    End Sub


    Public Sub direct_edit_ex()

        Dim csvfile_path As String
        Dim fpath As String
        Dim ex_csvfile As String

        If local_mode Then
            fpath = "c:\exact\menu\local"
        Else
            fpath = server_p
        End If

        ' With qm_edit3 = 5, Main gives "koumoku5.csv" and Function gives "Fkoumoku5.csv".
        If qm_edit0 = 1 Then
            ex_csvfile = "koumoku" & qm_edit3 & ".csv"
        Else
            ex_csvfile = "Fkoumoku" & qm_edit3 & ".csv"
        End If

        csvfile_path = fpath & "\" & ex_csvfile

        If System.IO.File.Exists(csvfile_path) = True Then
            MsgBox("メニューファイルを直接編集します。危険！" & Chr(13) & Chr(10) & _
                   "基本は、メニューより【モード設定　メニュー編集】を選択して行って下さい。" & Chr(13) & Chr(10) & _
                   "Excelで、CSVファイルを開くので、編集後そのままCSVで保存して下さい。" & Chr(13) & Chr(10) & _
                   "編集するには、ファイル定義詳細を把握している事が前提となります。")

            excel_open(fpath & "\" & ex_csvfile)

        Else
            MessageBox.Show("'" & csvfile_path & "'は存在しません。")
        End If

    End Sub


    Private Sub B_direct_ed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_direct_ed.Click


        direct_edit_ex()


    End Sub
    Private Sub B_reboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_reboot.Click
        ' Any error from the restart call is ignored and the handler simply returns.
        On Error Resume Next

        ExactMenu_restart("", True, False)

    End Sub
End Class
