Imports System.Runtime.InteropServices

Module main_m
    Public Const sys_path As String = "c:\exact\menu"
    Public Const sys_path1 As String = "c:\exact"
    Public os_chkf As Boolean
    Public Const log_path As String = "\\fileserver.example\Exact\sys"
    Public er_n As String
    Public status_n As String
    Private Declare Function FindWindow Lib "user32" Alias _
"FindWindowA" (ByVal lpClassName As String, _
ByVal lpWindowName As String) As Integer


    Private Declare Function FindWindowEx Lib "user32" Alias _
"FindWindowExA" (ByVal hWnd1 As Integer, _
ByVal hWnd2 As Integer, ByVal lpsz1 As String, _
ByVal lpsz2 As String) As Integer

    ''' <summary>
    ''' DefaultButton2 makes Cancel the default, so pressing Enter aborts before anything is created
    ''' or copied.
    ''' </summary>
    <STAThread()> _
    Public Sub main()
        Dim msgs As String
        On Error GoTo err_t
        msgs = "★Exactメニューの【サーバーモード用】のセットアップを開始します。" + vbCrLf + vbCrLf + "単独で使用するには、専用のセットアッププログラムが有ります。"
        If MsgBox(msgs, MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Exact Menu Set Up") = vbCancel Then
            Exit Sub
        End If
        ' The first log row records "Start"; a run that finishes writes a second row with
        ' "Success".
        status_n = "Start"

        ' Also creates the parent c:\exact, which the copies below write into.
        IO.Directory.CreateDirectory(sys_path)
        ' er_n holds the last step reached; err_t shows it so a failure can be traced to its step.
        er_n = "00"
        ' Must be copied before logging, because server_path_pa reads it from c:\exact to find the
        ' log folder.
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\server_pa.ini") Then
            System.IO.File.Copy(System.Windows.Forms.Application.StartupPath + "\server_pa.ini", "c:\exact\server_pa.ini", True)
        End If
        Call access_data_write()

        er_n = "01"
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\Exact_st.exe") Then
            System.IO.File.Copy(System.Windows.Forms.Application.StartupPath + "\Exact_st.exe", "c:\exact\Exact_st.exe", True)
        Else
            ' End stops the process at once, so no "Success" row is logged.
            MsgBox("Exactメニューセットアップ異常！" + vbCrLf + System.Windows.Forms.Application.StartupPath + "\Exact_st.exeがありません。")
            End
        End If
        er_n = "02"
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\Draritec.ini") Then
            System.IO.File.Copy(System.Windows.Forms.Application.StartupPath + "\Draritec.ini", "c:\exact\menu\Draritec.ini", True)
        Else
            MsgBox("Exactメニューセットアップ異常！" + vbCrLf + System.Windows.Forms.Application.StartupPath + "\Draritec.ini がありません。")
            End
        End If
        er_n = "03"

        If IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\server_p.ini") Then
            If server_chk() Then
                System.IO.File.Copy(System.Windows.Forms.Application.StartupPath + "\server_p.ini", "c:\exact\server_p.ini", True)
            Else
                MsgBox("Exactメニューセットアップ異常！" + vbCrLf + System.Windows.Forms.Application.StartupPath + "\server_p.ini で指定されたサーバーパスは無効です。")
                End
            End If

        Else
            MsgBox("Exactメニューセットアップ異常！" + vbCrLf + System.Windows.Forms.Application.StartupPath + "\server_p.ini がありません。")
            End
        End If

        er_n = "05"
        ' dt_scopy and stup end the program on their own errors instead of returning to err_t.
        Call dt_scopy()
        er_n = "06"

        ' The shortcut must be copied into Startup here before stup(True) launches the menu from
        ' that location.
        Call stup(False)

        er_n = "07"
        Call re_path_list_add()

        er_n = "08"
        MsgBox("セットアップが完了しました。" + vbCrLf + vbCrLf + "Exact Menuを起動します。")
        Call stup(True)
        status_n = "Success"
        Call access_data_write()
        Exit Sub
err_t:
        On Error Resume Next
        MsgBox("Exactメニューセットアップ異常！" + vbCrLf + vbCrLf + "エラーNo. " + er_n)

    End Sub
    ''' <summary>
    ''' With st_f True, starts the shortcut at saki_lnk; with False, copies it there only if it is
    ''' absent. A missing source shortcut or any error ends the program.
    ''' </summary>
    Public Sub stup(ByVal st_f As Boolean)
        On Error GoTo err_t
        Dim moto_lnk As String

        Dim saki_lnk As String
        moto_lnk = System.Windows.Forms.Application.StartupPath + "\Exact_st_sc.lnk"
        If os_chkf = True Then
            saki_lnk = System.Environment.GetFolderPath(System.Environment.SpecialFolder.StartMenu) + "\Programs\Startup\Exact_st_sc.lnk"
        Else
            saki_lnk = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Startup) + "\Exact_st_sc.lnk"
        End If

        If st_f = True Then
            System.Diagnostics.Process.Start(saki_lnk)
            Return
        End If


        If System.IO.File.Exists(moto_lnk) Then
            If System.IO.File.Exists(saki_lnk) = False Then
                System.IO.File.Copy(moto_lnk, saki_lnk, True)
                MsgBox("スタートアップへ登録しました。" + vbCrLf + "次回からパソコン起動時に自動的にExactメニューが起動します。" + vbCrLf + vbCrLf + "Exactメニューを起動します。")
            Else
                MsgBox("既にスタートアップにExactメニューのショートカットが存在します。")
            End If
        Else
            MsgBox("Exactメニューセットアップ異常！" + vbCrLf + moto_lnk + " のファイルがありません。")
            End
        End If
        Exit Sub
err_t:
        On Error Resume Next
        MsgBox("スタートアップ登録または、本体プログラム起動異常！")
        End
    End Sub
    ''' <summary>
    ''' Copies the shortcut to the desktop only when none exists there. A missing source file ends
    ''' the program.
    ''' </summary>
    Public Sub dt_scopy()
        On Error GoTo err_t
        Dim moto_lnk As String
        Dim saki_lnk As String

        moto_lnk = System.Windows.Forms.Application.StartupPath + "\Exact_st_sc.lnk"
        If os_chkf = True Then
            saki_lnk = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory) _
                        + "\Programs\Startup\Exact_st_sc.lnk"
        Else
            saki_lnk = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory) + "\Exact_st_sc.lnk"
        End If
        If System.IO.File.Exists(moto_lnk) Then
            If System.IO.File.Exists(saki_lnk) = False Then
                System.IO.File.Copy(moto_lnk, saki_lnk, True)
                MsgBox("デスクトップにExactメニューのショートカットを作成しました。")
            Else
                MsgBox("既にデスクトップにExactメニューのショートカットが存在します。")
            End If
        Else
            MsgBox("Exactメニューセットアップ異常！" + vbCrLf + moto_lnk + " のファイルがありません。")
            End
        End If
        Exit Sub
err_t:
        On Error Resume Next
        MsgBox("デスクトップショートカット作成異常！")
        End
    End Sub
    ''' <summary>
    ''' The file is optional: a missing source is skipped and copy errors are ignored.
    ''' </summary>
    Public Sub re_path_list_add()
        Dim moto_lnk As String

        Dim saki_lnk As String
        On Error GoTo err_t
        saki_lnk = "C:\exact\re_path_list.txt"
        moto_lnk = System.Windows.Forms.Application.StartupPath + "\re_path_list.txt"
        If System.IO.File.Exists(moto_lnk) Then
            System.IO.File.Copy(moto_lnk, saki_lnk, True)

        End If
        Exit Sub
err_t:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' True when the first line of server_p.ini beside the setup program names an existing folder.
    ''' </summary>
    Public Function server_chk() As Boolean
        Dim server_path As String
        server_chk = False
        On Error GoTo err_t
        Dim sr As New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath + "\server_p.ini", System.Text.Encoding.Default)
        server_path = sr.ReadLine()
        sr.Close()
        server_chk = System.IO.Directory.Exists(server_path)
        Exit Function
err_t:
        On Error Resume Next
    End Function

End Module
