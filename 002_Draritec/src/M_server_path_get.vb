' Finds and checks the server folder that holds the program files and item lists. server_path_p
' reads the folder from the first line of C:\exact\server_p.ini, or from the form field when ch_m
' is True. It then requires, in order, that the server answers, the folder exists, emf_chk finds
' both executables and sf_chk finds a complete set of CSV lists. Only when all of these pass does
' it return True and set sv_pok.
Option Strict Off
Option Explicit On

Module M_server_path_get

    Public Function server_path_p(ByVal ch_m As Boolean)

        Dim sv_path As String
        Dim path_d As String

        On Error GoTo err

        ' server_p, the return value and sv_pok are cleared first, so any early exit leaves the
        ' path marked as not confirmed.
        server_p = ""

        server_path_p = False
        sv_pok = False

        path_d = "C:\exact\server_p.ini"

        If System.IO.File.Exists(path_d) Then

            Dim objStreamReader As New System.IO.StreamReader(path_d, System.Text.Encoding.Default)
            Dim b_mur_param As String = String.Empty
            Dim a_mur_param As String

            ' Only the first line of the ini file is used, and migi_path then adjusts it.
            b_mur_param = objStreamReader.ReadLine
            objStreamReader.Close()
            server_p = CStr(migi_path(b_mur_param))

            If ch_m = True Then

                sv_path = CStr(migi_path(F_mode.spath.Text))  'フォームの値を使う場合

            Else

                sv_path = server_p

            End If

            If M_Server_hel_chk.Server_ip_chk(paso_nget(sv_path)) = True Then

                If System.IO.Directory.Exists(sv_path) Then 'フォルダーの存在確認

                    ' emf_chk returns an untyped value, hence CBool. Its True argument lets it
                    ' report each missing executable.
                    If CBool(emf_chk(sv_path, True)) Then

                        'サーバー側にkoumoku0～9.csvまたはFkoumoku0～9.csvがあるか確認する
                        If sf_chk(sv_path, True) = True Then

                            server_path_p = True
                            sv_pok = True

                            If ch_m = True Then

                                ' A path typed into the form replaces the ini value only after it
                                ' has passed every check. On failure server_p keeps the ini value.
                                server_p = sv_path

                            End If

                            Exit Function

                        Else

                            Exit Function

                        End If

                    Else

                        Exit Function

                    End If

                Else

                    ' A reachable server whose folder is missing is the only case that shows a
                    ' message here. It shows at most once while sv_err_mes_f stays True, and never
                    ' when main_inie is set. Failures in emf_chk and sf_chk show their own
                    ' messages instead.
                    If Not main_inie And sv_err_mes_f = False Then

                        sv_err_mes_f = True

                        a_mur_param = "サーバーパスを指定したファイル" & path_d & vbCrLf & vbCrLf & "の内容が異常です。" & _
                            vbCrLf & "または、サーバーが異常です。"

                        MsgBox(a_mur_param)

                        Exit Function

                    Else

                        Exit Function

                    End If

                End If

            Else

                Exit Function

            End If

        Else

            Exit Function

        End If

' An error ends the function with a False result.
err:

        On Error Resume Next

    End Function

    ''' <summary>
    ''' Returns True when either koumoku0.csv to koumoku9.csv or Fkoumoku0.csv to Fkoumoku9.csv are
    ''' all present in spath.
    ''' </summary>
    Public Function sf_chk(ByVal spath As String, ByVal msg_f As Boolean)

        Dim mf, sf As Boolean
        Dim i As Integer

        On Error GoTo err

        ' koumoku0～9.csvとFkoumoku0～9.csvの存在を確認する

        i = 0

        ' Each loop stops at the first missing number, so a set counts only when it is complete.
        ' For example, with koumoku0 to koumoku6 present and koumoku7 missing, sf ends False.
        Do

            If System.IO.File.Exists(spath & "\koumoku" & CStr(i) & ".csv") Then
                sf = True
            Else
                sf = False
                Exit Do
            End If

            i = i + 1

        Loop Until i >= 10

        i = 0

        Do

            If System.IO.File.Exists(spath & "\Fkoumoku" & CStr(i) & ".csv") Then
                mf = True
            Else
                mf = False
                Exit Do
            End If

            i = i + 1

        Loop Until i >= 10

        If mf = True Or sf = True Then

            'どちらかが揃っていれば 値 ok にする

            sf_chk = True

        Else

            'どちらも揃っていなければ no にする

            sf_chk = False

            ' The message appears only when msg_f is True and main_inie is also set.
            If msg_f = True Then    '不適合のエラー表示

                If main_inie Then

                    Emsg_t = "エラー！" & spath & "\koumoku0～9.csv または、Fkoumoku0～9.csv のいずれも存在しません。または一部が不足しています。"
                    Exact_mbs = Not emenucl_f
                    Eb_num = 1
                    Call Exact_msgbox()

                End If

            End If

            Exit Function

        End If
        Exit Function

err:

        On Error Resume Next

    End Function


    ''' <summary>
    ''' Returns True only when both draritec.exe and exact_st.exe exist in spath. With msg_f, each
    ''' missing file shows its own box, so up to two can appear.
    ''' </summary>
    Public Function emf_chk(ByVal spath As String, ByVal msg_f As Boolean)

        Dim emf As Boolean
        Dim stf As Boolean

        On Error GoTo err

        '保存先が C:\exact\ などのローカルフォルダーの場合　emf=false と stf=falseになるので判定の必要あり

        If System.IO.File.Exists(spath & "\draritec.exe") Then
            emf = True
        Else
            emf = False
            If msg_f = True Then    '不適合のエラー表示

                Emsg_t = "エラー！" & spath & "\draritec.exe のファイルが存在しません。"
                Exact_mbs = Not emenucl_f
                Eb_num = 1
                Call Exact_msgbox()

            End If
        End If

        If System.IO.File.Exists(spath & "\exact_st.exe") Then
            stf = True
        Else
            stf = False
            If msg_f = True Then    '不適合のエラー表示

                Emsg_t = "エラー！" & spath & "\exact_st.exe のファイルが存在しません。"
                Exact_mbs = Not emenucl_f
                Eb_num = 1
                Call Exact_msgbox()

            End If
        End If

        If emf = True And stf = True Then

            'draritec.exeとexact_st.exeが確認出来れば 値 ok にする
            emf_chk = True

        Else

            emf_chk = False

        End If

        Exit Function

' An error during either check returns False.
err:

        On Error Resume Next

        emf_chk = False

    End Function

End Module
