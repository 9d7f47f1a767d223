' Launches a menu item's program or workbook after bringing the local copy up to date from a
' server folder. para_EXE picks one item table by ff and local_mode, then reads paths from the row
' at bun_n, kou_n. Column 7 is the server folder, 8 the local folder, 9 the main file name, 10 to
' 12 extra files or the word "folder", and 6 a flag for a notice after an update. The server copy
' is taken only when the server answers and its file is missing locally or newer. Otherwise the
' existing local copy is started.
Option Explicit On
Option Strict Off

Module M_para_exef

    Public Sub TEST_CALL()

        On Error Resume Next

    End Sub

    Public Sub para_EXE(ByVal ff As Integer, ByVal bun_n As Integer, ByVal kou_n As Integer)

        Dim FILEMOVEF As Boolean

        On Error GoTo skiperor

        Dim copatht(,,) As String

        ' ff 3 uses koumokut_d in both modes. Any other value outside 1 to 3 shows an error and
        ' returns without launching anything.
        Select Case ff
            Case 1
                If local_mode = True Then
                    copatht = koumoku_dl.Clone()
                Else
                    copatht = koumoku_d.Clone()
                End If
            Case 2
                If local_mode = True Then
                    copatht = Fkoumoku_dl.Clone()
                Else
                    copatht = Fkoumoku_d.Clone()
                End If
            Case 3
                If local_mode = True Then
                    copatht = koumokut_d.Clone()
                Else
                    copatht = koumokut_d.Clone()
                End If
            Case Else
                MsgBox("para_EXE Error!")
                copatht = koumokut_d.Clone()
                Exit Sub
        End Select

        ' Reachability is tested on the server folder after paso_nget. An unreachable server skips
        ' every copy and falls back to the local file.
        If M_Server_hel_chk.Server_ip_chk(paso_nget(copatht(bun_n, kou_n, 7))) = True Then     'サーバーがONの時

            If System.IO.File.Exists(copatht(bun_n, kou_n, 7) & "\" & copatht(bun_n, kou_n, 9)) Then

                If System.IO.Directory.Exists(copatht(bun_n, kou_n, 8)) = False Then    'ローカル側にフォルダが無返る時

                    System.IO.Directory.CreateDirectory(copatht(bun_n, kou_n, 8))

                End If

                ' Copy decision example: a server file written at 10:05 and a local one written at
                ' 10:00 give True, so the update runs. Equal times or an older server file keep
                ' the local copy.
                If System.IO.File.Exists(copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 9)) = False Then

                    FILEMOVEF = True

                Else
                    If timest_get(copatht(bun_n, kou_n, 7) & "\" & copatht(bun_n, kou_n, 9)) > timest_get(copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 9)) Then

                        FILEMOVEF = True

                    Else

                        FILEMOVEF = False

                    End If

                End If

                ' ex1 runs the copy and then continues into ex2, so an updated item is launched
                ' the same way as an unchanged one.
                If FILEMOVEF = True Then

                    GoTo ex1

                End If

                GoTo ex2

            Else

                If System.IO.File.Exists(copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 9)) = False Then

                    ' Reached when the server answers but has no file, and there is no local copy
                    ' either.
                    Emsg_t = "実行出来ません。" & vbCrLf & vbCrLf _
                        & "★プログラムをインストールする必要があります。" & vbCrLf & vbCrLf _
                        & "サーバー、ローカル共にファイルが見つかりません。"
                    Exact_mbs = Not emenucl_f
                    Eb_num = 1
                    Call Exact_msgbox()
                    Exit Sub

                Else

                    GoTo ex2

                End If

            End If



        Else


            If System.IO.File.Exists(copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 9)) = False Then

                Emsg_t = "実行出来ません。" & vbCrLf & vbCrLf _
                    & "サーバーが確認出来ません、ローカルにファイルが見つかりません。"
                Exact_mbs = Not emenucl_f
                Eb_num = 1
                Call Exact_msgbox()
                Exit Sub

            Else

                GoTo ex2

            End If

        End If
ex1:

        ' From here on errors are ignored, except that a failed copy of the main file ends with a
        ' message and starts nothing.
        On Error Resume Next

        ' When column 10 holds "folder", the whole server folder is copied over the local folder
        ' instead of single files.
        If Microsoft.VisualBasic.LCase(copatht(bun_n, kou_n, 10)) = "folder" Then

            If System.IO.Directory.Exists(copatht(bun_n, kou_n, 8)) = False Then    'ローカル側にフォルダが無返る時

                System.IO.Directory.CreateDirectory(copatht(bun_n, kou_n, 8))

            End If
            Call fol_cop(copatht(bun_n, kou_n, 7), copatht(bun_n, kou_n, 8))

        Else

            Call FileCopy(copatht(bun_n, kou_n, 7) & "\" & copatht(bun_n, kou_n, 9), copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 9))
            ' This check works only because errors resume at the next line after ex1. A failed
            ' copy of the main file stops before launch, while failed copies of the files in
            ' columns 10 to 12 are ignored.
            If Err.Number <> 0 Then
                Emsg_t = "実行出来ません。" & vbCrLf & vbCrLf _
                    & "ファイル " & copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 9) & " をバージョンアップ出来ませんでした。"
                Exact_mbs = Not emenucl_f
                Eb_num = 1
                Call Exact_msgbox()
                Exit Sub
            End If

            Call FileCopy(copatht(bun_n, kou_n, 7) & "\" & copatht(bun_n, kou_n, 10), copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 10))

            Call FileCopy(copatht(bun_n, kou_n, 7) & "\" & copatht(bun_n, kou_n, 11), copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 11))


            Call FileCopy(copatht(bun_n, kou_n, 7) & "\" & copatht(bun_n, kou_n, 12), copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 12))

        End If


        ' Column 6 set to "1" tells the user that the file was updated.
        If copatht(bun_n, kou_n, 6) = "1" Then

            Emsg_t = "ファイル " & copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 9) & " をダウンロード バージョンアップしました。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Call Exact_msgbox()

        End If

        GoTo ex2
ex2:
        On Error Resume Next

        Dim excel_exetf As String

        ' The launched file is always the local copy, even right after a server check.
        excel_exetf = copatht(bun_n, kou_n, 8) & "\" & copatht(bun_n, kou_n, 9)

        ' Only names ending in ".xls" go to excel_open. Others, including ".xlsx", are opened by
        ' the shell with their associated program.
        If Right(excel_exetf, 4).ToLower <> ".xls" Then

            System.Diagnostics.Process.Start(excel_exetf)

            Exit Sub

        End If


        If System.IO.File.Exists(excel_exetf) = True Then

            On Error Resume Next

            Err.Clear()

            excel_open(excel_exetf)

            If Err.Number <> 0 Then
                ' A failure inside excel_open is reported through the generic error box at
                ' skiperor.
                GoTo skiperor
            End If

        Else

            MsgBox(excel_exetf & "　のExcelファイルが見つかりません。Case1")

        End If

        Exit Sub
skiperor:
        On Error Resume Next
        MsgBox("para_EXE Error!")

    End Sub

    ''' <summary>
    ''' Starts Notepad and, once the user closes the message box, reports whether Notepad has
    ''' already exited. Errors are ignored throughout.
    ''' </summary>
    Public Sub exe_hoji(ByVal path_t As String)
        Dim myProcess As System.Diagnostics.Process

        ' on error
        On Error Resume Next

        ' open notepad
        myProcess = System.Diagnostics.Process.Start("Notepad")

        System.Windows.Forms.MessageBox.Show("このメッセージ ボックスが表示されてる間に終了してください")

        ' confirm open
        If myProcess.HasExited Then

            System.Windows.Forms.MessageBox.Show("メモ帳は終了しています")

        Else

            System.Windows.Forms.MessageBox.Show("メモ帳は終了していません")

        End If

        ' close myProcess
        myProcess.Close()
        myProcess.Dispose()

    End Sub

    ''' <summary>
    ''' Copies the folder s_path into l_path with the Scripting.FileSystemObject COM object. Errors,
    ''' including a missing source, are ignored.
    ''' </summary>
    Public Sub fol_cop(ByVal s_path, ByVal l_path)

        Dim d_folder As String
        Dim s_folder As String
        Dim TargetFolder As String
        Dim fso As Object

        On Error Resume Next

        fso = CreateObject("Scripting.FileSystemObject")

        d_folder = Right(CStr(l_path), Len(l_path) - InStrRev(l_path, "\"))

        TargetFolder = Replace(l_path, (d_folder), "")

        s_folder = l_path

        fso.CopyFolder(s_path, s_folder)

        fso = Nothing

    End Sub

    ''' <summary>
    ''' Returns the file's last write time for the newer-than comparison in para_EXE.
    ''' </summary>
    Public Function timest_get(ByVal path_d As String)

        On Error Resume Next

        timest_get = System.IO.File.GetLastWriteTime(path_d)

    End Function


End Module
