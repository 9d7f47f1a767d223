''' <summary>
''' Shared helpers for a tray-style menu program. They load settings into module globals, create,
''' back up and read the CSV files behind the main and flexible menus, pick item icons, write status
''' text to F_main_menu and F_fmenu, and pull menu files from a server before rebuilding or
''' restarting. Routines talk mostly through globals: m_menuselect chooses main versus flexible
''' files, F_DataGrid1.L_spath.Text gives the working folder, and Emsg_t, Exact_mbs and Eb_num are
''' set before each Exact_msgbox call, whose answer arrives in Exact_msg. Most routines swallow
''' their own errors, while csv_read_bx and dgone_Ffout rethrow so their callers can report.
''' </summary>
Module M_sub
    ''' <summary>
    ''' Result type of GetFileSystemType. Members start at 1, so the default value 0 matches no
    ''' named member.
    ''' </summary>
    Public Enum FileSystemType
        None = 1
        File = 2
        Directory = 3
    End Enum
    ''' <summary>
    ''' Rebuilds the menu state: the two menu initialisers run first, then pa_nshow writes the
    ''' host-name label, then the status strip text is set. Under On Error Resume Next a failure in
    ''' one step is skipped and the next step still runs. NEW_SERVER_READ calls this last, after the
    ''' server files have been copied down.
    ''' </summary>
    Public Sub menu_main()
        On Error Resume Next
        M_menu.menu_ini()
        M_Fmenu.Fmenu_ini()
        pa_nshow()
        F_main_menu.TSS03.Text = "★モード設定、メニュー編集"
    End Sub
    ''' <summary>
    ''' Returns True when the folder exists and False otherwise; with no declared return type the
    ''' result is an Object. A backslash is appended before the test so the path is checked as a
    ''' folder.
    ''' </summary>
    Public Function fch(ByVal path As String)
        On Error Resume Next

        If System.IO.Directory.Exists(path & "\") = True Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Sets sys_path_sel, the start folder that fol_dia_bak offers, to the local subfolder when
    ''' local_mode is on and to the menu root otherwise. Call it before fol_dia_bak, or the dialog
    ''' opens at whatever sys_path_sel held before.
    ''' </summary>
    Public Sub path_sel()
        On Error Resume Next
        If local_mode Then
            sys_path_sel = "c:\exact\menu\local"
        Else
            sys_path_sel = "c:\exact\menu"
        End If

    End Sub
    ''' <summary>
    ''' Normalises a folder path's trailing backslash and reports on it through the ByRef flags.
    ''' ex_n 1 strips one trailing backslash, ex_n 2 adds one when it is missing, and any other
    ''' value returns the path unchanged. chk_y tells whether the input ended in a backslash, and
    ''' chk_f tells whether the folder exists. Example: C:\m\ with ex_n 1 returns C:\m with chk_y
    ''' True; C:\m with ex_n 2 returns C:\m\ with chk_y False.
    ''' </summary>
    Public Function dara_chk(ByVal path As String, ByVal ex_n As Integer, ByRef chk_f As Boolean, ByRef chk_y As Boolean)
        Dim d_path As String
        On Error GoTo fch_err
        ' Assigned first so that the error handler still returns the input path untouched.
        dara_chk = path
        If Microsoft.VisualBasic.Right(path, 1) = "\" Then

            chk_y = True
            If ex_n = 1 Then
                dara_chk = Microsoft.VisualBasic.Left(path, Len(path) - 1)
            End If
        Else

            chk_y = False
            If ex_n = 2 Then
                dara_chk = path & "\"
            End If
        End If
        ' The existence check works on the path without its trailing backslash, so both spellings
        ' of the same folder give the same chk_f.
        If Microsoft.VisualBasic.Right(path, 1) = "\" Then
            d_path = Microsoft.VisualBasic.Left(path, Len(path) - 1)
        Else
            d_path = path
        End If

        If System.IO.Directory.Exists(d_path & "\") = True Then
            chk_f = True
        Else
            chk_f = False
        End If
        Exit Function
' On an error the function returns whatever dara_chk held, and chk_f or chk_y may be left as the
' caller passed them.
fch_err:
        On Error Resume Next
    End Function
    ''' <summary>
    ''' Makes sure the menu folder and its local subfolder exist, creating each one only when it is
    ''' missing. Errors are ignored, so a failed create leaves the folder absent without any notice.
    ''' </summary>
    Sub f_make()
        On Error Resume Next
        If System.IO.Directory.Exists("c:\exact\menu\") = True Then

        Else

            System.IO.Directory.CreateDirectory("c:\exact\menu\")
        End If

        If System.IO.Directory.Exists("c:\exact\menu\local\") = True Then
        Else

            System.IO.Directory.CreateDirectory("c:\exact\menu\local\")
        End If

    End Sub
    ''' <summary>
    ''' Both helpers read Screen.PrimaryScreen.Bounds, so straight after this call w1_size equals
    ''' w2_size and h1_size equals h2_size. Either helper can also be called alone to refresh only
    ''' its own pair, which leaves the other pair as an earlier snapshot.
    ''' </summary>
    Public Sub kaizoudo()
        On Error Resume Next
        kaizoudo1()
        kaizoudo2()
    End Sub
    ''' <summary>
    ''' Stores the primary screen's full width and height, taskbar area included, in w1_size and
    ''' h1_size.
    ''' </summary>
    Public Sub kaizoudo1()

        On Error Resume Next
        Dim area As Rectangle = Screen.PrimaryScreen.Bounds
        w1_size = area.Width
        h1_size = area.Height

    End Sub
    ''' <summary>
    ''' Takes the same reading as kaizoudo1 but keeps it in the second pair, w2_size and h2_size.
    ''' </summary>
    Public Sub kaizoudo2()
        On Error Resume Next

        Dim area As Rectangle = Screen.PrimaryScreen.Bounds
        w2_size = area.Width
        h2_size = area.Height

    End Sub

    ''' <summary>
    ''' Builds the hint that tells the user where to move the mouse to show the menu, from two
    ''' globals: m_int picks a modifier-key phrase and m_place picks one of eight screen edges or
    ''' corners. The one-line version is returned. When msg_f is True, a differently wrapped version
    ''' is also shown through Exact_msgbox. The result is an Object because no return type is
    ''' declared.
    ''' </summary>
    Public Function m_place_s(ByVal msg_f As Boolean)
        On Error Resume Next
        Dim str_a As String
        Dim str_k As String
        Dim str_b As String
        Dim str_d As String
        str_k = ""
        ' m_int 1, 2 and 3 prefix Alt, Shift and Ctrl, and 0 gives only the opening bracket. Any
        ' other value leaves str_k empty, so the text then lacks its opening bracket. ini_fread
        ' turns a stored 2 into 0, so the Shift phrase is not reached from a freshly loaded
        ' setting.
        Select Case m_int
            Case 1
                str_k = "【 Alt キーを押しながら "
            Case 2
                str_k = "【 Shift キーを押しながら "
            Case 3
                str_k = "【 Ctrl キーを押しながら "

            Case 0
                str_k = "【 "
        End Select

        str_b = ""
        ' m_place 1 to 4 are the top, bottom, right and left edges, and 5 to 8 are the top-left,
        ' top-right, bottom-left and bottom-right corners; ini_fread defaults it to 5. Outside 1
        ' to 8 the position word is empty.
        Select Case m_place
            Case 1
                str_b = "上面"
            Case 2
                str_b = "下面"
            Case 3
                str_b = "右面"
            Case 4
                str_b = "左面"
            Case 5
                str_b = "左上"
            Case 6
                str_b = "右上"
            Case 7
                str_b = "左下"
            Case 8
                str_b = "右下"
        End Select
        ' Example: m_int 3 with m_place 8 gives the heading line, then the Ctrl phrase followed by
        ' the bottom-right position word and the closing bracket.
        str_a = "★Exactメニューを表示するには★" & vbCrLf & str_k & "マウスを画面の　" + str_b + "　】に持って行って下さい。"

        m_place_s = str_a
        ' The shown variant leaves out the modifier-key phrase and breaks the line after the
        ' closing bracket; only this text reaches the message box.
        str_d = "★Exactメニューを表示するには★" & vbCrLf & "マウスを画面の　" + str_b + "　】" + vbCrLf + "に持って行って下さい。"
        If msg_f = True Then
            ' Exact_msgbox takes its input from globals, so Emsg_t, Exact_mbs and Eb_num must be
            ' set before the call. Every message box in this module follows the same three
            ' assignments, with Eb_num 1 for plain notices.
            Emsg_t = str_d
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Call Exact_msgbox()
        End If


    End Function
    ''' <summary>
    ''' Shuts the program down. TopMost is dropped and the tray icon cleared first, then
    ''' Application.Exit and Close run, and End finally terminates the process whatever those two
    ''' did. With Resume Next, a failure in any step does not stop the later steps.
    ''' </summary>
    Public Sub end_pro()
        On Error Resume Next

        F_main_menu.TopMost = False
        ' Clearing the NotifyIcon's Icon takes it off the tray before the process ends.
        F_main_menu.NotifyIcon1.Icon = Nothing
        Application.Exit()

        F_main_menu.Close()
        End
    End Sub
    ''' <summary>
    ''' Detects whether a file is in use by renaming it to name.BK and straight back. Windows
    ''' refuses the rename while another process holds the file open without delete sharing, and
    ''' that exception is reported as True.
    ''' </summary>
    Public Function CheckFileUsing(ByVal vstrFilePath As String) As Boolean
        ' 【機能】
        '   ファイルが開かれているかを返すFunction
        ' 【引数】
        '   vstrFilePath : チェックするファイルの文字列
        ' 【戻り値】
        '   True                : ファイルが開かれている
        '   False               : ファイルが開かれていない

        Dim clsFileInfo As System.IO.FileInfo
        ' The name is saved before the first MoveTo because FileInfo.MoveTo repoints clsFileInfo
        ' at the new path, after which Name would read name.BK.
        Dim stName As String

        clsFileInfo = New System.IO.FileInfo(vstrFilePath)
        stName = clsFileInfo.Name

        ' A missing file cannot be open, so False is returned before any rename is tried.
        If clsFileInfo.Exists = False Then
            Return False

        End If

        Try
            ' The second MoveTo uses the renamed file's DirectoryName and the saved name, which
            ' restores the original path. If the first move succeeds and the second fails, the
            ' file is left as name.BK while True is returned.
            clsFileInfo.MoveTo(System.IO.Path.Combine(clsFileInfo.DirectoryName, clsFileInfo.Name & ".BK"))
            clsFileInfo.MoveTo(System.IO.Path.Combine(clsFileInfo.DirectoryName, stName))

            Return False

        Catch exError As Exception

            ' Every exception lands here, including a name.BK that already exists or a lack of
            ' permission. True therefore means that the round trip failed, not necessarily that
            ' the file is open.
            Return True

        End Try

    End Function
    ''' <summary>
    ''' Cuts mn_od to roughly max_d minus 2 Shift_JIS bytes, measured through LenB. The byte length
    ''' is measured before each character is added, and the loop stops only after the character that
    ''' reaches the threshold has been appended. Example: ABCDEFG with max_d 5 gives a threshold of
    ''' 3; after ABC the measured length is 3, D is still appended, and ABCD is returned. An empty
    ''' input returns an empty string.
    ''' </summary>
    Public Function STRING_BYTE(ByVal mn_od As String, ByVal max_d As Integer)
        On Error Resume Next
        Dim mn_l As Integer
        Dim cnt As Integer
        Dim str1 As String

        str1 = ""
        ' Running to Len rather than Len minus 1 does no harm: Mid past the end returns an empty
        ' string, so the last pass adds nothing.
        For cnt = 0 To Len(mn_od)
            mn_l = LenB(str1)
            str1 = str1 & Mid(mn_od, cnt + 1, 1)
            If mn_l >= max_d - 2 Then
                Exit For
            End If
        Next

        Return str1
    End Function

    ''' <summary>
    ''' Loads the saved settings into module globals through geti, using a default when a key is
    ''' missing. Only m_mousek, m_int, menu_ahide and emenucl_f write their default back with puti;
    ''' t_pos, y_pos, m_hidet, m_place and r_desktopm keep their defaults in memory only. Stored
    ''' text is converted implicitly to each global's type, so a value that cannot be converted
    ''' jumps to E_LP and the settings after it are not loaded.
    ''' </summary>
    Public Sub ini_fread()
        On Error GoTo E_LP

        If geti("m_mousek") = "" Then
            m_mousek = m_mousekd
            puti("m_mousek", m_mousekd)
        Else
            m_mousek = geti("m_mousek")
        End If
        ' A stored 2 is handled like a missing key: m_int becomes 0, and 0 is saved back in place
        ' of the 2.
        If geti("m_int") = "" Or geti("m_int") = "2" Then
            m_int = 0
            puti("m_int", 0)
        Else
            m_int = geti("m_int")
        End If
        If geti("t_pos") = "" Then
            t_pos = t_posd
        Else
            t_pos = geti("t_pos")
        End If
        If geti("y_pos") = "" Then
            y_pos = y_posd
        Else
            y_pos = geti("y_pos")
        End If

        If geti("menu_ahide") = "" Then
            menu_ahide = True
            puti("menu_ahide", True)
        Else
            menu_ahide = geti("menu_ahide")
        End If
        ' m_hidet is in milliseconds and also becomes Timer2's Interval, with a default of 5000,
        ' that is five seconds. A Timer Interval must be above zero, so a stored 0 makes the
        ' assignment throw and lands in E_LP.
        If geti("m_hidet") = "" Then
            m_hidet = 5000
            F_main_menu.Timer2.Interval = 5000
        Else
            m_hidet = geti("m_hidet")
            F_main_menu.Timer2.Interval = m_hidet
        End If

        ' The default is 5, which m_place_s shows as the top-left corner.
        If geti("m_place") = "" Then
            m_place = 5

        Else
            m_place = geti("m_place")

        End If
        If geti("r_desktopm") = "" Then
            r_desktopm = False
        Else
            r_desktopm = geti("r_desktopm")
        End If
        If geti("emenucl_f") = "" Then
            emenucl_f = True
            puti("emenucl_f", True)
        Else
            emenucl_f = geti("emenucl_f")
        End If


        Exit Sub
' Shows a fixed message. Globals set before the failing key keep their new values, and the rest
' keep whatever they held before.
E_LP:
        On Error Resume Next
        MsgBox("Error! ini_fread")

    End Sub
    ''' <summary>
    ''' Keeps the main form open but moves it to y 50000, far below any normal screen, so it cannot
    ''' be seen. Setting StartPosition to Manual makes the Location take effect if the form is shown
    ''' after this.
    ''' </summary>
    Public Sub hide_p()
        On Error Resume Next
        F_main_menu.StartPosition = FormStartPosition.Manual
        F_main_menu.Location = New Point(0, 50000)
    End Sub
    ''' <summary>
    ''' Removes one trailing backslash: C:\a\ becomes C:\a, and C:\a\\ becomes C:\a\ because only
    ''' one is taken. A path without one, including an empty string, is returned unchanged. The
    ''' result is an Object.
    ''' </summary>
    Public Function migi_path(ByVal path_t As String)
        On Error GoTo E_LP

        If Microsoft.VisualBasic.Right(path_t, 1) = "\" Then
            migi_path = Mid(path_t, 1, Len(path_t) - 1)
            Exit Function

        End If
        Return path_t

' Reached only through an error, since the code above always leaves by Exit Function or Return;
' the result is then Nothing.
E_LP:
        On Error Resume Next

    End Function
    ''' <summary>
    ''' Puts the computer name, limited to 8 Shift_JIS bytes, into TSMS as 【name】. MENU_SIZE counts
    ''' the TSMS text, so this label must be set before MENU_SIZE for the width to include it.
    ''' </summary>
    Public Sub pa_nshow()
        On Error GoTo E_LP
        Dim mn_l As Integer
        Dim cnt As Integer
        Dim str1, str2 As String
        Dim max_l As Integer
        Dim hostName As String
        hostName = System.Environment.MachineName
        str1 = ""
        str2 = ""
        max_l = 8
        ' Characters are added while the text so far is under 8 bytes, and the check comes before
        ' each append. Example: WORKSTATION01 gives WORKSTAT. A 2-byte character added at 7 bytes
        ' would give 9 bytes; CutByte with 8 is then applied to the collected text.
        For cnt = 0 To Len(hostName)
            mn_l = LenB(str1)
            If mn_l >= max_l Then
                Exit For
            End If
            str1 = str1 & Mid(hostName, cnt + 1, 1)

        Next
        str2 = "【" & CutByte(str1, 8) & "】"

        F_main_menu.TSMS.Text = str2
        Exit Sub

' Shows a fixed error text, and TSMS keeps its previous text.
E_LP:
        On Error Resume Next
        Call MsgBox("エラー　pa_nshow")


    End Sub
    ''' <summary>
    ''' Estimates the menu width in pixels from the Shift_JIS byte count of the thirteen menu
    ''' labels, at 6 pixels per byte, plus a fixed margin of 6 × 14 × 3 = 252. Example: labels
    ''' totalling 40 bytes give 40 × 6 + 252 = 492. The value is stored in m_sizey and also
    ''' returned.
    ''' </summary>
    Public Function MENU_SIZE()
        On Error Resume Next
        Dim byte_cnt As Integer
        Dim menu_w As Object
        Dim char_w As Integer
        Dim sjis As System.Text.Encoding
        Dim menu_add As Integer
        Dim menu_txt As String
        char_w = 6
        menu_txt = F_main_menu.TSMM.Text & F_main_menu.TSMF.Text & _
            F_main_menu.TSM0.Text & F_main_menu.TSM1.Text & F_main_menu.TSM2.Text & F_main_menu.TSM3.Text & _
            F_main_menu.TSM4.Text & F_main_menu.TSM5.Text & F_main_menu.TSM6.Text & F_main_menu.TSM7.Text & _
            F_main_menu.TSM8.Text & F_main_menu.TSM9.Text & F_main_menu.TSMS.Text

        ' Counting in Shift_JIS makes a full-width character count 2 bytes and so take 12 pixels,
        ' in line with how LenB measures.
        sjis = System.Text.Encoding.GetEncoding("Shift_JIS")
        byte_cnt = sjis.GetByteCount(menu_txt)

        menu_add = char_w * 14 * 3 'メニュー大きさ　special
        menu_w = (byte_cnt * char_w) + menu_add
        m_sizey = menu_w
        Return menu_w
    End Function
    ''' <summary>
    ''' Returns the server name of a UNC path, or an empty string. Example: \\srv\share\menu gives
    ''' srv. A local path such as C:\menu, or an empty string, gives an empty string. For \\srv with
    ''' no further backslash, IndexOf gives -1, Left then raises an error, and E_LP leaves the
    ''' earlier empty result.
    ''' </summary>
    Public Function paso_nget(ByVal path_t As String)
        On Error GoTo E_LP
        paso_nget = ""
        If path_t = "" Then Return ""
        Dim pathl As String
        pathl = Microsoft.VisualBasic.Left(path_t, 2)

        If pathl = "\\" Then
            ' Mid from position 3 drops the two leading backslashes, so the text now starts with
            ' the server name.
            pathl = Mid(path_t, 3, Len(path_t))
            ' Left up to the next backslash leaves just the server name.
            pathl = Microsoft.VisualBasic.Left(pathl, pathl.IndexOf("\"))
            Return pathl
        End If
        Return ""

E_LP:

    End Function
    ''' <summary>
    ''' Opens a folder picker rooted at the Desktop, with C:\ preselected and the new-folder button
    ''' shown. Returns the chosen path, or an empty string on cancel or error.
    ''' </summary>
    Public Function fol_dia()
        On Error GoTo E_LP
        Dim fbd As System.Windows.Forms.FolderBrowserDialog
        fol_dia = ""
        fbd = New System.Windows.Forms.FolderBrowserDialog

        fbd.Description = "フォルダを指定してください。"
        fbd.RootFolder = System.Environment.SpecialFolder.Desktop

        fbd.SelectedPath = "C:\"

        fbd.ShowNewFolderButton = True


        If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            fol_dia = fbd.SelectedPath
        End If

        Exit Function
E_LP:
        On Error Resume Next

    End Function
    ''' <summary>
    ''' Works like fol_dia but is rooted at My Computer and starts at sys_path_sel, which path_sel
    ''' sets. Returns an empty string on cancel or error.
    ''' </summary>
    Public Function fol_dia_bak()
        On Error GoTo E_LP
        fol_dia_bak = ""
        Dim fbd As New System.Windows.Forms.FolderBrowserDialog

        fbd.Description = "フォルダ選択"

        fbd.RootFolder = System.Environment.SpecialFolder.MyComputer

        fbd.SelectedPath = sys_path_sel

        If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            fol_dia_bak = fbd.SelectedPath

        End If

        fbd.Dispose()

        Exit Function
E_LP:
        On Error Resume Next

    End Function


    ''' <summary>
    ''' Returns True only when all ten item files 0 to 9 exist in path: koumoku for k_d 1 and
    ''' Fkoumoku for k_d 2. It returns False at the first missing file. Any other k_d leaves each
    ''' name Nothing, File.Exists returns False for it, and the result is False.
    ''' </summary>
    Public Function csv_k(ByVal path As String, ByVal k_d As Integer)
        On Error GoTo E_LP
        Dim nn As Integer
        Dim sss(9) As String
        csv_k = True
        For nn = 0 To 9
            If k_d = 1 Then
                sss(nn) = path & "\koumoku" & nn & ".csv"

            End If
            If k_d = 2 Then
                sss(nn) = path & "\Fkoumoku" & nn & ".csv"

            End If
            If System.IO.File.Exists(sss(nn)) Then

            Else

                csv_k = False
                Exit Function
            End If
        Next

        Exit Function
E_LP:
        On Error Resume Next

    End Function
    ''' <summary>
    ''' Wraps csv_k and, when the files are incomplete, explains why through Exact_msgbox. chk_m 1
    ''' and 2 name the missing file set. Any other value makes csv_k fail and produces a
    ''' parameter-error notice. Returns True or False.
    ''' </summary>
    Public Function csv_k_mes(ByVal path As String, ByVal chk_m As Integer)
        On Error GoTo E_LP
        ' On success the function returns at once without any message.
        If csv_k(path, chk_m) = True Then csv_k_mes = True : Exit Function
        If chk_m = 1 Then
            Emsg_t = "このフォルダには、koumoku0.csv～koumoku9.csvのファイルが全て、または一部存在しません。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Call Exact_msgbox()

        ElseIf chk_m = 2 Then
            Emsg_t = "このフォルダには、Fkoumoku0.csv～Fkoumoku9.csvのファイルが全て、または一部存在しません。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Call Exact_msgbox()


        Else
            Emsg_t = "csvファイルチェックエラー　パラメータが違います。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Call Exact_msgbox()
        End If
        csv_k_mes = False

        Exit Function
E_LP:
        On Error Resume Next
    End Function
    ''' <summary>
    ''' Writes the category file, bunrui.csv for k_d 1 and Fbunrui.csv for any other value, as ten
    ''' empty lines in Shift_JIS. When fch is True an existing file is left alone; otherwise it is
    ''' overwritten. Ten lines match the ten entries that lb_add lists and dgone_Ffout writes.
    ''' Inside this Sub the parameter fch hides the fch function.
    ''' </summary>
    Public Sub csv_Fmake(ByVal path As String, ByVal k_d As Integer, ByVal fch As Boolean)
        On Error GoTo E_lp
        '項目名,メモ,実行ファイルパス, ローカルパス(実行ファイルパス, 起動メッセージ有 :0,無:1), サーバーパス(起動メッセージ有:0,無:1),コピーファイル1,コピーファイル2,コピーファイル3

        Dim sss(9) As String
        Dim fname As String

        If k_d = 1 Then

            fname = path & "\bunrui.csv"
        Else
            fname = path & "\Fbunrui.csv"
        End If


        If fch = True Then
            If System.IO.File.Exists(fname) Then
                Exit Sub
            End If

        End If

        ' The second argument, False, means overwrite rather than append.
        Using file As New System.IO.StreamWriter(fname,
        False, System.Text.Encoding.GetEncoding("shift_jis"))
            With file
                .WriteLine("")
                .WriteLine("")
                .WriteLine("")
                .WriteLine("")
                .WriteLine("")
                .WriteLine("")
                .WriteLine("")
                .WriteLine("")
                .WriteLine("")
                .WriteLine("")

            End With
        End Using
        Exit Sub
E_LP:
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Creates the ten item files for a menu, koumoku0 to 9 for k_d 1 and Fkoumoku0 to 9 otherwise,
    ''' each with the header line and twenty blank rows. An error on one file jumps to nexk, so the
    ''' files after it are not created.
    ''' </summary>
    Public Sub csv_make(ByVal path As String, ByVal k_d As Integer, ByVal dir_chk As Boolean)
        On Error GoTo nexk
        Dim str_a As String
        Dim nn, kx As Integer
        Dim sss(9) As String
        '項目名,メモ,実行ファイルパス, ローカルパス(実行ファイルパス, 起動メッセージ有 :0,無:1), サーバーパス(起動メッセージ有:0,無:1),コピーファイル1,コピーファイル2,コピーファイル3
        str_a = "項目名,メモ,Reserved,実行ファイルパス,エラーメッセージ,Reserved,バージョンアップメッセージ有無(有:1),サーバーパス,ローカルパス(実行ファイルパス,実行ファイル名,コピーファイル1,コピーファイル2,コピーファイル3"

        For nn = 0 To 9
            If k_d = 1 Then
                sss(nn) = path & "\koumoku" & nn & ".csv"
            Else
                sss(nn) = path & "\Fkoumoku" & nn & ".csv"
            End If
            ' With dir_chk True, existing files are kept and only missing ones are written.
            If dir_chk = True Then
                If System.IO.File.Exists(sss(nn)) Then
                    Continue For
                End If
            End If
            Using file As New System.IO.StreamWriter(sss(nn),
            False, System.Text.Encoding.GetEncoding("shift_jis"))

                With file
                    ' The header names 13 fields, and the 12 commas of each blank row give the
                    ' same 13 empty fields, so the columns line up.
                    .WriteLine(str_a)
                    ' Twenty rows, matching the twenty item slots per category, 0 to 19, that
                    ' icon_set walks.
                    For kx = 0 To 19
                        .WriteLine(",,,,,,,,,,,,")
                    Next
                End With
            End Using
        Next

        Exit Sub
nexk:
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Writes one item file for menu number men_n and always overwrites it with the header and
    ''' twenty blank rows. men_n is not limited to 0 to 9: 12 writes koumoku12.csv.
    ''' </summary>
    Public Sub csv_make1(ByVal path As String, ByVal k_d As Integer, ByVal men_n As Integer)
        On Error GoTo E_LP
        Dim str_a As String
        Dim kx As Integer
        Dim sss(9) As String
        Dim fname As String
        '項目名,メモ,実行ファイルパス, ローカルパス(実行ファイルパス, 起動メッセージ有 :0,無:1), サーバーパス(起動メッセージ有:0,無:1),コピーファイル1,コピーファイル2,コピーファイル3
        str_a = "項目名,メモ,Reserved,実行ファイルパス,エラーメッセージ,Reserved,バージョンアップメッセージ有無(有:1),サーバーパス,ローカルパス(実行ファイルパス,実行ファイル名,コピーファイル1,コピーファイル2,コピーファイル3"

        If k_d = 1 Then
            fname = path & "\koumoku" & men_n & ".csv"
        Else
            fname = path & "\Fkoumoku" & men_n & ".csv"
        End If


        Using file As New System.IO.StreamWriter(fname,
        False, System.Text.Encoding.GetEncoding("shift_jis"))

            With file
                .WriteLine(str_a)
                For kx = 0 To 19
                    .WriteLine(",,,,,,,,,,,,")
                Next
            End With
        End Using

        Exit Sub
E_LP:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Returns the backup folder, which is the working folder in L_spath plus \bak. Both branches
    ''' give the same path, so m_menuselect does not change it. Callers append further names to the
    ''' result.
    ''' </summary>
    Public Function F_BAK()
        On Error GoTo E_LP

        If m_menuselect Then
            Return F_DataGrid1.L_spath.Text & "\bak"
        End If
        Return F_DataGrid1.L_spath.Text & "\bak"

E_LP:
        On Error Resume Next

    End Function
    ''' <summary>
    ''' Copies the category file into the backup folder: bunrui.csv for k_d 1, Fbunrui.csv for k_d
    ''' 2, and nothing for any other value. File.Copy fails when the bak folder does not exist, this
    ''' routine does not create it, and that error sets the result to False.
    ''' </summary>
    Public Function csv_Fback(ByVal k_d As Integer)
        On Error GoTo E_LP
        Dim nn As Integer
        csv_Fback = True
        For nn = 0 To 9
            If k_d = 1 Then
                ' Overwrite is True, so an earlier backup with the same name is replaced.
                System.IO.File.Copy(F_DataGrid1.L_spath.Text & "\bunrui.csv", F_BAK() & "\" & "bunrui.csv", True)
            End If
            If k_d = 2 Then
                System.IO.File.Copy(F_DataGrid1.L_spath.Text & "\Fbunrui.csv", F_BAK() & "\" & "Fbunrui.csv", True)
            End If
        Next
        Exit Function
E_LP:
        On Error Resume Next
        csv_Fback = False
    End Function
    ''' <summary>
    ''' Entry point used with the main form: it closes the editor, reloads both category files into
    ''' arrCsvData_b, and refills the list. Reading comes before lb_add so the list shows the fresh
    ''' text. A read failure rethrown by csv_read_bx lands in E_LP and shows the
    ''' reload-or-initialise message.
    ''' </summary>
    Public Sub csv_read_main_b()
        On Error GoTo E_LP
        'メインフォーム使用時
        F_menu_edit.Close()
        Call csv_read_b()
        Call lb_add()

        Exit Sub
E_LP:
        On Error Resume Next
        Emsg_t = "分類csvデータ読込エラー！パス設定等を修正して再度読込実行して下さい。" & vbCrLf & _
            "または、初期化ボタンを押すと、空のcsvファイルを作成する事も出来ます。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Call Exact_msgbox()
    End Sub
    ''' <summary>
    ''' Fills row 0 of arrCsvData_b from bunrui.csv and row 1 from Fbunrui.csv. There is no handler
    ''' here, so an exception from the first read stops the second one and passes to the caller.
    ''' </summary>
    Public Sub csv_read_b()
        csv_read_bx(F_DataGrid1.L_spath.Text & "\bunrui.csv", 0)
        csv_read_bx(F_DataGrid1.L_spath.Text & "\Fbunrui.csv", 1)
    End Sub
    ''' <summary>
    ''' Refills LB_bunrui with the ten category names of the selected menu: row 0 of arrCsvData_b
    ''' for the main menu and row 1 for the flexible one.
    ''' </summary>
    Public Sub lb_add()
        On Error GoTo E_LP
        Dim nx, hfx As Integer

        If m_menuselect Then
            hfx = 0
        Else
            hfx = 1
        End If

        F_DataGrid1.LB_bunrui.Items.Clear()
        ' Entries are labelled 001, 101, 201 … 901, that is nx × 100 + 1, so nx 3 gives 301
        ' followed by the fourth name. These labels equal the first item code of each category
        ' from no_conv.
        F_DataGrid1.LB_bunrui.Items.Add("001: " & arrCsvData_b(hfx, 0))
        For nx = 1 To 9

            F_DataGrid1.LB_bunrui.Items.Add(CStr(nx * 100 + 1) & ": " & arrCsvData_b(hfx, nx))
        Next


        Exit Sub
E_LP:
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Reads every line of path_d into arrCsvData_b(h, 0), (h, 1) and onwards. Entries past the
    ''' last line keep their previous contents. The file is decoded with the system default ANSI
    ''' encoding, while the writers here use Shift_JIS, so the two agree only where that default is
    ''' Shift_JIS. A line beyond the array's bound raises an error like any other failure.
    ''' </summary>
    Public Sub csv_read_bx(ByVal path_d As String, ByVal h As Integer)
        Dim cnt As Integer


        On Error GoTo E_LP

        Dim objReader = New System.IO.StreamReader(path_d, System.Text.Encoding.Default)
        Dim strStream As String = String.Empty

        '1行ずつ読み込む
        While objReader.Peek() >= 0
            strStream = objReader.ReadLine()
            ' cnt starts at 0 by default, so the first line lands in column 0.
            arrCsvData_b(h, cnt) = strStream
            cnt = cnt + 1

        End While

        objReader.Close()


        Exit Sub
E_LP:
        ' The reader is closed before the error is rethrown so the file is not left locked.
        ' Err.GetException turns the On Error state back into an exception for the caller's
        ' handler.
        If objReader IsNot Nothing Then objReader.Close()
        Throw Err.GetException()

    End Sub
    ''' <summary>
    ''' Returns the working folder from L_spath; both branches give the same value.
    ''' </summary>
    Public Function F_main()
        On Error GoTo E_LP

        If m_menuselect Then
            Return F_DataGrid1.L_spath.Text
        End If
        Return F_DataGrid1.L_spath.Text

E_LP:
        On Error Resume Next

    End Function
    ''' <summary>
    ''' Writes the ten entries bunrui_d_tmp(H, 0) to (H, 9), one per line, over PATH_D, which
    ''' produces the category-file format that csv_read_bx reads back line by line. On failure the
    ''' stream is closed if it was created, and the error is rethrown to the caller.
    ''' </summary>
    Public Sub dgone_Ffout(ByVal PATH_D As String, ByVal H As Integer)
        On Error GoTo E_LP
        Dim j As Integer
        Dim myStream As New System.IO.StreamWriter(PATH_D, False, System.Text.Encoding.GetEncoding("SHIFT-JIS"))

        For j = 0 To 9
            'ファイルに書く
            myStream.WriteLine(bunrui_d_tmp(H, j))
        Next
        myStream.Close()
        Exit Sub
E_LP:
        ' myStream is Nothing when the constructor itself failed, so it is checked before Close.
        If myStream IsNot Nothing Then myStream.Close()
        Throw Err.GetException()

    End Sub
    ''' <summary>
    ''' Backs up the selected menu's category file and its ten item files into the bak folder, after
    ''' showing the selection and asking for confirmation. The only value ever assigned to the
    ''' result is False. A failure at any copy shows the error notice, and files copied before it
    ''' stay in bak.
    ''' </summary>
    Public Function backup_ex()
        On Error GoTo E_LP
        Dim fx As Integer
        Dim str_a As String
        Dim str_b As String
        str_a = ""
        str_b = ""
        ' The bak folder is created first so the File.Copy calls below have a target.
        If System.IO.Directory.Exists(F_BAK()) Then

        Else

            System.IO.Directory.CreateDirectory(F_BAK() & "\")
        End If

        backup_ex = False
        ' sel_msg first shows which menu and path are selected; the question is then asked with
        ' Eb_num 2.
        Call sel_msg()
        Emsg_t = "現在のcsvファイルをバックアップしますか？"
        Exact_mbs = Not emenucl_f
        Eb_num = 2

        Call Exact_msgbox()
        ' An answer of 2 cancels without copying anything.
        If Exact_msg = 2 Then Exit Function

        If m_menuselect Then
            str_a = F_BAK() & "\" & "bunrui.csv"
            System.IO.File.Copy(F_DataGrid1.L_spath.Text & "\bunrui.csv", F_BAK() & "\" & "bunrui.csv", True)
        Else
            str_a = F_BAK() & "\" & "Fbunrui.csv"
            System.IO.File.Copy(F_DataGrid1.L_spath.Text & "\Fbunrui.csv", F_BAK() & "\" & "Fbunrui.csv", True)
        End If
        For fx = 0 To 9
            If m_menuselect Then
                ' str_b only names the file range for the closing message and is not a real path.
                str_b = F_BAK() & "\" & "koumoku0.csv～9"
                System.IO.File.Copy(F_DataGrid1.L_spath.Text & "\koumoku" & CStr(fx) & ".csv", F_BAK() & "\" & "koumoku" & CStr(fx) & ".csv", True)
            Else
                str_b = F_BAK() & "\" & "Fkoumoku0.csv～9"
                ' The flexible names are spelled fkoumoku here. Windows file names ignore case, so
                ' these are the same files that csv_make creates as Fkoumoku.
                System.IO.File.Copy(F_DataGrid1.L_spath.Text & "\fkoumoku" & CStr(fx) & ".csv", F_BAK() & "\" & "fkoumoku" & CStr(fx) & ".csv", True)
            End If
        Next
        Emsg_t = str_a & vbCrLf & str_b & vbCrLf & "をバックアップしました。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Call Exact_msgbox()

        Exit Function
E_LP:
        On Error Resume Next
        Emsg_t = "エラー！csvファイルが存在しないか、バックアップエラーしました。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Call Exact_msgbox()

    End Function
    ''' <summary>
    ''' Shows, as a notice, which menu is selected and its path from L_spath. Returns an empty
    ''' string.
    ''' </summary>
    Public Function sel_msg()
        On Error GoTo E_LP
        Dim str_a As String
        str_a = ""
        sel_msg = ""

        If m_menuselect Then
            str_a = "現在メインメニューが選択されています。" & vbCrLf & "パスは、" & F_DataGrid1.L_spath.Text & " です。"
        Else
            str_a = "現在フレキシブルメニューが選択されています。" & vbCrLf & "パスは、" & F_DataGrid1.L_spath.Text & " です。"
        End If
        Emsg_t = str_a
        Exact_mbs = Not emenucl_f
        Eb_num = 1

        Call Exact_msgbox()

        Exit Function
E_LP:
        On Error Resume Next

    End Function
    ''' <summary>
    ''' Shows a fixed warning with the standard MsgBox instead of Exact_msgbox, so emenucl_f and
    ''' Eb_num play no part. Returns an empty string.
    ''' </summary>
    Public Function sel_msg_l()
        On Error GoTo E_LP
        Dim str_a As String
        str_a = ""
        sel_msg_l = ""
        str_a = "注意！ローカルの規定フォルダを指定した場合は、運転モードによりメニュー編集を行っても、サーバーからメニューが上書きされる可能性があります。" _
            & vbCrLf & "・　サーバーにメインメニューとフレキシブルメニューのファイルを置いているかどうかに関係します。" & vbCrLf & _
            "サーバーにメニューを置いている場合は、サーバーからメニューファイルを上書きします。"
        MsgBox(str_a)

        Exit Function
E_LP:
        On Error Resume Next

    End Function
    ''' <summary>
    ''' Turns a flat item number into a three-digit menu code: the category is no_d \ 20, and the
    ''' code is category × 100 plus the position within it plus 1. Example: 45 gives 45 \ 20 = 2 and
    ''' 2 × 100 + 5 + 1 = 206, returned as 206; 0 gives 001 and 19 gives 020. PadLeft never
    ''' shortens, so 200 gives 1001.
    ''' </summary>
    Public Function no_conv(ByVal no_d As Integer)
        'メニューキー変換（3バイト）○○○
        On Error GoTo E_LP
        Dim m_dat0, m_dat1 As Integer
        Dim m_dat2, m_dat3 As String

        m_dat0 = no_d \ 20
        m_dat1 = ((m_dat0 * 100) + (no_d Mod 20)) + 1
        m_dat2 = CStr(m_dat1)
        m_dat3 = m_dat2.PadLeft(3, "0"c)

        no_conv = m_dat3

        Exit Function
E_LP:
        On Error Resume Next
    End Function
    ''' <summary>
    ''' Picks the icon file for one menu item from its type code. mode_f chooses between the two
    ''' table sets, koumoku_di and Fkoumoku_di when True or koumoku_dil and Fkoumoku_dil when False,
    ''' and ff chooses the koumoku table over the Fkoumoku one. Codes 1 and 2 give file.bmp, 3 gives
    ''' exact.bmp, 4 gives ie.bmp, 5 gives zip.bmp and 6 gives fol.bmp; anything else keeps
    ''' spare.bmp.
    ''' </summary>
    Public Function ipath(ByVal mode_f As Boolean, ByVal ff As Boolean, ByVal bun_n As Integer, ByVal kou_n As Integer)
        On Error Resume Next
        Dim str_a As String
        ' str_a starts as the spare icon and is only ever replaced by other paths, so the result
        ' is never empty. Under Resume Next an index error just keeps the path chosen so far.
        str_a = "C:\exact\menu\ICON\spare.bmp"
        If mode_f Then
            If ff Then
                If koumoku_di(bun_n, kou_n) = 1 Or koumoku_di(bun_n, kou_n) = 2 Then
                    str_a = "C:\exact\menu\ICON\file.bmp"
                End If
                If koumoku_di(bun_n, kou_n) = 3 Then
                    str_a = "C:\exact\menu\ICON\exact.bmp"
                End If
                If koumoku_di(bun_n, kou_n) = 4 Then
                    str_a = "C:\exact\menu\ICON\ie.bmp"
                End If
                If koumoku_di(bun_n, kou_n) = 5 Then
                    str_a = "C:\exact\menu\ICON\zip.bmp"
                End If
                If koumoku_di(bun_n, kou_n) = 6 Then
                    str_a = "C:\exact\menu\ICON\fol.bmp"
                End If
            Else
                If Fkoumoku_di(bun_n, kou_n) = 1 Or Fkoumoku_di(bun_n, kou_n) = 2 Then
                    str_a = "C:\exact\menu\ICON\file.bmp"
                End If
                If Fkoumoku_di(bun_n, kou_n) = 3 Then
                    str_a = "C:\exact\menu\ICON\exact.bmp"
                End If
                If Fkoumoku_di(bun_n, kou_n) = 4 Then
                    str_a = "C:\exact\menu\ICON\ie.bmp"
                End If
                If Fkoumoku_di(bun_n, kou_n) = 5 Then
                    str_a = "C:\exact\menu\ICON\zip.bmp"
                End If
                If Fkoumoku_di(bun_n, kou_n) = 6 Then
                    str_a = "C:\exact\menu\ICON\fol.bmp"
                End If
            End If
        Else
            If ff Then
                If koumoku_dil(bun_n, kou_n) = 1 Or koumoku_dil(bun_n, kou_n) = 2 Then
                    str_a = "C:\exact\menu\ICON\file.bmp"
                End If
                If koumoku_dil(bun_n, kou_n) = 3 Then
                    str_a = "C:\exact\menu\ICON\exact.bmp"
                End If
                If koumoku_dil(bun_n, kou_n) = 4 Then
                    str_a = "C:\exact\menu\ICON\ie.bmp"
                End If
                If koumoku_dil(bun_n, kou_n) = 5 Then
                    str_a = "C:\exact\menu\ICON\zip.bmp"
                End If
                If koumoku_dil(bun_n, kou_n) = 6 Then
                    str_a = "C:\exact\menu\ICON\fol.bmp"
                End If
            Else
                If Fkoumoku_dil(bun_n, kou_n) = 1 Or Fkoumoku_dil(bun_n, kou_n) = 2 Then
                    str_a = "C:\exact\menu\ICON\file.bmp"
                End If
                If Fkoumoku_dil(bun_n, kou_n) = 3 Then
                    str_a = "C:\exact\menu\ICON\exact.bmp"
                End If
                If Fkoumoku_dil(bun_n, kou_n) = 4 Then
                    str_a = "C:\exact\menu\ICON\ie.bmp"
                End If
                If Fkoumoku_dil(bun_n, kou_n) = 5 Then
                    str_a = "C:\exact\menu\ICON\zip.bmp"
                End If
                If Fkoumoku_dil(bun_n, kou_n) = 6 Then
                    str_a = "C:\exact\menu\ICON\fol.bmp"
                End If

            End If

        End If

        Return str_a
    End Function
    ''' <summary>
    ''' Loads icons for every main-menu button, 10 categories × 20 items, from ipath into TS000 to
    ''' TS919. A button's name is TS, then the category digit, then the two-digit item, so category
    ''' 3 item 14 goes to TS314. When ff is False nothing is done.
    ''' </summary>
    Public Sub icon_set(ByVal mode_f As Boolean, ByVal ff As Boolean)
        On Error Resume Next
        Dim str_a As String
        ' Image.FromFile failures, such as a missing bmp, are skipped by Resume Next and leave
        ' that button's previous image.
        If ff = True Then
            str_a = ipath(mode_f, True, 0, 0)
            If str_a <> "" Then F_main_menu.TS000.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 1)
            If str_a <> "" Then F_main_menu.TS001.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 2)
            If str_a <> "" Then F_main_menu.TS002.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 3)
            If str_a <> "" Then F_main_menu.TS003.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 4)
            If str_a <> "" Then F_main_menu.TS004.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 5)
            If str_a <> "" Then F_main_menu.TS005.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 6)
            If str_a <> "" Then F_main_menu.TS006.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 7)
            If str_a <> "" Then F_main_menu.TS007.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 8)
            If str_a <> "" Then F_main_menu.TS008.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 9)
            If str_a <> "" Then F_main_menu.TS009.Image = System.Drawing.Image.FromFile(str_a)

            ' Items 10 to 19 continue the same pattern. Each button is addressed by its field
            ' name, so a new button needs its own pair of lines.
            str_a = ipath(mode_f, True, 0, 10)
            If str_a <> "" Then F_main_menu.TS010.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 11)
            If str_a <> "" Then F_main_menu.TS011.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 12)
            If str_a <> "" Then F_main_menu.TS012.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 13)
            If str_a <> "" Then F_main_menu.TS013.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 14)
            If str_a <> "" Then F_main_menu.TS014.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 15)
            If str_a <> "" Then F_main_menu.TS015.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 16)
            If str_a <> "" Then F_main_menu.TS016.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 17)
            If str_a <> "" Then F_main_menu.TS017.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 18)
            If str_a <> "" Then F_main_menu.TS018.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 0, 19)
            If str_a <> "" Then F_main_menu.TS019.Image = System.Drawing.Image.FromFile(str_a)

            ' Category 1 repeats the same twenty lines with TS1xx, and categories 2 to 9 follow
            ' below in order.
            str_a = ipath(mode_f, True, 1, 0)
            If str_a <> "" Then F_main_menu.TS100.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 1)
            If str_a <> "" Then F_main_menu.TS101.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 2)
            If str_a <> "" Then F_main_menu.TS102.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 3)
            If str_a <> "" Then F_main_menu.TS103.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 4)
            If str_a <> "" Then F_main_menu.TS104.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 5)
            If str_a <> "" Then F_main_menu.TS105.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 6)
            If str_a <> "" Then F_main_menu.TS106.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 7)
            If str_a <> "" Then F_main_menu.TS107.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 8)
            If str_a <> "" Then F_main_menu.TS108.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 9)
            If str_a <> "" Then F_main_menu.TS109.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 1, 10)
            If str_a <> "" Then F_main_menu.TS110.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 11)
            If str_a <> "" Then F_main_menu.TS111.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 12)
            If str_a <> "" Then F_main_menu.TS112.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 13)
            If str_a <> "" Then F_main_menu.TS113.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 14)
            If str_a <> "" Then F_main_menu.TS114.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 15)
            If str_a <> "" Then F_main_menu.TS115.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 16)
            If str_a <> "" Then F_main_menu.TS116.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 17)
            If str_a <> "" Then F_main_menu.TS117.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 18)
            If str_a <> "" Then F_main_menu.TS118.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 1, 19)
            If str_a <> "" Then F_main_menu.TS119.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 2, 0)
            If str_a <> "" Then F_main_menu.TS200.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 1)
            If str_a <> "" Then F_main_menu.TS201.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 2)
            If str_a <> "" Then F_main_menu.TS202.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 3)
            If str_a <> "" Then F_main_menu.TS203.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 4)
            If str_a <> "" Then F_main_menu.TS204.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 5)
            If str_a <> "" Then F_main_menu.TS205.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 6)
            If str_a <> "" Then F_main_menu.TS206.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 7)
            If str_a <> "" Then F_main_menu.TS207.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 8)
            If str_a <> "" Then F_main_menu.TS208.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 9)
            If str_a <> "" Then F_main_menu.TS209.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 2, 10)
            If str_a <> "" Then F_main_menu.TS210.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 11)
            If str_a <> "" Then F_main_menu.TS211.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 12)
            If str_a <> "" Then F_main_menu.TS212.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 13)
            If str_a <> "" Then F_main_menu.TS213.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 14)
            If str_a <> "" Then F_main_menu.TS214.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 15)
            If str_a <> "" Then F_main_menu.TS215.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 16)
            If str_a <> "" Then F_main_menu.TS216.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 17)
            If str_a <> "" Then F_main_menu.TS217.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 18)
            If str_a <> "" Then F_main_menu.TS218.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 2, 19)
            If str_a <> "" Then F_main_menu.TS219.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 3, 0)
            If str_a <> "" Then F_main_menu.TS300.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 1)
            If str_a <> "" Then F_main_menu.TS301.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 2)
            If str_a <> "" Then F_main_menu.TS302.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 3)
            If str_a <> "" Then F_main_menu.TS303.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 4)
            If str_a <> "" Then F_main_menu.TS304.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 5)
            If str_a <> "" Then F_main_menu.TS305.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 6)
            If str_a <> "" Then F_main_menu.TS306.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 7)
            If str_a <> "" Then F_main_menu.TS307.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 8)
            If str_a <> "" Then F_main_menu.TS308.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 9)
            If str_a <> "" Then F_main_menu.TS309.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 3, 10)
            If str_a <> "" Then F_main_menu.TS310.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 11)
            If str_a <> "" Then F_main_menu.TS311.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 12)
            If str_a <> "" Then F_main_menu.TS312.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 13)
            If str_a <> "" Then F_main_menu.TS313.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 14)
            If str_a <> "" Then F_main_menu.TS314.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 15)
            If str_a <> "" Then F_main_menu.TS315.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 16)
            If str_a <> "" Then F_main_menu.TS316.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 17)
            If str_a <> "" Then F_main_menu.TS317.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 18)
            If str_a <> "" Then F_main_menu.TS318.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 3, 19)
            If str_a <> "" Then F_main_menu.TS319.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 4, 0)
            If str_a <> "" Then F_main_menu.TS400.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 1)
            If str_a <> "" Then F_main_menu.TS401.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 2)
            If str_a <> "" Then F_main_menu.TS402.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 3)
            If str_a <> "" Then F_main_menu.TS403.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 4)
            If str_a <> "" Then F_main_menu.TS404.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 5)
            If str_a <> "" Then F_main_menu.TS405.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 6)
            If str_a <> "" Then F_main_menu.TS406.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 7)
            If str_a <> "" Then F_main_menu.TS407.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 8)
            If str_a <> "" Then F_main_menu.TS408.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 9)
            If str_a <> "" Then F_main_menu.TS409.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 4, 10)
            If str_a <> "" Then F_main_menu.TS410.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 11)
            If str_a <> "" Then F_main_menu.TS411.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 12)
            If str_a <> "" Then F_main_menu.TS412.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 13)
            If str_a <> "" Then F_main_menu.TS413.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 14)
            If str_a <> "" Then F_main_menu.TS414.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 15)
            If str_a <> "" Then F_main_menu.TS415.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 16)
            If str_a <> "" Then F_main_menu.TS416.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 17)
            If str_a <> "" Then F_main_menu.TS417.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 18)
            If str_a <> "" Then F_main_menu.TS418.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 4, 19)
            If str_a <> "" Then F_main_menu.TS419.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 5, 0)
            If str_a <> "" Then F_main_menu.TS500.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 1)
            If str_a <> "" Then F_main_menu.TS501.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 2)
            If str_a <> "" Then F_main_menu.TS502.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 3)
            If str_a <> "" Then F_main_menu.TS503.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 4)
            If str_a <> "" Then F_main_menu.TS504.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 5)
            If str_a <> "" Then F_main_menu.TS505.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 6)
            If str_a <> "" Then F_main_menu.TS506.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 7)
            If str_a <> "" Then F_main_menu.TS507.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 8)
            If str_a <> "" Then F_main_menu.TS508.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 9)
            If str_a <> "" Then F_main_menu.TS509.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 5, 10)
            If str_a <> "" Then F_main_menu.TS510.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 11)
            If str_a <> "" Then F_main_menu.TS511.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 12)
            If str_a <> "" Then F_main_menu.TS512.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 13)
            If str_a <> "" Then F_main_menu.TS513.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 14)
            If str_a <> "" Then F_main_menu.TS514.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 15)
            If str_a <> "" Then F_main_menu.TS515.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 16)
            If str_a <> "" Then F_main_menu.TS516.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 17)
            If str_a <> "" Then F_main_menu.TS517.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 18)
            If str_a <> "" Then F_main_menu.TS518.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 5, 19)
            If str_a <> "" Then F_main_menu.TS519.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 6, 0)
            If str_a <> "" Then F_main_menu.TS600.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 1)
            If str_a <> "" Then F_main_menu.TS601.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 2)
            If str_a <> "" Then F_main_menu.TS602.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 3)
            If str_a <> "" Then F_main_menu.TS603.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 4)
            If str_a <> "" Then F_main_menu.TS604.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 5)
            If str_a <> "" Then F_main_menu.TS605.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 6)
            If str_a <> "" Then F_main_menu.TS606.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 7)
            If str_a <> "" Then F_main_menu.TS607.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 8)
            If str_a <> "" Then F_main_menu.TS608.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 9)
            If str_a <> "" Then F_main_menu.TS609.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 6, 10)
            If str_a <> "" Then F_main_menu.TS610.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 11)
            If str_a <> "" Then F_main_menu.TS611.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 12)
            If str_a <> "" Then F_main_menu.TS612.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 13)
            If str_a <> "" Then F_main_menu.TS613.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 14)
            If str_a <> "" Then F_main_menu.TS614.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 15)
            If str_a <> "" Then F_main_menu.TS615.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 16)
            If str_a <> "" Then F_main_menu.TS616.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 17)
            If str_a <> "" Then F_main_menu.TS617.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 18)
            If str_a <> "" Then F_main_menu.TS618.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 6, 19)
            If str_a <> "" Then F_main_menu.TS619.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 7, 0)
            If str_a <> "" Then F_main_menu.TS700.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 1)
            If str_a <> "" Then F_main_menu.TS701.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 2)
            If str_a <> "" Then F_main_menu.TS702.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 3)
            If str_a <> "" Then F_main_menu.TS703.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 4)
            If str_a <> "" Then F_main_menu.TS704.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 5)
            If str_a <> "" Then F_main_menu.TS705.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 6)
            If str_a <> "" Then F_main_menu.TS706.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 7)
            If str_a <> "" Then F_main_menu.TS707.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 8)
            If str_a <> "" Then F_main_menu.TS708.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 9)
            If str_a <> "" Then F_main_menu.TS709.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 7, 10)
            If str_a <> "" Then F_main_menu.TS710.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 11)
            If str_a <> "" Then F_main_menu.TS711.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 12)
            If str_a <> "" Then F_main_menu.TS712.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 13)
            If str_a <> "" Then F_main_menu.TS713.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 14)
            If str_a <> "" Then F_main_menu.TS714.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 15)
            If str_a <> "" Then F_main_menu.TS715.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 16)
            If str_a <> "" Then F_main_menu.TS716.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 17)
            If str_a <> "" Then F_main_menu.TS717.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 18)
            If str_a <> "" Then F_main_menu.TS718.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 7, 19)
            If str_a <> "" Then F_main_menu.TS719.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 8, 0)
            If str_a <> "" Then F_main_menu.TS800.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 1)
            If str_a <> "" Then F_main_menu.TS801.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 2)
            If str_a <> "" Then F_main_menu.TS802.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 3)
            If str_a <> "" Then F_main_menu.TS803.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 4)
            If str_a <> "" Then F_main_menu.TS804.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 5)
            If str_a <> "" Then F_main_menu.TS805.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 6)
            If str_a <> "" Then F_main_menu.TS806.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 7)
            If str_a <> "" Then F_main_menu.TS807.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 8)
            If str_a <> "" Then F_main_menu.TS808.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 9)
            If str_a <> "" Then F_main_menu.TS809.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 8, 10)
            If str_a <> "" Then F_main_menu.TS810.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 11)
            If str_a <> "" Then F_main_menu.TS811.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 12)
            If str_a <> "" Then F_main_menu.TS812.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 13)
            If str_a <> "" Then F_main_menu.TS813.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 14)
            If str_a <> "" Then F_main_menu.TS814.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 15)
            If str_a <> "" Then F_main_menu.TS815.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 16)
            If str_a <> "" Then F_main_menu.TS816.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 17)
            If str_a <> "" Then F_main_menu.TS817.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 18)
            If str_a <> "" Then F_main_menu.TS818.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 8, 19)
            If str_a <> "" Then F_main_menu.TS819.Image = System.Drawing.Image.FromFile(str_a)

            ' The last category, 9, fills TS900 to TS919.
            str_a = ipath(mode_f, True, 9, 0)
            If str_a <> "" Then F_main_menu.TS900.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 1)
            If str_a <> "" Then F_main_menu.TS901.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 2)
            If str_a <> "" Then F_main_menu.TS902.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 3)
            If str_a <> "" Then F_main_menu.TS903.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 4)
            If str_a <> "" Then F_main_menu.TS904.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 5)
            If str_a <> "" Then F_main_menu.TS905.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 6)
            If str_a <> "" Then F_main_menu.TS906.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 7)
            If str_a <> "" Then F_main_menu.TS907.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 8)
            If str_a <> "" Then F_main_menu.TS908.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 9)
            If str_a <> "" Then F_main_menu.TS909.Image = System.Drawing.Image.FromFile(str_a)

            str_a = ipath(mode_f, True, 9, 10)
            If str_a <> "" Then F_main_menu.TS910.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 11)
            If str_a <> "" Then F_main_menu.TS911.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 12)
            If str_a <> "" Then F_main_menu.TS912.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 13)
            If str_a <> "" Then F_main_menu.TS913.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 14)
            If str_a <> "" Then F_main_menu.TS914.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 15)
            If str_a <> "" Then F_main_menu.TS915.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 16)
            If str_a <> "" Then F_main_menu.TS916.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 17)
            If str_a <> "" Then F_main_menu.TS917.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 18)
            If str_a <> "" Then F_main_menu.TS918.Image = System.Drawing.Image.FromFile(str_a)
            str_a = ipath(mode_f, True, 9, 19)
            If str_a <> "" Then F_main_menu.TS919.Image = System.Drawing.Image.FromFile(str_a)

        End If
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Shows the icon for one flexible-menu item in the editor's PB_icon, using the Fkoumoku tables
    ''' (ff False) of the set that mode_f chooses. Setting ImageLocation makes the PictureBox load
    ''' the file itself.
    ''' </summary>
    Public Sub icon_setf(ByVal mode_f As Boolean, ByVal bun_n As Integer, ByVal kou_n As Integer)
        On Error Resume Next
        Dim str_a As String
        str_a = ipath(mode_f, False, bun_n, kou_n)
        If str_a <> "" Then F_fmenu.PB_icon.ImageLocation = str_a Else F_fmenu.PB_icon.ImageLocation = Nothing


    End Sub
    ''' <summary>
    ''' Writes the menu mode, Local or Remote from local_mode, to both status labels, then writes
    ''' the server path with a normal or abnormal marker chosen by sv_pok. In the single-line If,
    ''' the colon-joined statements belong to the same branch, so both forms always get matching
    ''' text.
    ''' </summary>
    Public Sub e_status_put()
        On Error GoTo E_LP
        Dim st_a As String
        If local_mode Then st_a = "現在Menu Mode【Local】" Else st_a = "現在Menu Mode【Remote】"
        F_main_menu.TSP01.Text = st_a
        F_fmenu.L_mmode.Text = st_a
        If sv_pok Then F_main_menu.TSP02.Text = "Server Path 【正常" & server_p & "】" : F_fmenu.L_spath.Text = "Server Path 【正常" & server_p & "】" Else F_main_menu.TSP02.Text = "Server Path 【異常" & server_p & "】" + vbCrLf & "(ファイル異常含)" : F_fmenu.L_spath.Text = "Server Path 【異常" & server_p & "】" + vbCrLf & "(ファイル異常含)"
        Exit Sub
E_LP:
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Restarts the program by starting the launcher and ending this process. mjmp True skips every
    ''' message. Otherwise mes_d, or a default chosen by q_f, is shown; with q_f True it is a
    ''' question, and an answer of 2 cancels the restart. The launcher is first refreshed from the
    ''' server by stfile_copy.
    ''' </summary>
    Public Sub ExactMenu_restart(ByVal mes_d As String, ByVal q_f As Boolean, ByVal mjmp As Boolean)

        If mjmp = False Then
            If mes_d = "" Then
                If q_f Then
                    mes_d = "Exact Menuを再起動します！ よろしいですか？"
                Else
                    mes_d = "Exact Menuを再起動します！ "
                End If
            End If
            If q_f Then
                Emsg_t = mes_d
                Exact_mbs = Not emenucl_f
                Eb_num = 2
                Call Exact_msgbox()
                If Exact_msg = 2 Then Exit Sub
            Else
                Emsg_t = mes_d
                Exact_mbs = Not emenucl_f
                Eb_num = 1
                Call Exact_msgbox()
            End If
        End If

        Try
            stfile_copy()
            ' Shell with Wait False returns as soon as the launcher starts, so the End below runs
            ' straight after it.
            Dim RES As Integer = Shell("C:\exact\Exact_st.exe", AppWinStyle.NormalFocus, False, -1)

        Catch ex As Exception
            ' If the launcher cannot start, the user is told how to start it by hand. End still
            ' runs afterwards, so the program closes either way.
            Dim msg As String = "リスタートに失敗しました。" & vbCrLf & _
                "（Windowsスタートアップのショートカットexact_st_scを起動するか、" & vbCrLf & _
                "C:\exact\Exact_st.exeを起動して下さい。）"
            System.Windows.Forms.MessageBox.Show(msg, "Exact Menu再起動エラー")
        End Try

        End

    End Sub
    ''' <summary>
    ''' Copies the launcher from the server folder server_p to the local program folder, overwriting
    ''' the old copy. When the server copy is missing nothing happens, and copy errors are
    ''' swallowed, so the old local launcher stays in place.
    ''' </summary>
    Public Sub stfile_copy()
        On Error GoTo E_LP
        Dim str_a As String
        str_a = server_p & "\" & "exact_st.exe"
        If System.IO.File.Exists(str_a) Then
            System.IO.File.Copy(server_p & "\" & "exact_st.exe", "C:\EXACT\exact_st.exe", True)
        Else
            Exit Sub

        End If

        Exit Sub
E_LP:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Counts a string's length in Shift_JIS bytes: ASCII and half-width katakana take 1 byte, and
    ''' most full-width characters take 2. AB gives 2 and あい gives 4. STRING_BYTE and pa_nshow
    ''' measure with this function.
    ''' </summary>
    Public Function LenB(ByVal stTarget As String) As Integer

        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)

    End Function
    ''' <summary>
    ''' Classifies path as an existing file, an existing folder or None. File.Exists is False for a
    ''' folder, so the two tests do not overlap, and an empty or invalid path gives None.
    ''' </summary>
    Public Function GetFileSystemType(ByVal path As String) As FileSystemType
        If System.IO.File.Exists(path) Then
            Return FileSystemType.File
        End If
        If System.IO.Directory.Exists(path) Then
            Return FileSystemType.Directory
        End If
        Return FileSystemType.None
    End Function
    ''' <summary>
    ''' Creates an empty file when none exists and leaves an existing file untouched. The Using
    ''' block closes the stream at once so the new file is not held open. There is no handler, so a
    ''' missing folder raises to the caller.
    ''' </summary>
    Public Sub enp_fmake(ByVal p_name As String)
        '空のファイル作成
        If System.IO.File.Exists(p_name) Then
            Exit Sub
        End If
        Using fs As System.IO.FileStream = System.IO.File.Create(p_name)
        End Using
    End Sub
    ''' <summary>
    ''' Finds the server folder. The first choice is the folder named on the first line of
    ''' server_pa.ini in the local program folder, when that folder exists; otherwise a fixed
    ''' default share is used. When the ini file names a missing folder, the default is returned
    ''' without checking it. When there is no ini file, the default is returned only if it exists,
    ''' and an empty string otherwise. An empty ini file gives Nothing from ReadLine, which fails
    ''' the existence test and falls back to the default.
    ''' </summary>
    Public Function server_path_pa()
        On Error GoTo E_LP
        Dim str_a As String
        Dim str_s As String
        server_path_pa = ""
        str_a = "C:\exact\server_pa.ini"
        If System.IO.File.Exists(str_a) Then

            Dim objReader = New System.IO.StreamReader(str_a, System.Text.Encoding.Default)
            Dim strBuffer As String = String.Empty

            str_s = objReader.ReadLine()
            objReader.Close()
            If System.IO.Directory.Exists(str_s) Then
                Return str_s
            Else
                Return "\\fileserver.example\Exact\sys"
            End If

        Else
            If System.IO.Directory.Exists("\\fileserver.example\Exact\sys") Then
                Return "\\fileserver.example\Exact\sys"
            Else
                Return ""


            End If
        End If
' Reached only on an error, since every other path returns; the result is then an empty string.
E_LP:
        On Error Resume Next
        Return ""
    End Function
    ''' <summary>
    ''' Pulls the whole server menu folder server_p down into the local menu folder, overwriting
    ''' existing files; nothing happens when server_p is missing. Thumbs.db in the local ICON folder
    ''' is deleted first through DeleteFile, which clears a read-only flag. An error stops the work
    ''' part-way and is swallowed, so the local folder can end up partly updated.
    ''' </summary>
    Public Sub mfile_vup()
        On Error GoTo E_LP
        If System.IO.Directory.Exists(server_p) Then

            If System.IO.File.Exists("C:\EXACT\menu\ICON\Thumbs.db") Then
                DeleteFile("C:\EXACT\menu\ICON\Thumbs.db")
            End If
            ' With overwrite True, CopyDirectory replaces files of the same name and keeps local
            ' files that the server lacks.
            My.Computer.FileSystem.CopyDirectory(server_p, "c:\exact\menu", True)

        Else
            Exit Sub

        End If
        Exit Sub
E_LP:
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Setting Attributes to Normal also drops flags such as Hidden and System along with ReadOnly.
    ''' A missing file does nothing, and other failures raise to the caller; for mfile_vup that
    ''' means the server copy is skipped.
    ''' </summary>
    Public Sub DeleteFile(ByVal stFilePath As String)
        ' ファイルクラスのオブジェクトを生成する
        Dim clsFileInfo As New System.IO.FileInfo(stFilePath)

        ' ファイルの存在チェック
        If clsFileInfo.Exists Then
            ' 読み取り専用属性の場合、読み取り専用属性を解除する
            If (clsFileInfo.Attributes And System.IO.FileAttributes.ReadOnly) = _
                    System.IO.FileAttributes.ReadOnly Then

                ' 属性の解除（標準ファイルとする）
                clsFileInfo.Attributes = System.IO.FileAttributes.Normal
            End If

            ' ファイルの削除
            clsFileInfo.Delete()

        End If
    End Sub
    ''' <summary>
    ''' Refreshes from the server: mfile_vup copies the menu files down, stfile_copy refreshes the
    ''' launcher, and menu_main then rebuilds the menus. Each step swallows its own errors, so a
    ''' failed copy still ends in a rebuild.
    ''' </summary>
    Public Sub NEW_SERVER_READ()
        On Error GoTo E_LP
        '【１】Remote/Local変換
        'remoteモードのときはlocal modeにしないとサーバーのフォルダを読みこんだデータが格納されないかもしれない
        '【２】サーバーのフォルダをローカルフォルダにコピー
        '【３】メニュー再起動処理
        mfile_vup()
        stfile_copy()
        menu_main()
        Exit Sub
E_LP:
        On Error Resume Next

    End Sub
End Module
