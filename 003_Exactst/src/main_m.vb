' Starts the menu program by showing the splash, making sure c:\exact\menu exists, and stopping
' any running Draritec process. It then reads settings through ini_file, picks a server folder,
' copies it over c:\exact\menu, launches Draritec.exe from there and ends the whole process. main
' writes the shared fields server_p, sv_mes and mode_msg, and calls server_path_p and sys_fol. Any
' running Draritec is killed before the copy overwrites the menu folder. err_no is set before each
' step, so the error message names the last step reached.
Imports System.IO

Module main_m
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" ( _
                    ByVal lpClassName As String, _
                    ByVal lpWindowName As String) As Integer
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" _
          (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, _
          ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer

    ''' <summary>
    ''' Destination of the server copy in main.
    ''' </summary>
    Public Const sys_path As String = "c:\exact\menu"

    Public os_chkf As Boolean

    ''' <summary>
    ''' Set once in main from server_path_p; an empty value selects the "not found" dialog and also
    ''' skips the copy, because Directory.Exists of an empty path is False.
    ''' </summary>
    Public server_p As String

    ''' <summary>
    ''' Fallback server folder, tried by server_path_p only when C:\exact\server_p.ini does not
    ''' exist.
    ''' </summary>
    Public Const server_pd As String = "\\pc110\Exact\menu"
    Public Const server_pda As String = "\\pc110\Exact\sys"

    ''' <summary>
    ''' True once the user has answered OK in either startup dialog; it is saved under the sv_mes
    ''' key, so later starts show neither dialog.
    ''' </summary>
    Public sv_mes As Boolean

    Public err_msg1 As String

    Public f_msg_f As Boolean

    ''' <summary>
    ''' Set from MLocal_ModeSW during startup; main itself does not display it.
    ''' </summary>
    Public mode_msg As String

    Sub main()
        'Splashを表示する
        Splash_FM.Show()


        On Error GoTo catchOthers

        Dim err_no As String
        ' err_no is a String; the numbers 0 here and 13 further down are stored as "0" and "13".
        err_no = 0

        Dim chkerr_f As Boolean = False

        ' The menu folder is created first, so the later copy and the Draritec launch have a
        ' target.
        sys_fol()
        err_no = "0A"
        ' An empty key is seeded with "False", so the Boolean conversion further down reads a
        ' valid value on first start.
        If ini_file.geti_exact_main("MLocal_ModeSW") = "" Then
            ini_file.puti_exact_main("MLocal_ModeSW", "False")
        End If
        err_no = "0B"
        Dim i_c As Integer

        '２重起動の防止
        err_no = "1"
        ' Each round sleeps 100 ms, rescans, and kills Draritec if found; i_c counts kill rounds,
        ' so a process that keeps reappearing gets 20 kills and about 2.1 s of sleeping before the
        ' program gives up.
        Dim icheckcount_max As Integer = 20
Retry:
        Threading.Thread.Sleep(100)
        For Each p As Process In System.Diagnostics.Process.GetProcesses()
            Dim namax As String = p.ProcessName
            'プロセス名がDraritec.exe

            ' Only a process named exactly Draritec starts a kill round.
            If namax <> "Draritec" Then
                Continue For
            End If

            ' End stops the whole process at once, including the splash.
            If i_c >= icheckcount_max Then
                MsgBox("Exact Menuのメインプログラム（Draritec.exe）が既に起動していたので、強制終了を試みましたが、終了出来ませんでした。" & vbCrLf & "本プログラムExact_st.exeを終了します。")
                'アプリケーションを終了
                End
                Exit Sub
            End If
            ' Kills every process of that name, not only p, so a single round clears all copies.
            For Each i_pa In System.Diagnostics.Process.GetProcessesByName("Draritec")
                i_pa.Kill()
            Next i_pa
            i_c += 1
            ' The scan restarts from the top because the process list read before the kills is now
            ' stale.
            GoTo Retry
        Next


        err_no = "2"

        ' An empty value means the key was never written, which counts as "show the dialogs".
        If ini_file.geti_s("sv_mes") = "" Then
            sv_mes = False
        Else
            sv_mes = CBool(ini_file.geti_s("sv_mes"))
        End If


        server_p = server_path_p()

        Dim Menu_Flocal As Boolean
        ' The string stored at this key ("True" or "False") is converted to Boolean here.
        Menu_Flocal = ini_file.geti_exact_main("MLocal_ModeSW")
        If Menu_Flocal = True Then
            mode_msg = "Menu Local Mode"
        Else
            mode_msg = "Menu Remote Mode"
        End If

        'アクセスデータファイルの保存

        access_data.access_data_write()

        err_no = "3"


        If server_p <> "" Then
            ' chkerr_f records whether a server path was found; it is not read again in main.
            chkerr_f = True
            If sv_mes = False Then
                err_no = "4"
                Dim message As String = "サーバー指定が見つかりました。Exact Menuはメニューリモートモードで起動しました。" + vbCrLf + _
                                 vbCrLf + _
                                 "次回から表示しない様にしますか？"


                Dim msg_ans As Integer
                ' DefaultButton2 makes Cancel the default, so pressing Enter keeps the dialog for
                ' the next start.
                msg_ans = MsgBox(message, MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, "確認")
                If msg_ans = MsgBoxResult.Cancel Then

                Else
                    err_no = "5"
                    ini_file.puti_s("sv_mes", CStr(True))
                End If

            End If

        Else
            err_no = "6"
            chkerr_f = False
            If sv_mes = False Then
                err_no = "7"

                Dim message As String = "サーバー指定が見つかりません、Exact Menuはメニューリモートモードで起動ます。" + vbCrLf + _
                                 vbCrLf + _
                           "モードの変更、またはサーバーパスの見直しを行って下さい。" + vbCrLf + _
                           "（メニュー → SYS → モード設定、メニュー編集）" + vbCrLf + _
                           vbCrLf + _
                           "次回から表示しない様にしますか？"

                Dim msg_ans As Integer
                msg_ans = MsgBox(message, MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, "確認")
                If msg_ans = MsgBoxResult.Cancel Then

                Else
                    err_no = "8"
                    ini_file.puti_s("sv_mes", CStr(True))
                End If
            End If
        End If

        err_no = "9"

        If IO.Directory.Exists(server_p) Then
            err_no = "10"
            'ThumbsDB削除
            If IO.File.Exists("C:\EXACT\menu\ICON\Thumbs.db") = True Then
                DeleteFile("C:\EXACT\menu\ICON\Thumbs.db")
            End If

            ' Overwrite True replaces files in c:\exact\menu that share a name with files in the
            ' server folder and leaves other local files in place.
            My.Computer.FileSystem.CopyDirectory(server_p, sys_path, True)
        End If

        err_no = "11"
        ' Any Exact_st.exe in the menu folder, including one just copied from the server, is
        ' deleted before the menu starts.
        If System.IO.File.Exists("c:\exact\menu\Exact_st.exe") Then
            System.IO.File.Delete("c:\exact\menu\Exact_st.exe")
        End If


        err_no = "12"
        Dim sMenu_fname As String = "c:\exact\menu\Draritec.exe"
        If System.IO.File.Exists(sMenu_fname) = True Then
            err_no = 13
            ' NormalFocus shows the menu window normally with focus; Shell returns without waiting
            ' for it.
            Call Shell(sMenu_fname, AppWinStyle.NormalFocus)
        Else
            MsgBox("Exactメニューを起動出来ません。" + sMenu_fname + "がありません。")

        End If

        reg_edit1()


        End
        Exit Sub


' err_no holds the last step reached, e.g. "12" when the Draritec.exe check failed.
catchOthers:
        'エラーが発生したら、エラーの内容を表示する
        MsgBox("Exactメニュースタートエラーしました。err no." & err_no)
        ' err_no 10 is the copy: after its message the start goes on with the menu already in
        ' c:\exact\menu. Resuming before On Error Resume Next keeps catchOthers for the later steps.
        If err_no = "10" Then Resume Next
        On Error Resume Next
        Debug.Print("Error! main")

    End Sub

    ''' <summary>
    ''' Returns the first line of C:\exact\server_p.ini when that folder exists; if the file exists
    ''' but names a missing folder, it returns "" without trying server_pd. Only when the ini file
    ''' is absent is server_pd tried; on any error the value set so far ("" at least) is returned.
    ''' </summary>
    Function server_path_p() As Object

        On Error GoTo catchOthers
        Dim sfile As String
        server_path_p = ""
        sfile = "C:\exact\server_p.ini"
        If File.Exists(sfile) Then
            ' Encoding.Default reads the file in the system ANSI code page.
            Dim sr As StreamReader = New StreamReader(sfile, System.Text.Encoding.Default)
            Dim sl As String = String.Empty
            sl = sr.ReadLine()

            sr.Close()

            ' An empty file gives Nothing from ReadLine, which Directory.Exists treats as missing,
            ' so the result stays "".
            If IO.Directory.Exists(sl) Then
                server_path_p = sl
            Else
                Exit Function
            End If
            Exit Function

        End If

        If IO.Directory.Exists(server_pd) Then
            server_path_p = server_pd
        Else
            server_path_p = ""
        End If



        Exit Function

catchOthers:
        'エラーが発生したら、エラーの内容を表示する
        On Error Resume Next
        Debug.Print("Error! server_path_p")
        Exit Function
    End Function

    ''' <summary>
    ''' Creates c:\exact\menu\ when absent; errors only go to the debug output, so main continues
    ''' either way.
    ''' </summary>
    Sub sys_fol()

        On Error GoTo catchOthers
        'メニュー実行フォルダが存在しない場合作成
        If Not IO.Directory.Exists("c:\exact\menu\") Then
            Dim di As IO.DirectoryInfo = IO.Directory.CreateDirectory("c:\exact\menu\")
        End If

        Exit Sub

catchOthers:
        'エラーが発生したら、エラーの内容を表示する
        On Error Resume Next
        Debug.Print("Error! sys_fol")
        Exit Sub
    End Sub

End Module
