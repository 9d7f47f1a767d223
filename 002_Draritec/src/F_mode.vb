''' <summary>
''' A Windows Forms dialog for switching the menu between local and remote mode and for choosing the
''' server path. On load it fills its controls from the shared values local_mode, sv_pok and
''' server_p, and fills LB_rpl from c:\exact\re_path_list.txt. Picking a path and clicking B_chk
''' runs spath_chk, which tests the path with server_path_p and may ask to retry; on success sp_save
''' writes the path to two ini files and NEW_SERVER_READ is called. Every prompt sets Emsg_t,
''' Exact_mbs and Eb_num before Exact_msgbox is called, and the answer is read from Exact_msg.
''' </summary>
Public Class F_mode
    ''' <summary>
    '''         '' メニューモード設定画面
    ''' </summary>
    ''' <remarks></remarks>

    Public ini_f As Boolean
    Public restm_f As Boolean


    ''' <summary>
    ''' Runs e_status_put on every close, including each Me.Close in this class; any error it raises
    ''' is ignored.
    ''' </summary>
    Private Sub F_mode_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next


        e_status_put()


    End Sub

    Private Sub F_mode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        Me.TopMost = True
        ' ini_f reads True only while form_p and list_ini fill the controls during load.
        ini_f = True
        ShowInTaskbar = False
        ' form_p sets RB_local or RB_remote, so if the Checked value changes,
        ' RB_local_CheckedChanged fires during load and can write the mode setting or run
        ' spath_chk.
        f_mode_ini()
        list_ini()
        ini_f = False
    End Sub

    Sub f_mode_ini()
        On Error Resume Next


        form_p(True)

    End Sub

    ''' <summary>
    ''' Refreshes the controls from shared state only: spath from server_p, the radio buttons and
    ''' enabled state from local_mode, and the status label from sv_pok.
    ''' </summary>
    Sub form_p(ByVal i_f As Boolean)
        On Error GoTo L0

        spath.Text = server_p

        ' In local mode the path box and the set button are disabled, so a path can only be
        ' applied while in remote mode.
        If local_mode Then
            RB_local.Checked = True
            B_chk.Enabled = False
            spath.Enabled = False
        Else
            RB_remote.Checked = True
            B_chk.Enabled = True
            spath.Enabled = True
        End If


        ' The status label is green when sv_pok is set and deep pink otherwise.
        If sv_pok Then
            L_rmode_s.Text = "サーバーパス正常"
            L_rmode_s.BackColor = System.Drawing.Color.FromArgb(173, 255, 45)
        Else
            L_rmode_s.Text = "サーバーパス異常(ファイル異常含)"
            L_rmode_s.BackColor = System.Drawing.Color.DeepPink
        End If

        Exit Sub
L0:
        On Error Resume Next
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub B_chk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_chk.Click
        On Error Resume Next

        ' There are three cases: nothing selected, the selection equal to the current path, or a
        ' new path. Only the last case changes any state and closes the form.
        If LB_rpl.SelectedIndex = -1 Then
            Emsg_t = "パスを選択して下さい。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()


        ElseIf LB_rpl.SelectedItem = spath.Text Then
            Emsg_t = "既に現在設定されています。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()

        Else
            B_chk.Text = "処理中！"
            B_chk.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Highlight)
            ' Refresh paints the processing caption before spath_chk blocks the UI thread.
            Me.Refresh()
            If LB_rpl.SelectedItem <> "" Then

                spath.Text = LB_rpl.SelectedItem

            End If

            enp_fmake("C:\exact\server_p.ini")
            ' Each pass blocks the UI thread for 2 seconds, and the form does not repaint during
            ' that time. The loop only repeats through Continue Do, when local_mode is still set
            ' and the retry prompt is not answered with 2.
            spath_chk(True)
            ' server_path_p runs again with False after spath_chk, whatever spath_chk returned.
            server_path_p(False)

            B_chk.Text = "設定"
            B_chk.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
            ' The form closes after the check whether or not the path was saved.
            Me.Close()

        End If


    End Sub

    ''' <summary>
    ''' Returns True only when server_path_p(ch_m) passes and local_mode is clear; in that case it
    ''' saves the path, calls NEW_SERVER_READ and reports the running assembly version. The result
    ''' starts as False, so every early exit returns False.
    ''' </summary>
    Public Function spath_chk(ByVal ch_m As Boolean)


        On Error GoTo L0

        Dim a2 As String
        spath_chk = False

        Do
            System.Threading.Thread.Sleep(2000)
            ' A failed server_path_p ends the function with False, and nothing is saved.
            If server_path_p(ch_m) = False Then
                form_p(True)
                Emsg_t = "設定したパスは異常です。保存出来ません。"
                Exact_mbs = Not emenucl_f
                Eb_num = 1
                Exact_msgbox()
                Exit Function
            Else
                form_p(False)

            End If

            ' local_mode being set after server_path_p passes counts as a failed check. Only the
            ' Else branch returns True and reloads from the server.
            If local_mode Then
                Emsg_t = "パス、またはファイルが異常です。！リトライしますか？"
                Exact_mbs = Not emenucl_f
                Eb_num = 2
                Exact_msgbox()


                ' Answering 2 stops retrying. Any other answer returns to the top of the loop for
                ' another two-second wait and check.
                If Exact_msg = 2 Then

                    Emsg_t = "パス、またはファイルが異常です。メニューローカルモードにしました。"
                    Exact_mbs = Not emenucl_f
                    Eb_num = 1
                    Exact_msgbox()

                    spath_chk = False
                    Emsg_t = "サーバーパスチェック異常です。このパスを保存しますか？"
                    Exact_mbs = Not emenucl_f
                    Eb_num = 2
                    Exact_msgbox()

                    ' Answering 2 here leaves the path unsaved. Otherwise sp_save writes it even
                    ' though the check failed, and spath_chk still returns False.
                    If Exact_msg = 2 Then
                        form_p(True)
                        Exit Function

                    End If

                    sp_save()
                    Emsg_t = "パスを修正後setをクリックして下さい。または、パスが正常な場合は、再度setをクリックしてリトライして下さい。"
                    Exact_mbs = Not emenucl_f
                    Eb_num = 1
                    Exact_msgbox()

                    Exit Do

                Else

                    Continue Do
                End If

            Else


                spath_chk = True
                sp_save()
                NEW_SERVER_READ()
                a2 = "Ver. " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
                Dim msgs As String

                msgs = "サーバーパスを切り替えました。" + vbCrLf + vbCrLf + "★注意★" + vbCrLf + "サーバーのパス毎に、Exact Menu本体のバージョンが異なると、メニューは有効ですが、機能が異なる場合があります。" + vbCrLf + _
                "再起動せずに使用出来ますが、再起動した時に選択したパスのバージョンとなりますのでご注意下さい。" + vbCrLf + vbCrLf + _
                "現在使用しているExact Menu本体のバージョンは" + vbCrLf + a2

                Emsg_t = msgs
                Exact_mbs = Not emenucl_f
                Eb_num = 1

                Exact_msgbox()

                Exit Do

            End If
        Loop
        ' Reached after either Exit Do, so the controls always show the state that results.
        form_p(True)
        Exit Function
' An error anywhere above lands here and returns the value already held: False unless the success
' branch had set True.
L0:
        On Error Resume Next

    End Function

    ''' <summary>
    ''' Passes spath.Text through migi_path, then overwrites two ini files with it as their whole
    ''' content. It writes with Encoding.Default, the system ANSI code page, and then copies the
    ''' text into server_p.
    ''' </summary>
    Public Sub sp_save()
        On Error GoTo L0


        spath.Text = migi_path(spath.Text)

        Dim fileName As String

        ' ファイル名をフルパスで指定
        fileName = "C:\exact\server_p.ini"

        ' Shift JIS で書き込む
        Dim writer As New System.IO.StreamWriter( _
            fileName, False, System.Text.Encoding.Default)

        ' 書き込み
        writer.Write(spath.Text)

        ' ファイルを閉じる
        writer.Close()


        ' ファイル名をフルパスで指定
        fileName = "C:\exact\menu\server_p.ini"

        ' Shift JIS で書き込む
        Dim writer2 As New System.IO.StreamWriter( _
            fileName, False, System.Text.Encoding.Default)

        ' 書き込み
        writer2.Write(spath.Text)

        ' ファイルを閉じる
        writer2.Close()

        '' モジュール変数も保存する
        server_p = spath.Text

        ' f_mode_ini itself calls form_p(True), so the controls are refreshed twice.
        f_mode_ini()
        form_p(True)

        Exit Sub

' If the first write fails, the second file and server_p keep their old values. If the second
' write fails, the first file already holds the new path.
L0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Each change, to or away from local, is stored under MLocal_ModeSW through puti. Leaving
    ''' local mode runs spath_chk(False) at once.
    ''' </summary>
    Private Sub RB_local_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_local.CheckedChanged

        On Error GoTo L0

        puti("MLocal_ModeSW", RB_local.Checked)

        If Not RB_local.Checked Then
            Me.Refresh()
            spath_chk(False)

        Else
            ' ローカルモード
        End If

        ' form_p syncs the radio buttons from local_mode. If the check left local_mode set,
        ' RB_local is checked again, which raises this handler once more.
        form_p(False)

        Exit Sub

L0:
        On Error Resume Next

    End Sub

    Private Sub B_rhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_rhelp.Click

        Dim r_msg As String
        r_msg = "【Menu Remote Mode時に異常と表示されている場合について】" + vbCrLf + _
                    "Menu Remote Modeが一度でも正常に動作すると、C:\exact\menuのフォルダにサーバーからメニューファイルがダウンロードされています。" + vbCrLf + _
                    "異常時には、Menu Remote Modeのまま、このファイルを使用して動作しています。"
        Emsg_t = r_msg
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
    End Sub

    Private Sub Button1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove

        On Error Resume Next
        ' When emenucl_f is set, merely moving the mouse over Button1 closes the form.
        If emenucl_f Then

            Me.Close()
        End If

    End Sub


    Private Sub L_ExactMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_ExactMenu.Click
        ' TopMost is cleared before angoka runs and is not restored here.
        Me.TopMost = False

        angoka()

    End Sub

    Private Sub RB_remote_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_remote.CheckedChanged

    End Sub

    ''' <summary>
    ''' After confirmation, opens F_DataGrid1 and closes this form. In local mode no password is
    ''' asked; in remote mode pass_chk must return True. An answer of 1 is the only one that
    ''' proceeds.
    ''' </summary>
    Private Sub B_loc_medit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_loc_medit.Click

        On Error Resume Next
        Me.TopMost = False

        Dim r_msg As String
        Dim r_msg1 As String
        Dim r_msg2 As String

        r_msg = "メニュー編集を行います。よろしいですか。" + vbCrLf + _
                     "リモートメニューの編集にはパスワードが必要です。" + vbCrLf + vbCrLf

        If local_mode Then
            r_msg1 = "★現在モード：【Local Mode】" + vbCrLf
        Else
            r_msg1 = "★現在モード：【Remote Mode】" + vbCrLf

        End If

        If local_mode Then
            r_msg2 = ""
        Else
            r_msg2 = "★現在サーバーパス：【" + server_p + " 】" + vbCrLf

        End If

        Emsg_t = r_msg + r_msg1 + r_msg2 + vbCrLf + vbCrLf + "上記のメニューファイルを編集します。" + vbCrLf + vbCrLf + "異なるModeまたは、異なるサーバーパスを編集する場合は、選択を変更しなおして、再度メニュー編集ボタンを操作して下さい。"
        Exact_mbs = Not emenucl_f
        Eb_num = 2
        Exact_msgbox()

        If Exact_msg = 1 Then


            If local_mode Then
                Emsg_t = "OKボタンを操作してしばらくお待ち下さい。"
                Exact_mbs = Not emenucl_f
                Eb_num = 1
                Exact_msgbox()


                F_DataGrid1.Show()
                Me.Close()


            ElseIf pass_chk() = True Then
                Emsg_t = "OKボタンを操作してしばらくお待ち下さい。"
                Exact_mbs = Not emenucl_f
                Eb_num = 1
                Exact_msgbox()


                F_DataGrid1.Show()

                Me.Close()
            Else
                Emsg_t = "パスワードNG"

                Exact_mbs = Not emenucl_f
                Eb_num = 1
                Exact_msgbox()

            End If


        End If

        Me.TopMost = True

    End Sub

#Region " ローカルパス一覧 "

    ''' <summary>
    ''' Holds indices 0 to 100, which is 101 path lines.
    ''' </summary>
    Dim re_p_l(100) As String

    ''' <summary>
    ''' Makes sure c:\exact\re_path_list.txt exists, either seeding it as a copy of server_p.ini or
    ''' creating it empty. It then reloads LB_rpl with one item per line of the file.
    ''' </summary>
    Sub list_ini()
        Dim counter As Integer

        On Error GoTo L0

        Dim reader As System.IO.StreamReader
        Dim re_p As String = "c:\exact\re_path_list.txt"

        If System.IO.File.Exists(re_p) Then

        ElseIf System.IO.File.Exists("C:\exact\server_p.ini") Then

            ' File.Copy with no overwrite flag is reached only when the target does not exist.
            System.IO.File.Copy("C:\exact\server_p.ini", "C:\exact\re_path_list.txt")

        Else
            ''  ファイルが無い場合は空ファイルを作成
            kara_file_make("C:\exact\re_path_list.txt")

        End If


        reader = New System.IO.StreamReader(re_p, System.Text.Encoding.Default)


        ' LB_rplにファイルの内容を表示する
        Dim line As String = String.Empty

        LB_rpl.Items.Clear()

        Do While reader.Peek() >= 0

            Dim textLine As String = reader.ReadLine()

            line += textLine & System.Environment.NewLine
            ' From the 102nd line on, the index runs past re_p_l and control jumps to L0, so
            ' LB_rpl keeps only the first 101 lines.
            re_p_l(counter) = textLine
            LB_rpl.Items.Add(textLine)
            counter += 1

        Loop


        reader.Close()

        Exit Sub
L0:
        On Error Resume Next
        reader.Close()

    End Sub

    ''' <summary>
    ''' File.Create makes the file, or truncates an existing one to zero length. If Create throws,
    ''' fs stays Nothing and the exception goes to the caller's error handler.
    ''' </summary>
    Sub kara_file_make(ByVal f_path As String)

        Dim fs As System.IO.FileStream = Nothing
        Try
            ' ファイル作成
            fs = System.IO.File.Create(f_path)
        Finally
            If fs IsNot Nothing Then
                fs.Close()
                fs.Dispose()
            End If
        End Try

    End Sub

    Private Sub B_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_edit.Click

        On Error Resume Next
        MsgBox("設定ファイルを開きます。" + vbCrLf + "パスを１行づつ追加して保存、再読込して下さい。")

        ' Notepad edits the file outside this form, so changes appear only after B_reread runs
        ' list_ini again.
        Process.Start("Notepad", "C:\exact\re_path_list.txt")

    End Sub
    Private Sub B_reread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_reread.Click
        On Error Resume Next

        list_ini()

    End Sub

#End Region


End Class
