''' <summary>
''' Reads menu definitions from Shift-JIS CSV files into module-level arrays and copies them onto
''' the captions, tooltips and visibility of F_main_menu's controls. menu_ini sizes the arrays, then
''' calls bunrui_read and koumoku_read twice each: first with mode_f True for the files in
''' c:\exact\menu, then with False for the copies in its local subfolder, and each call fills its
''' own array. bunrui_put, koumoku_put and tooltip_put copy one of the two sets, chosen by mode_f,
''' onto the form. koumoku_put ends by calling MAX_K, which hides every item through
''' koumoku_all_visifalse and then shows each category's rows up to its last captioned one; because
''' MAX_K indexes both sets on every call, menu_ini has to run before any put sub. get_maxa stands
''' apart: it counts the lines and the widest line of one item file under sys_path_sel and returns
''' both through ByRef parameters.
''' </summary>
Module M_menu
    ''' <summary>
    ''' Clears and sizes every menu array, then reads the master copy before the local one, and
    ''' category names before item lists. ReDim without Preserve empties all earlier content, so
    ''' calling this again rebuilds both copies from disk. It only fills arrays; captions, tooltips
    ''' and visibility are set by bunrui_put, koumoku_put and tooltip_put.
    ''' </summary>
    Public Sub menu_ini()
        ' Errors in the ReDims and calls are skipped here. The reading subs have their own
        ' handling, and an End inside them still stops the program.
        On Error Resume Next
        ' Ten categories, indices 0 to 9, matching TSM0 to TSM9.
        ReDim bunrui_d(9)                 '部門名称（転送）
        ' The local set of the ten names, filled by bunrui_read(False) and read by bunrui_put when
        ' mode_f is False. Because it is kept apart from bunrui_d, bunrui_put can switch between
        ' the two sets without reading any file again.
        ReDim bunrui_dl(9)                '部門名称（ローカル）
        ' One slot per category. get_maxa never refers to these arrays by name, because its
        ' parameters of the same names hide them.
        ReDim r_max(9)                    'r_max(部門)
        ReDim c_max(9)                    'c_max(部門)

        ' Indexed as (category 0 to 9, row 0 to 19, column 0 to 12): twenty items per category and
        ' up to 13 comma-separated fields per item. Column 0 is the caption, and MAX_K uses it to
        ' decide visibility.
        ReDim koumoku_d(9, 19, 12)            '項目（転送）
        ' The local counterpart of koumoku_d, with the same (9, 19, 12) shape. koumoku_read(False)
        ' fills it, and koumoku_put, tooltip_put and MAX_K read it when mode_f is False.
        ReDim koumoku_dl(9, 19, 12)           '項目（ローカル）    
        ' Two-dimensional, indexed (category, row) with no field column, so it holds one value per
        ' item rather than a whole split line. Its twin on the next line follows the same master
        ' and local pairing as the other arrays.
        ReDim koumoku_di(9, 19)               '番号（転送）
        ReDim koumoku_dil(9, 19)              '番号（ローカル）    
        ReDim Fkoumoku_di(9, 19)              'ファイル番号（転送）
        ReDim Fkoumoku_dil(9, 19)             'ファイルコード番号（ローカル）

        '4.部門
        bunrui_read(True)
        ' Each copy goes to its own array, so reading the local copy after the master overwrites
        ' nothing. An in-use file in an earlier read ends the program before the later reads run.
        bunrui_read(False)
        ' Category names are read before any item list. This call then works through koumoku0.csv
        ' to koumoku9.csv in the master folder. A missing master item file causes a message call
        ' for that file but does not stop the reads that follow.
        koumoku_read(True)
        ' The local item read runs last. If it finds an item file in use, the program ends with
        ' the master arrays already filled and this local set only partly filled.
        koumoku_read(False)
    End Sub

    '部門ファイル読み込み()
    Public Sub bunrui_read(ByVal mode_f As Boolean)
        ' Any error jumps to L0, which closes the reader and leaves the sub. Slots not yet stored
        ' or padded keep their earlier contents.
        On Error GoTo L0
        ' Counts the stored names. A local Integer starts at 0 in Visual Basic, so the first line
        ' goes to slot 0 with no explicit assignment.
        Dim c As Integer
        Dim t_path As String
        Dim mystream As System.IO.StreamReader
        Dim data As String
        Dim r As Integer
        ' Built once below and then copied into every unused slot.
        Dim padd As String
        Dim padd_num As Integer


        ' mode_f chooses only the folder. The file name bunrui.csv is the same in both cases, and
        ' the local folder is a subfolder of the master one.
        If mode_f = True Then
            t_path = "c:\exact\menu\bunrui.csv"
        Else
            t_path = "c:\exact\menu\local\bunrui.csv"
        End If

        'ファイルのチェック
        If IO.File.Exists(t_path) = False Then
            ' A missing master file shows a message and returns; a missing local file returns
            ' silently. In both cases no slot is padded, so the array keeps what menu_ini's ReDim
            ' left.
            If mode_f = True Then
                ' Emsg_t, Exact_mbs and Eb_num are all assigned before the call to Exact_msgbox,
                ' which takes no arguments. Exact_mbs receives the negation of emenucl_f. The same
                ' sequence recurs at every message in this module.
                Emsg_t = "エラー！" & t_path & "　がありません。"
                Exact_mbs = (emenucl_f = False)
                Eb_num = 1
                Exact_msgbox()
            End If
            Exit Sub
        End If

        'ファイルの使用中チェック
        If CheckFileUsing(t_path) Then
            ' An in-use file is handled the same way for both sets: after the message call, End
            ' stops the whole program, so neither the padding nor any later read in menu_ini runs.
            Emsg_t = "エラー！" & t_path & "　が使用中です。"
            Exact_mbs = (emenucl_f = False)
            Eb_num = 1
            Exact_msgbox()
            End
        End If

        ' The file is decoded as Shift-JIS. A file saved in another encoding gives wrong
        ' characters, not an error.
        mystream = New System.IO.StreamReader(t_path, System.Text.Encoding.GetEncoding("shift_jis"))

        ' c counts the stored lines from 0. The arrays hold ten names, 0 to 9. An eleventh line
        ' raises on the store; the handler at L0 then closes the reader, and the sub ends with the
        ' first ten names kept.
        Do While mystream.Peek() >= 0
            ' ReadLine drops the line break, so data holds only the name text. A blank line gives
            ' an empty name; bunrui_st turns it into eight spaces, and it still takes up a slot.
            data = mystream.ReadLine
            If mode_f Then
                ' bunrui_st brings each name to a LenB between 8 and 16; see that function for the
                ' rule.
                bunrui_d(c) = bunrui_st(data)
            Else
                bunrui_dl(c) = bunrui_st(data)
            End If
            ' Advanced for every line read, blank ones included, so slot c always equals the
            ' zero-based line number in the file.
            c = c + 1
        Loop

        ' Eight spaces, the same width bunrui_st gives to a name whose LenB is 0. Unused
        ' categories therefore get a blank caption of that width.
        padd = New String(" "c, 8)
        ' Runs from the first unfilled slot to 9. When the file had ten lines, c is already 10 and
        ' the body does not run. An empty file pads all ten slots.
        For r = c To 9
            ' Uses the same mode_f test as the read loop, so padding touches only the array just
            ' read and the other set keeps its contents.
            If mode_f Then
                bunrui_d(r) = padd
            Else
                bunrui_dl(r) = padd
            End If
        Next
        ' Reached only on the normal path. On the error path the handler at L0 does the closing
        ' instead.
        mystream.Close()
        ' Keeps the normal path out of the L0 handler below.
        Exit Sub
L0:
        ' Resume Next is needed here because mystream is still Nothing when the StreamReader
        ' constructor itself failed. Calling Close on Nothing would raise again inside the
        ' handler.
        On Error Resume Next
        ' When the error came after the reader opened, for example on the eleventh-line store,
        ' this Close releases the file before the sub returns. The padding loop is skipped on that
        ' path.
        mystream.Close()
    End Sub

    ''' <summary>
    ''' Fits a category name to a width measured by LenB. Below 8, spaces are added on the right up
    ''' to 8. Above 16, STRING_BYTE cuts it to 16. From 8 to 16 inclusive, it is returned as is.
    ''' Example: a name with LenB 5 gets 3 spaces; LenB 8 and LenB 16 pass unchanged; LenB 17 goes
    ''' to STRING_BYTE. No return type is declared, so the result is an Object that holds a String.
    ''' </summary>
    Public Function bunrui_st(ByVal b_name As String)
        ' An error in LenB or STRING_BYTE lands at L0, and the function returns without raising
        ' the error to bunrui_read.
        On Error GoTo L0
        Dim i As Integer
        Dim data As String
        ' Set first so that an error caught at L0 makes the function return an empty string
        ' instead of a partial result.
        bunrui_st = ""

        ' LenB is evaluated up to three times for one name, once per test, and every test sees the
        ' same b_name. An empty name has LenB 0, takes this branch and gets eight spaces.
        If LenB(b_name) < 8 Then                '８バイト以下なら右側にスペースを入れる
            ' The number of spaces is 8 minus LenB(b_name); a name with LenB 6 gets 2.
            data = New String(" "c, 8 - LenB(b_name))
            ' The spaces go on the right, so the name keeps its left edge. Example: a name with
            ' LenB 3 becomes the name followed by 5 spaces.
            bunrui_st = b_name & data
            ' Returns at once, so the long-name test below never sees a padded value.
            Exit Function
        End If

        ' Exactly 16 is not cut; cutting starts at 17.
        If LenB(b_name) > 16 Then               '１６バイト以上なら１６バイトで切る
            ' Only names with LenB above 16 reach STRING_BYTE, always with 16 as the limit.
            bunrui_st = STRING_BYTE(b_name, 16)
        Else                    '８バイト以上１６バイト以下ならそのまま
            ' Names from 8 through 16 pass through unchanged. Two names of different widths within
            ' that range therefore give captions of different widths.
            bunrui_st = b_name
        End If

        ' Keeps the normal path out of the L0 handler below.
        Exit Function
' Reached only through an error. Resume Next here keeps a second error inside the handler from
' leaving the function.
L0:
        On Error Resume Next
    End Function

    '項目ファイル読み込み()
    Public Sub koumoku_read(ByVal mode_f As Boolean)
        ' Every runtime error in this sub is skipped and execution goes on at the next statement.
        ' This is how out-of-range rows and fields are dropped without stopping the read.
        On Error Resume Next
        Dim t_path As String
        Dim i As Integer
        ' Row index within the current file: -1 while the header is read, then 0 upward for each
        ' later line.
        Dim d_num As Integer
        Dim r As Integer            '部門ループ
        ' Field index within one split line, running from 0 to that line's UBound.
        Dim c As Integer
        Dim mystream As System.IO.StreamReader
        Dim data As String
        ' Split assigns a fresh array for every stored line, so fields from an earlier, longer
        ' line never carry over inside data_d itself.
        Dim data_d() As String

        d_num = -1

        ' r is both the category index and the digit in the file name: koumoku0.csv fills category
        ' 0, through koumoku9.csv for category 9.
        For r = 0 To 9
            If mode_f Then
                ' Concatenating the Integer r turns it into its decimal text, so r = 4 gives
                ' c:\exact\menu\koumoku4.csv.
                t_path = "c:\exact\menu\koumoku" & r & ".csv"
            Else
                ' The local path differs only by the \local folder: r = 4 gives
                ' c:\exact\menu\local\koumoku4.csv.
                t_path = "c:\exact\menu\local\koumoku" & r & ".csv"
            End If

            'ファイルのチェック
            If IO.File.Exists(t_path) = False Then
                ' Only the master copy reports a missing file. A missing local copy is skipped
                ' without a message.
                If mode_f Then
                    ' One message call per missing master file. If all ten are missing,
                    ' Exact_msgbox is called ten times, once per category.
                    Emsg_t = "エラー！" & t_path & "　がありません。"
                    Exact_mbs = (emenucl_f = False)
                    Eb_num = 1
                    Exact_msgbox()
                End If
                ' A missing file only skips this category, and the loop goes on with the next r.
                ' The category's rows keep what the arrays already held, which right after
                ' menu_ini is the state its ReDim left.
                GoTo L0
            End If

            'ファイルの使用中チェック
            If CheckFileUsing(t_path) Then
                ' An in-use file stops the program in the middle of the loop. Categories before r
                ' are already stored; r and the categories after it are never read.
                Emsg_t = "エラー！" & t_path & "　が使用中です。"
                Exact_mbs = (emenucl_f = False)
                Eb_num = 1
                Exact_msgbox()
                End
            End If

            ' Reset for each file so that every category starts again at the header line.
            d_num = -1                          'ループ用
            ' The file is decoded as Shift-JIS. A file saved in another encoding gives wrong
            ' characters, not an error.
            mystream = New System.IO.StreamReader(t_path, System.Text.Encoding.GetEncoding("shift_jis"))
            ' Peek returns -1 only at the end of the data, so a last line without a trailing
            ' newline is still read.
            Do While mystream.Peek() > -1
                ' d_num starts at -1 for every file, so the first line is read and discarded as a
                ' header. The second line becomes row 0.
                If d_num = -1 Then
                    ' The header line is read only to move past it. It is never split or stored,
                    ' so its field count does not matter here.
                    data = mystream.ReadLine
                Else
                    ' Every line after the header reaches this branch, including lines past row
                    ' 19.
                    data = mystream.ReadLine
                    ' An empty line stores nothing, but d_num is still advanced below, so it
                    ' leaves a gap: that row keeps whatever it held before. Example: the lines
                    ' header, "A,x", "" and "B,y" fill rows 0 and 2 and leave row 1 untouched.
                    If data = "" Then
                    Else
                        ' The split is on plain commas, and quotes are not handled. A caption or
                        ' tooltip that contains a comma is cut into separate fields, and every
                        ' later field moves one column along. Field c of the line is stored in the
                        ' third index, so column 0 is the caption and the other columns follow
                        ' their position in the line.
                        data_d = data.Split(",")
                        ' The third array dimension runs 0 to 12. On a line with more than 13
                        ' fields, each extra store raises, On Error Resume Next skips it, and the
                        ' first 13 fields are kept.
                        For c = 0 To UBound(data_d)
                            ' mode_f is tested for each field, and only the target array differs
                            ' between the two stores.
                            If mode_f Then
                                ' Example: the line "Open,Opens a file,x" read as row 3 of
                                ' koumoku2.csv fills koumoku_d(2, 3, 0) to (2, 3, 2) with "Open",
                                ' "Opens a file" and "x". Columns 3 to 12 of that row keep what
                                ' they held before, because a shorter line writes nothing to them.
                                koumoku_d(r, d_num, c) = data_d(c)
                            Else
                                ' The same store into the local array. When the files are read
                                ' again without menu_ini, a line that got shorter leaves its old
                                ' trailing fields in place, because unwritten columns are not
                                ' cleared.
                                koumoku_dl(r, d_num, c) = data_d(c)
                            End If
                        Next
                    End If
                End If
                ' Rows run 0 to 19. From the 21st data line on, every store raises and is skipped
                ' under On Error Resume Next, while reading continues to the end of the file.
                d_num = d_num + 1
            Loop
            ' Closed before the next category opens its own file. A skipped category jumps past
            ' this point to L0 without having opened a reader.
            mystream.Close()
' The label sits just before Next, so GoTo L0 moves on to the next category.
L0:
        Next
    End Sub

    '転送部品ファイルから最大の行取得
    Public Sub get_maxa(ByVal main_ds As Integer, ByRef r_max As Integer, ByRef c_max As Integer)
        ' From here on, errors are skipped. Only the two checks below can stop the program,
        ' through End.
        On Error Resume Next
        Dim t_path As String
        Dim i As Integer
        Dim j As Integer
        ' Holds only the split of the current line. Its upper bound is the field count minus one.
        Dim data_d() As String
        Dim mystream As System.IO.StreamReader
        Dim data As String


        ' main_ds is appended as decimal text without a range check; 3 gives koumoku3.csv.
        t_path = sys_path_sel & "\koumoku" & main_ds & ".csv"

        'ファイルのチェック
        If IO.File.Exists(t_path) = False Then
            ' koumoku_read skips a missing file, but here a missing file ends the program once the
            ' message call returns.
            Emsg_t = "エラー！" & t_path & "　がありません。"
            Exact_mbs = (emenucl_f = False)
            Eb_num = 1
            Exact_msgbox()
            End
        End If

        'ファイルの使用中チェック
        If CheckFileUsing(t_path) Then
            Emsg_t = "エラー！" & t_path & "　が使用中です。"
            Exact_mbs = (emenucl_f = False)
            Eb_num = 1
            Exact_msgbox()
            End
        End If

        ' Uses the same Shift-JIS decoding as koumoku_read, so for a file in the same format the
        ' field count taken here matches what koumoku_read splits.
        mystream = New System.IO.StreamReader(t_path, System.Text.Encoding.GetEncoding("shift_jis"))
        ' Every line counts toward both results, the header included.
        Do While mystream.Peek() > -1
            ' A quoted field that contains a comma counts as two here, because the split is the
            ' same plain comma split that koumoku_read uses.
            data = mystream.ReadLine
            data_d = data.Split(",")
            ' c_max is only ever raised, never reset, so the caller's incoming value acts as a
            ' floor. Pass 0 to get this file's own widest line. UBound of a split line equals its
            ' comma count: "a,b,c" gives 2, and an empty line gives 0.
            If c_max < UBound(data_d) Then c_max = UBound(data_d)
            ' Counts every line, blank ones too, just as koumoku_read advances its row index on
            ' blank lines.
            j = j + 1
        Loop
        ' The reader is released before the results are written back through the ByRef parameters.
        mystream.Close()
        ' r_max is the number of lines read minus one, header line included, and j starts at 0 on
        ' every call. Example: a file of 6 lines gives r_max = 5. An empty file gives -1 and
        ' leaves c_max as passed in.
        r_max = j - 1


    End Sub

    '部門名称を出力
    ''' <summary>部門名称を出力</summary>
    ''' <param name="mode_f">True=転送側,False=ローカル側</param>
    ''' <remarks>部門名称を出力</remarks>
    Public Sub bunrui_put(ByVal mode_f As Boolean)
        ' Copies the ten category names to TSM0 to TSM9 from the master or the local array. Under
        ' On Error Resume Next, an assignment that raises is skipped and the remaining captions
        ' are still set.
        On Error Resume Next
        ' mode_f decides which set feeds all ten captions. The two sets are never mixed within one
        ' call.
        If mode_f Then
            ' Slot 0 holds the first line of bunrui.csv, already sized by bunrui_st when
            ' bunrui_read stored it.
            F_main_menu.TSM0.Text = bunrui_d(0)
            F_main_menu.TSM1.Text = bunrui_d(1)
            F_main_menu.TSM2.Text = bunrui_d(2)
            F_main_menu.TSM3.Text = bunrui_d(3)
            F_main_menu.TSM4.Text = bunrui_d(4)
            F_main_menu.TSM5.Text = bunrui_d(5)
            F_main_menu.TSM6.Text = bunrui_d(6)
            F_main_menu.TSM7.Text = bunrui_d(7)
            F_main_menu.TSM8.Text = bunrui_d(8)
            ' Slot 9 holds the tenth line, or the eight-space padding when the file had fewer than
            ' ten lines.
            F_main_menu.TSM9.Text = bunrui_d(9)
        Else
            ' If the local file was missing, bunrui_read(False) stored nothing, so these captions
            ' take whatever the ReDim in menu_ini left in bunrui_dl.
            F_main_menu.TSM0.Text = bunrui_dl(0)
            F_main_menu.TSM1.Text = bunrui_dl(1)
            F_main_menu.TSM2.Text = bunrui_dl(2)
            F_main_menu.TSM3.Text = bunrui_dl(3)
            F_main_menu.TSM4.Text = bunrui_dl(4)
            F_main_menu.TSM5.Text = bunrui_dl(5)
            F_main_menu.TSM6.Text = bunrui_dl(6)
            F_main_menu.TSM7.Text = bunrui_dl(7)
            F_main_menu.TSM8.Text = bunrui_dl(8)
            ' After this line, every category caption matches the chosen set. Item captions come
            ' from the separate call to koumoku_put.
            F_main_menu.TSM9.Text = bunrui_dl(9)
        End If
    End Sub

    '項目名称を出力()
    ''' <summary>項目名称を出力</summary>
    ''' <param name="mode_f">True=転送側,False=ローカル側</param>
    ''' <remarks>項目名称を出力</remarks>
    Public Sub koumoku_put(ByVal mode_f As Boolean)
        ' Sets every item caption from column 0 of its row, twenty controls per category, from the
        ' master or the local array. The two branches make the same assignments from different
        ' arrays.
        On Error Resume Next
        If mode_f Then
            ' Control names encode both indices: the first digit after TS is the category and the
            ' last two digits are the row, so TS000 is category 0, row 0. Row 0 is the second line
            ' of koumoku0.csv, because koumoku_read skips the header.
            F_main_menu.TS000.Text = koumoku_d(0, 0, 0)
            F_main_menu.TS001.Text = koumoku_d(0, 1, 0)
            F_main_menu.TS002.Text = koumoku_d(0, 2, 0)
            F_main_menu.TS003.Text = koumoku_d(0, 3, 0)
            F_main_menu.TS004.Text = koumoku_d(0, 4, 0)
            F_main_menu.TS005.Text = koumoku_d(0, 5, 0)
            F_main_menu.TS006.Text = koumoku_d(0, 6, 0)
            F_main_menu.TS007.Text = koumoku_d(0, 7, 0)
            F_main_menu.TS008.Text = koumoku_d(0, 8, 0)
            ' Row 9 is the eleventh line of koumoku0.csv. Blank lines before it still count toward
            ' that position.
            F_main_menu.TS009.Text = koumoku_d(0, 9, 0)
            F_main_menu.TS010.Text = koumoku_d(0, 10, 0)
            F_main_menu.TS011.Text = koumoku_d(0, 11, 0)
            F_main_menu.TS012.Text = koumoku_d(0, 12, 0)
            F_main_menu.TS013.Text = koumoku_d(0, 13, 0)
            F_main_menu.TS014.Text = koumoku_d(0, 14, 0)
            F_main_menu.TS015.Text = koumoku_d(0, 15, 0)
            F_main_menu.TS016.Text = koumoku_d(0, 16, 0)
            F_main_menu.TS017.Text = koumoku_d(0, 17, 0)
            F_main_menu.TS018.Text = koumoku_d(0, 18, 0)
            ' Row 19 is the last row the arrays hold, the 21st line of the file counting the
            ' header. Lines after it never reach a caption.
            F_main_menu.TS019.Text = koumoku_d(0, 19, 0)

            F_main_menu.TS100.Text = koumoku_d(1, 0, 0)
            F_main_menu.TS101.Text = koumoku_d(1, 1, 0)
            F_main_menu.TS102.Text = koumoku_d(1, 2, 0)
            F_main_menu.TS103.Text = koumoku_d(1, 3, 0)
            F_main_menu.TS104.Text = koumoku_d(1, 4, 0)
            F_main_menu.TS105.Text = koumoku_d(1, 5, 0)
            F_main_menu.TS106.Text = koumoku_d(1, 6, 0)
            F_main_menu.TS107.Text = koumoku_d(1, 7, 0)
            F_main_menu.TS108.Text = koumoku_d(1, 8, 0)
            F_main_menu.TS109.Text = koumoku_d(1, 9, 0)
            F_main_menu.TS110.Text = koumoku_d(1, 10, 0)
            F_main_menu.TS111.Text = koumoku_d(1, 11, 0)
            F_main_menu.TS112.Text = koumoku_d(1, 12, 0)
            F_main_menu.TS113.Text = koumoku_d(1, 13, 0)
            F_main_menu.TS114.Text = koumoku_d(1, 14, 0)
            F_main_menu.TS115.Text = koumoku_d(1, 15, 0)
            F_main_menu.TS116.Text = koumoku_d(1, 16, 0)
            F_main_menu.TS117.Text = koumoku_d(1, 17, 0)
            F_main_menu.TS118.Text = koumoku_d(1, 18, 0)
            F_main_menu.TS119.Text = koumoku_d(1, 19, 0)

            ' Category 2, TS200 to TS219, from koumoku2.csv. Only column 0 is used: a line that
            ' starts with a comma gives an empty caption, and MAX_K treats that row as empty too.
            F_main_menu.TS200.Text = koumoku_d(2, 0, 0)
            F_main_menu.TS201.Text = koumoku_d(2, 1, 0)
            F_main_menu.TS202.Text = koumoku_d(2, 2, 0)
            F_main_menu.TS203.Text = koumoku_d(2, 3, 0)
            F_main_menu.TS204.Text = koumoku_d(2, 4, 0)
            F_main_menu.TS205.Text = koumoku_d(2, 5, 0)
            F_main_menu.TS206.Text = koumoku_d(2, 6, 0)
            F_main_menu.TS207.Text = koumoku_d(2, 7, 0)
            F_main_menu.TS208.Text = koumoku_d(2, 8, 0)
            F_main_menu.TS209.Text = koumoku_d(2, 9, 0)
            F_main_menu.TS210.Text = koumoku_d(2, 10, 0)
            F_main_menu.TS211.Text = koumoku_d(2, 11, 0)
            F_main_menu.TS212.Text = koumoku_d(2, 12, 0)
            F_main_menu.TS213.Text = koumoku_d(2, 13, 0)
            F_main_menu.TS214.Text = koumoku_d(2, 14, 0)
            F_main_menu.TS215.Text = koumoku_d(2, 15, 0)
            F_main_menu.TS216.Text = koumoku_d(2, 16, 0)
            F_main_menu.TS217.Text = koumoku_d(2, 17, 0)
            F_main_menu.TS218.Text = koumoku_d(2, 18, 0)
            F_main_menu.TS219.Text = koumoku_d(2, 19, 0)

            ' Category 3, TS300 to TS319. Example: if koumoku3.csv has a header and four item
            ' lines, rows 0 to 3 get captions, and TS304 to TS319 show whatever the array held
            ' before.
            F_main_menu.TS300.Text = koumoku_d(3, 0, 0)
            F_main_menu.TS301.Text = koumoku_d(3, 1, 0)
            F_main_menu.TS302.Text = koumoku_d(3, 2, 0)
            F_main_menu.TS303.Text = koumoku_d(3, 3, 0)
            F_main_menu.TS304.Text = koumoku_d(3, 4, 0)
            F_main_menu.TS305.Text = koumoku_d(3, 5, 0)
            F_main_menu.TS306.Text = koumoku_d(3, 6, 0)
            F_main_menu.TS307.Text = koumoku_d(3, 7, 0)
            F_main_menu.TS308.Text = koumoku_d(3, 8, 0)
            F_main_menu.TS309.Text = koumoku_d(3, 9, 0)
            F_main_menu.TS310.Text = koumoku_d(3, 10, 0)
            F_main_menu.TS311.Text = koumoku_d(3, 11, 0)
            F_main_menu.TS312.Text = koumoku_d(3, 12, 0)
            F_main_menu.TS313.Text = koumoku_d(3, 13, 0)
            F_main_menu.TS314.Text = koumoku_d(3, 14, 0)
            F_main_menu.TS315.Text = koumoku_d(3, 15, 0)
            F_main_menu.TS316.Text = koumoku_d(3, 16, 0)
            F_main_menu.TS317.Text = koumoku_d(3, 17, 0)
            F_main_menu.TS318.Text = koumoku_d(3, 18, 0)
            F_main_menu.TS319.Text = koumoku_d(3, 19, 0)

            ' Category 4, TS400 to TS419, from koumoku4.csv. If that master file was missing,
            ' these captions come from the arrays' earlier contents; after a fresh menu_ini, that
            ' is the ReDim default.
            F_main_menu.TS400.Text = koumoku_d(4, 0, 0)
            F_main_menu.TS401.Text = koumoku_d(4, 1, 0)
            F_main_menu.TS402.Text = koumoku_d(4, 2, 0)
            F_main_menu.TS403.Text = koumoku_d(4, 3, 0)
            F_main_menu.TS404.Text = koumoku_d(4, 4, 0)
            F_main_menu.TS405.Text = koumoku_d(4, 5, 0)
            F_main_menu.TS406.Text = koumoku_d(4, 6, 0)
            F_main_menu.TS407.Text = koumoku_d(4, 7, 0)
            F_main_menu.TS408.Text = koumoku_d(4, 8, 0)
            F_main_menu.TS409.Text = koumoku_d(4, 9, 0)
            F_main_menu.TS410.Text = koumoku_d(4, 10, 0)
            F_main_menu.TS411.Text = koumoku_d(4, 11, 0)
            F_main_menu.TS412.Text = koumoku_d(4, 12, 0)
            F_main_menu.TS413.Text = koumoku_d(4, 13, 0)
            F_main_menu.TS414.Text = koumoku_d(4, 14, 0)
            F_main_menu.TS415.Text = koumoku_d(4, 15, 0)
            F_main_menu.TS416.Text = koumoku_d(4, 16, 0)
            F_main_menu.TS417.Text = koumoku_d(4, 17, 0)
            F_main_menu.TS418.Text = koumoku_d(4, 18, 0)
            F_main_menu.TS419.Text = koumoku_d(4, 19, 0)

            ' Category 5, TS500 to TS519. Each assignment stands alone, so under On Error Resume
            ' Next one failing control leaves the rest of the block unaffected.
            F_main_menu.TS500.Text = koumoku_d(5, 0, 0)
            F_main_menu.TS501.Text = koumoku_d(5, 1, 0)
            F_main_menu.TS502.Text = koumoku_d(5, 2, 0)
            F_main_menu.TS503.Text = koumoku_d(5, 3, 0)
            F_main_menu.TS504.Text = koumoku_d(5, 4, 0)
            F_main_menu.TS505.Text = koumoku_d(5, 5, 0)
            F_main_menu.TS506.Text = koumoku_d(5, 6, 0)
            F_main_menu.TS507.Text = koumoku_d(5, 7, 0)
            F_main_menu.TS508.Text = koumoku_d(5, 8, 0)
            F_main_menu.TS509.Text = koumoku_d(5, 9, 0)
            F_main_menu.TS510.Text = koumoku_d(5, 10, 0)
            F_main_menu.TS511.Text = koumoku_d(5, 11, 0)
            F_main_menu.TS512.Text = koumoku_d(5, 12, 0)
            F_main_menu.TS513.Text = koumoku_d(5, 13, 0)
            F_main_menu.TS514.Text = koumoku_d(5, 14, 0)
            F_main_menu.TS515.Text = koumoku_d(5, 15, 0)
            F_main_menu.TS516.Text = koumoku_d(5, 16, 0)
            F_main_menu.TS517.Text = koumoku_d(5, 17, 0)
            F_main_menu.TS518.Text = koumoku_d(5, 18, 0)
            F_main_menu.TS519.Text = koumoku_d(5, 19, 0)

            ' Category 6, TS600 to TS619, from koumoku6.csv. Row 12 of this category, shown on
            ' TS612, is the fourteenth line of the file.
            F_main_menu.TS600.Text = koumoku_d(6, 0, 0)
            F_main_menu.TS601.Text = koumoku_d(6, 1, 0)
            F_main_menu.TS602.Text = koumoku_d(6, 2, 0)
            F_main_menu.TS603.Text = koumoku_d(6, 3, 0)
            F_main_menu.TS604.Text = koumoku_d(6, 4, 0)
            F_main_menu.TS605.Text = koumoku_d(6, 5, 0)
            F_main_menu.TS606.Text = koumoku_d(6, 6, 0)
            F_main_menu.TS607.Text = koumoku_d(6, 7, 0)
            F_main_menu.TS608.Text = koumoku_d(6, 8, 0)
            F_main_menu.TS609.Text = koumoku_d(6, 9, 0)
            F_main_menu.TS610.Text = koumoku_d(6, 10, 0)
            F_main_menu.TS611.Text = koumoku_d(6, 11, 0)
            F_main_menu.TS612.Text = koumoku_d(6, 12, 0)
            F_main_menu.TS613.Text = koumoku_d(6, 13, 0)
            F_main_menu.TS614.Text = koumoku_d(6, 14, 0)
            F_main_menu.TS615.Text = koumoku_d(6, 15, 0)
            F_main_menu.TS616.Text = koumoku_d(6, 16, 0)
            F_main_menu.TS617.Text = koumoku_d(6, 17, 0)
            F_main_menu.TS618.Text = koumoku_d(6, 18, 0)
            F_main_menu.TS619.Text = koumoku_d(6, 19, 0)

            ' Category 7, TS700 to TS719. An item name that contains a comma shows only the part
            ' before its first comma here.
            F_main_menu.TS700.Text = koumoku_d(7, 0, 0)
            F_main_menu.TS701.Text = koumoku_d(7, 1, 0)
            F_main_menu.TS702.Text = koumoku_d(7, 2, 0)
            F_main_menu.TS703.Text = koumoku_d(7, 3, 0)
            F_main_menu.TS704.Text = koumoku_d(7, 4, 0)
            F_main_menu.TS705.Text = koumoku_d(7, 5, 0)
            F_main_menu.TS706.Text = koumoku_d(7, 6, 0)
            F_main_menu.TS707.Text = koumoku_d(7, 7, 0)
            F_main_menu.TS708.Text = koumoku_d(7, 8, 0)
            F_main_menu.TS709.Text = koumoku_d(7, 9, 0)
            F_main_menu.TS710.Text = koumoku_d(7, 10, 0)
            F_main_menu.TS711.Text = koumoku_d(7, 11, 0)
            F_main_menu.TS712.Text = koumoku_d(7, 12, 0)
            F_main_menu.TS713.Text = koumoku_d(7, 13, 0)
            F_main_menu.TS714.Text = koumoku_d(7, 14, 0)
            F_main_menu.TS715.Text = koumoku_d(7, 15, 0)
            F_main_menu.TS716.Text = koumoku_d(7, 16, 0)
            F_main_menu.TS717.Text = koumoku_d(7, 17, 0)
            F_main_menu.TS718.Text = koumoku_d(7, 18, 0)
            F_main_menu.TS719.Text = koumoku_d(7, 19, 0)

            ' Category 8, TS800 to TS819, from koumoku8.csv. The last two digits run 00 to 19 to
            ' match rows 0 to 19, so TS819 is the last row of this category.
            F_main_menu.TS800.Text = koumoku_d(8, 0, 0)
            F_main_menu.TS801.Text = koumoku_d(8, 1, 0)
            F_main_menu.TS802.Text = koumoku_d(8, 2, 0)
            F_main_menu.TS803.Text = koumoku_d(8, 3, 0)
            F_main_menu.TS804.Text = koumoku_d(8, 4, 0)
            F_main_menu.TS805.Text = koumoku_d(8, 5, 0)
            F_main_menu.TS806.Text = koumoku_d(8, 6, 0)
            F_main_menu.TS807.Text = koumoku_d(8, 7, 0)
            F_main_menu.TS808.Text = koumoku_d(8, 8, 0)
            F_main_menu.TS809.Text = koumoku_d(8, 9, 0)
            F_main_menu.TS810.Text = koumoku_d(8, 10, 0)
            F_main_menu.TS811.Text = koumoku_d(8, 11, 0)
            F_main_menu.TS812.Text = koumoku_d(8, 12, 0)
            F_main_menu.TS813.Text = koumoku_d(8, 13, 0)
            F_main_menu.TS814.Text = koumoku_d(8, 14, 0)
            F_main_menu.TS815.Text = koumoku_d(8, 15, 0)
            F_main_menu.TS816.Text = koumoku_d(8, 16, 0)
            F_main_menu.TS817.Text = koumoku_d(8, 17, 0)
            F_main_menu.TS818.Text = koumoku_d(8, 18, 0)
            F_main_menu.TS819.Text = koumoku_d(8, 19, 0)

            ' Category 9, the last, TS900 to TS919, from koumoku9.csv. After this block the master
            ' branch has set all 200 captions.
            F_main_menu.TS900.Text = koumoku_d(9, 0, 0)
            F_main_menu.TS901.Text = koumoku_d(9, 1, 0)
            F_main_menu.TS902.Text = koumoku_d(9, 2, 0)
            F_main_menu.TS903.Text = koumoku_d(9, 3, 0)
            F_main_menu.TS904.Text = koumoku_d(9, 4, 0)
            F_main_menu.TS905.Text = koumoku_d(9, 5, 0)
            F_main_menu.TS906.Text = koumoku_d(9, 6, 0)
            F_main_menu.TS907.Text = koumoku_d(9, 7, 0)
            F_main_menu.TS908.Text = koumoku_d(9, 8, 0)
            F_main_menu.TS909.Text = koumoku_d(9, 9, 0)
            F_main_menu.TS910.Text = koumoku_d(9, 10, 0)
            F_main_menu.TS911.Text = koumoku_d(9, 11, 0)
            F_main_menu.TS912.Text = koumoku_d(9, 12, 0)
            F_main_menu.TS913.Text = koumoku_d(9, 13, 0)
            F_main_menu.TS914.Text = koumoku_d(9, 14, 0)
            F_main_menu.TS915.Text = koumoku_d(9, 15, 0)
            F_main_menu.TS916.Text = koumoku_d(9, 16, 0)
            F_main_menu.TS917.Text = koumoku_d(9, 17, 0)
            F_main_menu.TS918.Text = koumoku_d(9, 18, 0)
            F_main_menu.TS919.Text = koumoku_d(9, 19, 0)
        Else
            F_main_menu.TS000.Text = koumoku_dl(0, 0, 0)
            F_main_menu.TS001.Text = koumoku_dl(0, 1, 0)
            F_main_menu.TS002.Text = koumoku_dl(0, 2, 0)
            F_main_menu.TS003.Text = koumoku_dl(0, 3, 0)
            F_main_menu.TS004.Text = koumoku_dl(0, 4, 0)
            F_main_menu.TS005.Text = koumoku_dl(0, 5, 0)
            F_main_menu.TS006.Text = koumoku_dl(0, 6, 0)
            F_main_menu.TS007.Text = koumoku_dl(0, 7, 0)
            F_main_menu.TS008.Text = koumoku_dl(0, 8, 0)
            F_main_menu.TS009.Text = koumoku_dl(0, 9, 0)
            F_main_menu.TS010.Text = koumoku_dl(0, 10, 0)
            F_main_menu.TS011.Text = koumoku_dl(0, 11, 0)
            F_main_menu.TS012.Text = koumoku_dl(0, 12, 0)
            F_main_menu.TS013.Text = koumoku_dl(0, 13, 0)
            F_main_menu.TS014.Text = koumoku_dl(0, 14, 0)
            F_main_menu.TS015.Text = koumoku_dl(0, 15, 0)
            F_main_menu.TS016.Text = koumoku_dl(0, 16, 0)
            F_main_menu.TS017.Text = koumoku_dl(0, 17, 0)
            F_main_menu.TS018.Text = koumoku_dl(0, 18, 0)
            F_main_menu.TS019.Text = koumoku_dl(0, 19, 0)

            ' Category 1 of the local set. A missing local file produces no message, so these
            ' captions can show the ReDim defaults without any warning.
            F_main_menu.TS100.Text = koumoku_dl(1, 0, 0)
            F_main_menu.TS101.Text = koumoku_dl(1, 1, 0)
            F_main_menu.TS102.Text = koumoku_dl(1, 2, 0)
            F_main_menu.TS103.Text = koumoku_dl(1, 3, 0)
            F_main_menu.TS104.Text = koumoku_dl(1, 4, 0)
            F_main_menu.TS105.Text = koumoku_dl(1, 5, 0)
            F_main_menu.TS106.Text = koumoku_dl(1, 6, 0)
            F_main_menu.TS107.Text = koumoku_dl(1, 7, 0)
            F_main_menu.TS108.Text = koumoku_dl(1, 8, 0)
            F_main_menu.TS109.Text = koumoku_dl(1, 9, 0)
            F_main_menu.TS110.Text = koumoku_dl(1, 10, 0)
            F_main_menu.TS111.Text = koumoku_dl(1, 11, 0)
            F_main_menu.TS112.Text = koumoku_dl(1, 12, 0)
            F_main_menu.TS113.Text = koumoku_dl(1, 13, 0)
            F_main_menu.TS114.Text = koumoku_dl(1, 14, 0)
            F_main_menu.TS115.Text = koumoku_dl(1, 15, 0)
            F_main_menu.TS116.Text = koumoku_dl(1, 16, 0)
            F_main_menu.TS117.Text = koumoku_dl(1, 17, 0)
            F_main_menu.TS118.Text = koumoku_dl(1, 18, 0)
            F_main_menu.TS119.Text = koumoku_dl(1, 19, 0)

            ' Category 2 of the local set, TS200 to TS219. Each control gets the same row it gets
            ' in the master branch; only the array differs.
            F_main_menu.TS200.Text = koumoku_dl(2, 0, 0)
            F_main_menu.TS201.Text = koumoku_dl(2, 1, 0)
            F_main_menu.TS202.Text = koumoku_dl(2, 2, 0)
            F_main_menu.TS203.Text = koumoku_dl(2, 3, 0)
            F_main_menu.TS204.Text = koumoku_dl(2, 4, 0)
            F_main_menu.TS205.Text = koumoku_dl(2, 5, 0)
            F_main_menu.TS206.Text = koumoku_dl(2, 6, 0)
            F_main_menu.TS207.Text = koumoku_dl(2, 7, 0)
            F_main_menu.TS208.Text = koumoku_dl(2, 8, 0)
            F_main_menu.TS209.Text = koumoku_dl(2, 9, 0)
            F_main_menu.TS210.Text = koumoku_dl(2, 10, 0)
            F_main_menu.TS211.Text = koumoku_dl(2, 11, 0)
            F_main_menu.TS212.Text = koumoku_dl(2, 12, 0)
            F_main_menu.TS213.Text = koumoku_dl(2, 13, 0)
            F_main_menu.TS214.Text = koumoku_dl(2, 14, 0)
            F_main_menu.TS215.Text = koumoku_dl(2, 15, 0)
            F_main_menu.TS216.Text = koumoku_dl(2, 16, 0)
            F_main_menu.TS217.Text = koumoku_dl(2, 17, 0)
            F_main_menu.TS218.Text = koumoku_dl(2, 18, 0)
            F_main_menu.TS219.Text = koumoku_dl(2, 19, 0)

            F_main_menu.TS300.Text = koumoku_dl(3, 0, 0)
            F_main_menu.TS301.Text = koumoku_dl(3, 1, 0)
            F_main_menu.TS302.Text = koumoku_dl(3, 2, 0)
            F_main_menu.TS303.Text = koumoku_dl(3, 3, 0)
            F_main_menu.TS304.Text = koumoku_dl(3, 4, 0)
            F_main_menu.TS305.Text = koumoku_dl(3, 5, 0)
            F_main_menu.TS306.Text = koumoku_dl(3, 6, 0)
            F_main_menu.TS307.Text = koumoku_dl(3, 7, 0)
            F_main_menu.TS308.Text = koumoku_dl(3, 8, 0)
            F_main_menu.TS309.Text = koumoku_dl(3, 9, 0)
            F_main_menu.TS310.Text = koumoku_dl(3, 10, 0)
            F_main_menu.TS311.Text = koumoku_dl(3, 11, 0)
            F_main_menu.TS312.Text = koumoku_dl(3, 12, 0)
            F_main_menu.TS313.Text = koumoku_dl(3, 13, 0)
            F_main_menu.TS314.Text = koumoku_dl(3, 14, 0)
            F_main_menu.TS315.Text = koumoku_dl(3, 15, 0)
            F_main_menu.TS316.Text = koumoku_dl(3, 16, 0)
            F_main_menu.TS317.Text = koumoku_dl(3, 17, 0)
            F_main_menu.TS318.Text = koumoku_dl(3, 18, 0)
            F_main_menu.TS319.Text = koumoku_dl(3, 19, 0)

            ' Category 4 of the local set. A blank line in the local file stores nothing, so its
            ' row keeps its earlier value and this caption shows that value.
            F_main_menu.TS400.Text = koumoku_dl(4, 0, 0)
            F_main_menu.TS401.Text = koumoku_dl(4, 1, 0)
            F_main_menu.TS402.Text = koumoku_dl(4, 2, 0)
            F_main_menu.TS403.Text = koumoku_dl(4, 3, 0)
            F_main_menu.TS404.Text = koumoku_dl(4, 4, 0)
            F_main_menu.TS405.Text = koumoku_dl(4, 5, 0)
            F_main_menu.TS406.Text = koumoku_dl(4, 6, 0)
            F_main_menu.TS407.Text = koumoku_dl(4, 7, 0)
            F_main_menu.TS408.Text = koumoku_dl(4, 8, 0)
            F_main_menu.TS409.Text = koumoku_dl(4, 9, 0)
            F_main_menu.TS410.Text = koumoku_dl(4, 10, 0)
            F_main_menu.TS411.Text = koumoku_dl(4, 11, 0)
            F_main_menu.TS412.Text = koumoku_dl(4, 12, 0)
            F_main_menu.TS413.Text = koumoku_dl(4, 13, 0)
            F_main_menu.TS414.Text = koumoku_dl(4, 14, 0)
            F_main_menu.TS415.Text = koumoku_dl(4, 15, 0)
            F_main_menu.TS416.Text = koumoku_dl(4, 16, 0)
            F_main_menu.TS417.Text = koumoku_dl(4, 17, 0)
            F_main_menu.TS418.Text = koumoku_dl(4, 18, 0)
            F_main_menu.TS419.Text = koumoku_dl(4, 19, 0)

            ' Category 5 of the local set. Only column 0 feeds captions; the fields after the
            ' first comma reach the screen only through tooltip_put.
            F_main_menu.TS500.Text = koumoku_dl(5, 0, 0)
            F_main_menu.TS501.Text = koumoku_dl(5, 1, 0)
            F_main_menu.TS502.Text = koumoku_dl(5, 2, 0)
            F_main_menu.TS503.Text = koumoku_dl(5, 3, 0)
            F_main_menu.TS504.Text = koumoku_dl(5, 4, 0)
            F_main_menu.TS505.Text = koumoku_dl(5, 5, 0)
            F_main_menu.TS506.Text = koumoku_dl(5, 6, 0)
            F_main_menu.TS507.Text = koumoku_dl(5, 7, 0)
            F_main_menu.TS508.Text = koumoku_dl(5, 8, 0)
            F_main_menu.TS509.Text = koumoku_dl(5, 9, 0)
            F_main_menu.TS510.Text = koumoku_dl(5, 10, 0)
            F_main_menu.TS511.Text = koumoku_dl(5, 11, 0)
            F_main_menu.TS512.Text = koumoku_dl(5, 12, 0)
            F_main_menu.TS513.Text = koumoku_dl(5, 13, 0)
            F_main_menu.TS514.Text = koumoku_dl(5, 14, 0)
            F_main_menu.TS515.Text = koumoku_dl(5, 15, 0)
            F_main_menu.TS516.Text = koumoku_dl(5, 16, 0)
            F_main_menu.TS517.Text = koumoku_dl(5, 17, 0)
            F_main_menu.TS518.Text = koumoku_dl(5, 18, 0)
            F_main_menu.TS519.Text = koumoku_dl(5, 19, 0)

            ' Category 6 of the local set. TS613 here is row 13, the fifteenth line of the local
            ' koumoku6.csv.
            F_main_menu.TS600.Text = koumoku_dl(6, 0, 0)
            F_main_menu.TS601.Text = koumoku_dl(6, 1, 0)
            F_main_menu.TS602.Text = koumoku_dl(6, 2, 0)
            F_main_menu.TS603.Text = koumoku_dl(6, 3, 0)
            F_main_menu.TS604.Text = koumoku_dl(6, 4, 0)
            F_main_menu.TS605.Text = koumoku_dl(6, 5, 0)
            F_main_menu.TS606.Text = koumoku_dl(6, 6, 0)
            F_main_menu.TS607.Text = koumoku_dl(6, 7, 0)
            F_main_menu.TS608.Text = koumoku_dl(6, 8, 0)
            F_main_menu.TS609.Text = koumoku_dl(6, 9, 0)
            F_main_menu.TS610.Text = koumoku_dl(6, 10, 0)
            F_main_menu.TS611.Text = koumoku_dl(6, 11, 0)
            F_main_menu.TS612.Text = koumoku_dl(6, 12, 0)
            F_main_menu.TS613.Text = koumoku_dl(6, 13, 0)
            F_main_menu.TS614.Text = koumoku_dl(6, 14, 0)
            F_main_menu.TS615.Text = koumoku_dl(6, 15, 0)
            F_main_menu.TS616.Text = koumoku_dl(6, 16, 0)
            F_main_menu.TS617.Text = koumoku_dl(6, 17, 0)
            F_main_menu.TS618.Text = koumoku_dl(6, 18, 0)
            F_main_menu.TS619.Text = koumoku_dl(6, 19, 0)

            ' Category 7 of the local set. Rows beyond the last line of a shorter local file keep
            ' their earlier values. If those values are empty, MAX_K hides the rows that lie past
            ' the last captioned one.
            F_main_menu.TS700.Text = koumoku_dl(7, 0, 0)
            F_main_menu.TS701.Text = koumoku_dl(7, 1, 0)
            F_main_menu.TS702.Text = koumoku_dl(7, 2, 0)
            F_main_menu.TS703.Text = koumoku_dl(7, 3, 0)
            F_main_menu.TS704.Text = koumoku_dl(7, 4, 0)
            F_main_menu.TS705.Text = koumoku_dl(7, 5, 0)
            F_main_menu.TS706.Text = koumoku_dl(7, 6, 0)
            F_main_menu.TS707.Text = koumoku_dl(7, 7, 0)
            F_main_menu.TS708.Text = koumoku_dl(7, 8, 0)
            F_main_menu.TS709.Text = koumoku_dl(7, 9, 0)
            F_main_menu.TS710.Text = koumoku_dl(7, 10, 0)
            F_main_menu.TS711.Text = koumoku_dl(7, 11, 0)
            F_main_menu.TS712.Text = koumoku_dl(7, 12, 0)
            F_main_menu.TS713.Text = koumoku_dl(7, 13, 0)
            F_main_menu.TS714.Text = koumoku_dl(7, 14, 0)
            F_main_menu.TS715.Text = koumoku_dl(7, 15, 0)
            F_main_menu.TS716.Text = koumoku_dl(7, 16, 0)
            F_main_menu.TS717.Text = koumoku_dl(7, 17, 0)
            F_main_menu.TS718.Text = koumoku_dl(7, 18, 0)
            F_main_menu.TS719.Text = koumoku_dl(7, 19, 0)

            ' Category 8 of the local set, TS800 to TS819. These are the same controls the master
            ' branch sets, so whichever mode_f ran last decides what they show.
            F_main_menu.TS800.Text = koumoku_dl(8, 0, 0)
            F_main_menu.TS801.Text = koumoku_dl(8, 1, 0)
            F_main_menu.TS802.Text = koumoku_dl(8, 2, 0)
            F_main_menu.TS803.Text = koumoku_dl(8, 3, 0)
            F_main_menu.TS804.Text = koumoku_dl(8, 4, 0)
            F_main_menu.TS805.Text = koumoku_dl(8, 5, 0)
            F_main_menu.TS806.Text = koumoku_dl(8, 6, 0)
            F_main_menu.TS807.Text = koumoku_dl(8, 7, 0)
            F_main_menu.TS808.Text = koumoku_dl(8, 8, 0)
            F_main_menu.TS809.Text = koumoku_dl(8, 9, 0)
            F_main_menu.TS810.Text = koumoku_dl(8, 10, 0)
            F_main_menu.TS811.Text = koumoku_dl(8, 11, 0)
            F_main_menu.TS812.Text = koumoku_dl(8, 12, 0)
            F_main_menu.TS813.Text = koumoku_dl(8, 13, 0)
            F_main_menu.TS814.Text = koumoku_dl(8, 14, 0)
            F_main_menu.TS815.Text = koumoku_dl(8, 15, 0)
            F_main_menu.TS816.Text = koumoku_dl(8, 16, 0)
            F_main_menu.TS817.Text = koumoku_dl(8, 17, 0)
            F_main_menu.TS818.Text = koumoku_dl(8, 18, 0)
            F_main_menu.TS819.Text = koumoku_dl(8, 19, 0)

            ' The last local category. Once it is set, MAX_K runs with the same mode_f, so
            ' visibility follows the same set as the captions.
            F_main_menu.TS900.Text = koumoku_dl(9, 0, 0)
            F_main_menu.TS901.Text = koumoku_dl(9, 1, 0)
            F_main_menu.TS902.Text = koumoku_dl(9, 2, 0)
            F_main_menu.TS903.Text = koumoku_dl(9, 3, 0)
            F_main_menu.TS904.Text = koumoku_dl(9, 4, 0)
            F_main_menu.TS905.Text = koumoku_dl(9, 5, 0)
            F_main_menu.TS906.Text = koumoku_dl(9, 6, 0)
            F_main_menu.TS907.Text = koumoku_dl(9, 7, 0)
            F_main_menu.TS908.Text = koumoku_dl(9, 8, 0)
            F_main_menu.TS909.Text = koumoku_dl(9, 9, 0)
            F_main_menu.TS910.Text = koumoku_dl(9, 10, 0)
            F_main_menu.TS911.Text = koumoku_dl(9, 11, 0)
            F_main_menu.TS912.Text = koumoku_dl(9, 12, 0)
            F_main_menu.TS913.Text = koumoku_dl(9, 13, 0)
            F_main_menu.TS914.Text = koumoku_dl(9, 14, 0)
            F_main_menu.TS915.Text = koumoku_dl(9, 15, 0)
            F_main_menu.TS916.Text = koumoku_dl(9, 16, 0)
            F_main_menu.TS917.Text = koumoku_dl(9, 17, 0)
            F_main_menu.TS918.Text = koumoku_dl(9, 18, 0)
            F_main_menu.TS919.Text = koumoku_dl(9, 19, 0)
        End If
        ' Runs only after all captions are set. It hides every item, then shows rows 0 up to the
        ' last captioned row of each category.
        MAX_K(mode_f)
    End Sub

    'ツールチップを出力
    ''' <summary>ツールチップを出力</summary>
    ''' <param name="mode_f">True=転送側,False=ローカル側</param>
    ''' <remarks>ツールチップを出力</remarks>
    Public Sub tooltip_put(ByVal mode_f As Boolean)
        ' Sets ToolTipText only. Captions and visibility stay as koumoku_put left them, so this
        ' can run before or after it.
        On Error Resume Next

        ' Both branches read column 1, the second comma-separated field of each item line. Column
        ' 0 went to the captions, and columns 2 to 12 are not used here.
        If mode_f Then
            ' Example: a row-0 line "Save,Writes the data,3" in koumoku0.csv gives TS000 the
            ' tooltip "Writes the data". A line with no comma stores only column 0, so column 1
            ' keeps its earlier value.
            F_main_menu.TS000.ToolTipText = koumoku_d(0, 0, 1)
            F_main_menu.TS001.ToolTipText = koumoku_d(0, 1, 1)
            F_main_menu.TS002.ToolTipText = koumoku_d(0, 2, 1)
            F_main_menu.TS003.ToolTipText = koumoku_d(0, 3, 1)
            F_main_menu.TS004.ToolTipText = koumoku_d(0, 4, 1)
            F_main_menu.TS005.ToolTipText = koumoku_d(0, 5, 1)
            F_main_menu.TS006.ToolTipText = koumoku_d(0, 6, 1)
            F_main_menu.TS007.ToolTipText = koumoku_d(0, 7, 1)
            F_main_menu.TS008.ToolTipText = koumoku_d(0, 8, 1)
            ' Tooltips are set for all twenty rows, whether or not MAX_K showed the item.
            F_main_menu.TS009.ToolTipText = koumoku_d(0, 9, 1)
            F_main_menu.TS010.ToolTipText = koumoku_d(0, 10, 1)
            F_main_menu.TS011.ToolTipText = koumoku_d(0, 11, 1)
            F_main_menu.TS012.ToolTipText = koumoku_d(0, 12, 1)
            F_main_menu.TS013.ToolTipText = koumoku_d(0, 13, 1)
            F_main_menu.TS014.ToolTipText = koumoku_d(0, 14, 1)
            F_main_menu.TS015.ToolTipText = koumoku_d(0, 15, 1)
            F_main_menu.TS016.ToolTipText = koumoku_d(0, 16, 1)
            F_main_menu.TS017.ToolTipText = koumoku_d(0, 17, 1)
            F_main_menu.TS018.ToolTipText = koumoku_d(0, 18, 1)
            ' Row 19, from the 21st line of koumoku0.csv counting the header.
            F_main_menu.TS019.ToolTipText = koumoku_d(0, 19, 1)

            ' Category 1 tooltips, TS100 to TS119, taken from column 1 of the rows read from
            ' koumoku1.csv.
            F_main_menu.TS100.ToolTipText = koumoku_d(1, 0, 1)
            F_main_menu.TS101.ToolTipText = koumoku_d(1, 1, 1)
            F_main_menu.TS102.ToolTipText = koumoku_d(1, 2, 1)
            F_main_menu.TS103.ToolTipText = koumoku_d(1, 3, 1)
            F_main_menu.TS104.ToolTipText = koumoku_d(1, 4, 1)
            F_main_menu.TS105.ToolTipText = koumoku_d(1, 5, 1)
            F_main_menu.TS106.ToolTipText = koumoku_d(1, 6, 1)
            F_main_menu.TS107.ToolTipText = koumoku_d(1, 7, 1)
            F_main_menu.TS108.ToolTipText = koumoku_d(1, 8, 1)
            F_main_menu.TS109.ToolTipText = koumoku_d(1, 9, 1)
            F_main_menu.TS110.ToolTipText = koumoku_d(1, 10, 1)
            F_main_menu.TS111.ToolTipText = koumoku_d(1, 11, 1)
            F_main_menu.TS112.ToolTipText = koumoku_d(1, 12, 1)
            F_main_menu.TS113.ToolTipText = koumoku_d(1, 13, 1)
            F_main_menu.TS114.ToolTipText = koumoku_d(1, 14, 1)
            F_main_menu.TS115.ToolTipText = koumoku_d(1, 15, 1)
            F_main_menu.TS116.ToolTipText = koumoku_d(1, 16, 1)
            F_main_menu.TS117.ToolTipText = koumoku_d(1, 17, 1)
            F_main_menu.TS118.ToolTipText = koumoku_d(1, 18, 1)
            F_main_menu.TS119.ToolTipText = koumoku_d(1, 19, 1)

            ' Category 2. A line with an empty second field, such as "Exit,,x", gives an empty
            ' tooltip.
            F_main_menu.TS200.ToolTipText = koumoku_d(2, 0, 1)
            F_main_menu.TS201.ToolTipText = koumoku_d(2, 1, 1)
            F_main_menu.TS202.ToolTipText = koumoku_d(2, 2, 1)
            F_main_menu.TS203.ToolTipText = koumoku_d(2, 3, 1)
            F_main_menu.TS204.ToolTipText = koumoku_d(2, 4, 1)
            F_main_menu.TS205.ToolTipText = koumoku_d(2, 5, 1)
            F_main_menu.TS206.ToolTipText = koumoku_d(2, 6, 1)
            F_main_menu.TS207.ToolTipText = koumoku_d(2, 7, 1)
            F_main_menu.TS208.ToolTipText = koumoku_d(2, 8, 1)
            F_main_menu.TS209.ToolTipText = koumoku_d(2, 9, 1)
            F_main_menu.TS210.ToolTipText = koumoku_d(2, 10, 1)
            F_main_menu.TS211.ToolTipText = koumoku_d(2, 11, 1)
            F_main_menu.TS212.ToolTipText = koumoku_d(2, 12, 1)
            F_main_menu.TS213.ToolTipText = koumoku_d(2, 13, 1)
            F_main_menu.TS214.ToolTipText = koumoku_d(2, 14, 1)
            F_main_menu.TS215.ToolTipText = koumoku_d(2, 15, 1)
            F_main_menu.TS216.ToolTipText = koumoku_d(2, 16, 1)
            F_main_menu.TS217.ToolTipText = koumoku_d(2, 17, 1)
            F_main_menu.TS218.ToolTipText = koumoku_d(2, 18, 1)
            F_main_menu.TS219.ToolTipText = koumoku_d(2, 19, 1)

            ' Category 3. A tooltip that contains a comma is cut there; the rest moves into column
            ' 2, which is not shown.
            F_main_menu.TS300.ToolTipText = koumoku_d(3, 0, 1)
            F_main_menu.TS301.ToolTipText = koumoku_d(3, 1, 1)
            F_main_menu.TS302.ToolTipText = koumoku_d(3, 2, 1)
            F_main_menu.TS303.ToolTipText = koumoku_d(3, 3, 1)
            F_main_menu.TS304.ToolTipText = koumoku_d(3, 4, 1)
            F_main_menu.TS305.ToolTipText = koumoku_d(3, 5, 1)
            F_main_menu.TS306.ToolTipText = koumoku_d(3, 6, 1)
            F_main_menu.TS307.ToolTipText = koumoku_d(3, 7, 1)
            F_main_menu.TS308.ToolTipText = koumoku_d(3, 8, 1)
            F_main_menu.TS309.ToolTipText = koumoku_d(3, 9, 1)
            F_main_menu.TS310.ToolTipText = koumoku_d(3, 10, 1)
            F_main_menu.TS311.ToolTipText = koumoku_d(3, 11, 1)
            F_main_menu.TS312.ToolTipText = koumoku_d(3, 12, 1)
            F_main_menu.TS313.ToolTipText = koumoku_d(3, 13, 1)
            F_main_menu.TS314.ToolTipText = koumoku_d(3, 14, 1)
            F_main_menu.TS315.ToolTipText = koumoku_d(3, 15, 1)
            F_main_menu.TS316.ToolTipText = koumoku_d(3, 16, 1)
            F_main_menu.TS317.ToolTipText = koumoku_d(3, 17, 1)
            F_main_menu.TS318.ToolTipText = koumoku_d(3, 18, 1)
            F_main_menu.TS319.ToolTipText = koumoku_d(3, 19, 1)

            ' Category 4, TS400 to TS419. Each row again maps to line row + 2 of koumoku4.csv.
            F_main_menu.TS400.ToolTipText = koumoku_d(4, 0, 1)
            F_main_menu.TS401.ToolTipText = koumoku_d(4, 1, 1)
            F_main_menu.TS402.ToolTipText = koumoku_d(4, 2, 1)
            F_main_menu.TS403.ToolTipText = koumoku_d(4, 3, 1)
            F_main_menu.TS404.ToolTipText = koumoku_d(4, 4, 1)
            F_main_menu.TS405.ToolTipText = koumoku_d(4, 5, 1)
            F_main_menu.TS406.ToolTipText = koumoku_d(4, 6, 1)
            F_main_menu.TS407.ToolTipText = koumoku_d(4, 7, 1)
            F_main_menu.TS408.ToolTipText = koumoku_d(4, 8, 1)
            F_main_menu.TS409.ToolTipText = koumoku_d(4, 9, 1)
            F_main_menu.TS410.ToolTipText = koumoku_d(4, 10, 1)
            F_main_menu.TS411.ToolTipText = koumoku_d(4, 11, 1)
            F_main_menu.TS412.ToolTipText = koumoku_d(4, 12, 1)
            F_main_menu.TS413.ToolTipText = koumoku_d(4, 13, 1)
            F_main_menu.TS414.ToolTipText = koumoku_d(4, 14, 1)
            F_main_menu.TS415.ToolTipText = koumoku_d(4, 15, 1)
            F_main_menu.TS416.ToolTipText = koumoku_d(4, 16, 1)
            F_main_menu.TS417.ToolTipText = koumoku_d(4, 17, 1)
            F_main_menu.TS418.ToolTipText = koumoku_d(4, 18, 1)
            F_main_menu.TS419.ToolTipText = koumoku_d(4, 19, 1)

            ' Category 5. A control's tooltip and caption always come from the same row of the
            ' same array, because both subs use the same indices.
            F_main_menu.TS500.ToolTipText = koumoku_d(5, 0, 1)
            F_main_menu.TS501.ToolTipText = koumoku_d(5, 1, 1)
            F_main_menu.TS502.ToolTipText = koumoku_d(5, 2, 1)
            F_main_menu.TS503.ToolTipText = koumoku_d(5, 3, 1)
            F_main_menu.TS504.ToolTipText = koumoku_d(5, 4, 1)
            F_main_menu.TS505.ToolTipText = koumoku_d(5, 5, 1)
            F_main_menu.TS506.ToolTipText = koumoku_d(5, 6, 1)
            F_main_menu.TS507.ToolTipText = koumoku_d(5, 7, 1)
            F_main_menu.TS508.ToolTipText = koumoku_d(5, 8, 1)
            F_main_menu.TS509.ToolTipText = koumoku_d(5, 9, 1)
            F_main_menu.TS510.ToolTipText = koumoku_d(5, 10, 1)
            F_main_menu.TS511.ToolTipText = koumoku_d(5, 11, 1)
            F_main_menu.TS512.ToolTipText = koumoku_d(5, 12, 1)
            F_main_menu.TS513.ToolTipText = koumoku_d(5, 13, 1)
            F_main_menu.TS514.ToolTipText = koumoku_d(5, 14, 1)
            F_main_menu.TS515.ToolTipText = koumoku_d(5, 15, 1)
            F_main_menu.TS516.ToolTipText = koumoku_d(5, 16, 1)
            F_main_menu.TS517.ToolTipText = koumoku_d(5, 17, 1)
            F_main_menu.TS518.ToolTipText = koumoku_d(5, 18, 1)
            F_main_menu.TS519.ToolTipText = koumoku_d(5, 19, 1)

            F_main_menu.TS600.ToolTipText = koumoku_d(6, 0, 1)
            F_main_menu.TS601.ToolTipText = koumoku_d(6, 1, 1)
            F_main_menu.TS602.ToolTipText = koumoku_d(6, 2, 1)
            F_main_menu.TS603.ToolTipText = koumoku_d(6, 3, 1)
            F_main_menu.TS604.ToolTipText = koumoku_d(6, 4, 1)
            F_main_menu.TS605.ToolTipText = koumoku_d(6, 5, 1)
            F_main_menu.TS606.ToolTipText = koumoku_d(6, 6, 1)
            F_main_menu.TS607.ToolTipText = koumoku_d(6, 7, 1)
            F_main_menu.TS608.ToolTipText = koumoku_d(6, 8, 1)
            F_main_menu.TS609.ToolTipText = koumoku_d(6, 9, 1)
            F_main_menu.TS610.ToolTipText = koumoku_d(6, 10, 1)
            F_main_menu.TS611.ToolTipText = koumoku_d(6, 11, 1)
            F_main_menu.TS612.ToolTipText = koumoku_d(6, 12, 1)
            F_main_menu.TS613.ToolTipText = koumoku_d(6, 13, 1)
            F_main_menu.TS614.ToolTipText = koumoku_d(6, 14, 1)
            F_main_menu.TS615.ToolTipText = koumoku_d(6, 15, 1)
            F_main_menu.TS616.ToolTipText = koumoku_d(6, 16, 1)
            F_main_menu.TS617.ToolTipText = koumoku_d(6, 17, 1)
            F_main_menu.TS618.ToolTipText = koumoku_d(6, 18, 1)
            F_main_menu.TS619.ToolTipText = koumoku_d(6, 19, 1)

            ' Category 7. If the master koumoku7.csv was missing, these tooltips come from
            ' whatever the array held before.
            F_main_menu.TS700.ToolTipText = koumoku_d(7, 0, 1)
            F_main_menu.TS701.ToolTipText = koumoku_d(7, 1, 1)
            F_main_menu.TS702.ToolTipText = koumoku_d(7, 2, 1)
            F_main_menu.TS703.ToolTipText = koumoku_d(7, 3, 1)
            F_main_menu.TS704.ToolTipText = koumoku_d(7, 4, 1)
            F_main_menu.TS705.ToolTipText = koumoku_d(7, 5, 1)
            F_main_menu.TS706.ToolTipText = koumoku_d(7, 6, 1)
            F_main_menu.TS707.ToolTipText = koumoku_d(7, 7, 1)
            F_main_menu.TS708.ToolTipText = koumoku_d(7, 8, 1)
            F_main_menu.TS709.ToolTipText = koumoku_d(7, 9, 1)
            F_main_menu.TS710.ToolTipText = koumoku_d(7, 10, 1)
            F_main_menu.TS711.ToolTipText = koumoku_d(7, 11, 1)
            F_main_menu.TS712.ToolTipText = koumoku_d(7, 12, 1)
            F_main_menu.TS713.ToolTipText = koumoku_d(7, 13, 1)
            F_main_menu.TS714.ToolTipText = koumoku_d(7, 14, 1)
            F_main_menu.TS715.ToolTipText = koumoku_d(7, 15, 1)
            F_main_menu.TS716.ToolTipText = koumoku_d(7, 16, 1)
            F_main_menu.TS717.ToolTipText = koumoku_d(7, 17, 1)
            F_main_menu.TS718.ToolTipText = koumoku_d(7, 18, 1)
            F_main_menu.TS719.ToolTipText = koumoku_d(7, 19, 1)

            ' Category 8, TS800 to TS819. A row whose line had only a caption keeps the tooltip
            ' value left by an earlier read or by the ReDim.
            F_main_menu.TS800.ToolTipText = koumoku_d(8, 0, 1)
            F_main_menu.TS801.ToolTipText = koumoku_d(8, 1, 1)
            F_main_menu.TS802.ToolTipText = koumoku_d(8, 2, 1)
            F_main_menu.TS803.ToolTipText = koumoku_d(8, 3, 1)
            F_main_menu.TS804.ToolTipText = koumoku_d(8, 4, 1)
            F_main_menu.TS805.ToolTipText = koumoku_d(8, 5, 1)
            F_main_menu.TS806.ToolTipText = koumoku_d(8, 6, 1)
            F_main_menu.TS807.ToolTipText = koumoku_d(8, 7, 1)
            F_main_menu.TS808.ToolTipText = koumoku_d(8, 8, 1)
            F_main_menu.TS809.ToolTipText = koumoku_d(8, 9, 1)
            F_main_menu.TS810.ToolTipText = koumoku_d(8, 10, 1)
            F_main_menu.TS811.ToolTipText = koumoku_d(8, 11, 1)
            F_main_menu.TS812.ToolTipText = koumoku_d(8, 12, 1)
            F_main_menu.TS813.ToolTipText = koumoku_d(8, 13, 1)
            F_main_menu.TS814.ToolTipText = koumoku_d(8, 14, 1)
            F_main_menu.TS815.ToolTipText = koumoku_d(8, 15, 1)
            F_main_menu.TS816.ToolTipText = koumoku_d(8, 16, 1)
            F_main_menu.TS817.ToolTipText = koumoku_d(8, 17, 1)
            F_main_menu.TS818.ToolTipText = koumoku_d(8, 18, 1)
            F_main_menu.TS819.ToolTipText = koumoku_d(8, 19, 1)

            ' Category 9, the last master block. After it, all 200 tooltips come from koumoku_d.
            F_main_menu.TS900.ToolTipText = koumoku_d(9, 0, 1)
            F_main_menu.TS901.ToolTipText = koumoku_d(9, 1, 1)
            F_main_menu.TS902.ToolTipText = koumoku_d(9, 2, 1)
            F_main_menu.TS903.ToolTipText = koumoku_d(9, 3, 1)
            F_main_menu.TS904.ToolTipText = koumoku_d(9, 4, 1)
            F_main_menu.TS905.ToolTipText = koumoku_d(9, 5, 1)
            F_main_menu.TS906.ToolTipText = koumoku_d(9, 6, 1)
            F_main_menu.TS907.ToolTipText = koumoku_d(9, 7, 1)
            F_main_menu.TS908.ToolTipText = koumoku_d(9, 8, 1)
            F_main_menu.TS909.ToolTipText = koumoku_d(9, 9, 1)
            F_main_menu.TS910.ToolTipText = koumoku_d(9, 10, 1)
            F_main_menu.TS911.ToolTipText = koumoku_d(9, 11, 1)
            F_main_menu.TS912.ToolTipText = koumoku_d(9, 12, 1)
            F_main_menu.TS913.ToolTipText = koumoku_d(9, 13, 1)
            F_main_menu.TS914.ToolTipText = koumoku_d(9, 14, 1)
            F_main_menu.TS915.ToolTipText = koumoku_d(9, 15, 1)
            F_main_menu.TS916.ToolTipText = koumoku_d(9, 16, 1)
            F_main_menu.TS917.ToolTipText = koumoku_d(9, 17, 1)
            F_main_menu.TS918.ToolTipText = koumoku_d(9, 18, 1)
            F_main_menu.TS919.ToolTipText = koumoku_d(9, 19, 1)
        Else
            F_main_menu.TS000.ToolTipText = koumoku_dl(0, 0, 1)
            F_main_menu.TS001.ToolTipText = koumoku_dl(0, 1, 1)
            F_main_menu.TS002.ToolTipText = koumoku_dl(0, 2, 1)
            F_main_menu.TS003.ToolTipText = koumoku_dl(0, 3, 1)
            F_main_menu.TS004.ToolTipText = koumoku_dl(0, 4, 1)
            F_main_menu.TS005.ToolTipText = koumoku_dl(0, 5, 1)
            F_main_menu.TS006.ToolTipText = koumoku_dl(0, 6, 1)
            F_main_menu.TS007.ToolTipText = koumoku_dl(0, 7, 1)
            F_main_menu.TS008.ToolTipText = koumoku_dl(0, 8, 1)
            F_main_menu.TS009.ToolTipText = koumoku_dl(0, 9, 1)
            F_main_menu.TS010.ToolTipText = koumoku_dl(0, 10, 1)
            F_main_menu.TS011.ToolTipText = koumoku_dl(0, 11, 1)
            F_main_menu.TS012.ToolTipText = koumoku_dl(0, 12, 1)
            F_main_menu.TS013.ToolTipText = koumoku_dl(0, 13, 1)
            F_main_menu.TS014.ToolTipText = koumoku_dl(0, 14, 1)
            F_main_menu.TS015.ToolTipText = koumoku_dl(0, 15, 1)
            F_main_menu.TS016.ToolTipText = koumoku_dl(0, 16, 1)
            F_main_menu.TS017.ToolTipText = koumoku_dl(0, 17, 1)
            F_main_menu.TS018.ToolTipText = koumoku_dl(0, 18, 1)
            F_main_menu.TS019.ToolTipText = koumoku_dl(0, 19, 1)

            ' Category 1 of the local set, TS100 to TS119.
            F_main_menu.TS100.ToolTipText = koumoku_dl(1, 0, 1)
            F_main_menu.TS101.ToolTipText = koumoku_dl(1, 1, 1)
            F_main_menu.TS102.ToolTipText = koumoku_dl(1, 2, 1)
            F_main_menu.TS103.ToolTipText = koumoku_dl(1, 3, 1)
            F_main_menu.TS104.ToolTipText = koumoku_dl(1, 4, 1)
            F_main_menu.TS105.ToolTipText = koumoku_dl(1, 5, 1)
            F_main_menu.TS106.ToolTipText = koumoku_dl(1, 6, 1)
            F_main_menu.TS107.ToolTipText = koumoku_dl(1, 7, 1)
            F_main_menu.TS108.ToolTipText = koumoku_dl(1, 8, 1)
            F_main_menu.TS109.ToolTipText = koumoku_dl(1, 9, 1)
            F_main_menu.TS110.ToolTipText = koumoku_dl(1, 10, 1)
            F_main_menu.TS111.ToolTipText = koumoku_dl(1, 11, 1)
            F_main_menu.TS112.ToolTipText = koumoku_dl(1, 12, 1)
            F_main_menu.TS113.ToolTipText = koumoku_dl(1, 13, 1)
            F_main_menu.TS114.ToolTipText = koumoku_dl(1, 14, 1)
            F_main_menu.TS115.ToolTipText = koumoku_dl(1, 15, 1)
            F_main_menu.TS116.ToolTipText = koumoku_dl(1, 16, 1)
            F_main_menu.TS117.ToolTipText = koumoku_dl(1, 17, 1)
            F_main_menu.TS118.ToolTipText = koumoku_dl(1, 18, 1)
            F_main_menu.TS119.ToolTipText = koumoku_dl(1, 19, 1)

            ' Category 2 of the local set. A local file that is shorter than the master leaves its
            ' later rows with the earlier contents of koumoku_dl, not the master text.
            F_main_menu.TS200.ToolTipText = koumoku_dl(2, 0, 1)
            F_main_menu.TS201.ToolTipText = koumoku_dl(2, 1, 1)
            F_main_menu.TS202.ToolTipText = koumoku_dl(2, 2, 1)
            F_main_menu.TS203.ToolTipText = koumoku_dl(2, 3, 1)
            F_main_menu.TS204.ToolTipText = koumoku_dl(2, 4, 1)
            F_main_menu.TS205.ToolTipText = koumoku_dl(2, 5, 1)
            F_main_menu.TS206.ToolTipText = koumoku_dl(2, 6, 1)
            F_main_menu.TS207.ToolTipText = koumoku_dl(2, 7, 1)
            F_main_menu.TS208.ToolTipText = koumoku_dl(2, 8, 1)
            F_main_menu.TS209.ToolTipText = koumoku_dl(2, 9, 1)
            F_main_menu.TS210.ToolTipText = koumoku_dl(2, 10, 1)
            F_main_menu.TS211.ToolTipText = koumoku_dl(2, 11, 1)
            F_main_menu.TS212.ToolTipText = koumoku_dl(2, 12, 1)
            F_main_menu.TS213.ToolTipText = koumoku_dl(2, 13, 1)
            F_main_menu.TS214.ToolTipText = koumoku_dl(2, 14, 1)
            F_main_menu.TS215.ToolTipText = koumoku_dl(2, 15, 1)
            F_main_menu.TS216.ToolTipText = koumoku_dl(2, 16, 1)
            F_main_menu.TS217.ToolTipText = koumoku_dl(2, 17, 1)
            F_main_menu.TS218.ToolTipText = koumoku_dl(2, 18, 1)
            F_main_menu.TS219.ToolTipText = koumoku_dl(2, 19, 1)

            F_main_menu.TS300.ToolTipText = koumoku_dl(3, 0, 1)
            F_main_menu.TS301.ToolTipText = koumoku_dl(3, 1, 1)
            F_main_menu.TS302.ToolTipText = koumoku_dl(3, 2, 1)
            F_main_menu.TS303.ToolTipText = koumoku_dl(3, 3, 1)
            F_main_menu.TS304.ToolTipText = koumoku_dl(3, 4, 1)
            F_main_menu.TS305.ToolTipText = koumoku_dl(3, 5, 1)
            F_main_menu.TS306.ToolTipText = koumoku_dl(3, 6, 1)
            F_main_menu.TS307.ToolTipText = koumoku_dl(3, 7, 1)
            F_main_menu.TS308.ToolTipText = koumoku_dl(3, 8, 1)
            F_main_menu.TS309.ToolTipText = koumoku_dl(3, 9, 1)
            F_main_menu.TS310.ToolTipText = koumoku_dl(3, 10, 1)
            F_main_menu.TS311.ToolTipText = koumoku_dl(3, 11, 1)
            F_main_menu.TS312.ToolTipText = koumoku_dl(3, 12, 1)
            F_main_menu.TS313.ToolTipText = koumoku_dl(3, 13, 1)
            F_main_menu.TS314.ToolTipText = koumoku_dl(3, 14, 1)
            F_main_menu.TS315.ToolTipText = koumoku_dl(3, 15, 1)
            F_main_menu.TS316.ToolTipText = koumoku_dl(3, 16, 1)
            F_main_menu.TS317.ToolTipText = koumoku_dl(3, 17, 1)
            F_main_menu.TS318.ToolTipText = koumoku_dl(3, 18, 1)
            F_main_menu.TS319.ToolTipText = koumoku_dl(3, 19, 1)

            ' Category 4 of the local set, TS400 to TS419.
            F_main_menu.TS400.ToolTipText = koumoku_dl(4, 0, 1)
            F_main_menu.TS401.ToolTipText = koumoku_dl(4, 1, 1)
            F_main_menu.TS402.ToolTipText = koumoku_dl(4, 2, 1)
            F_main_menu.TS403.ToolTipText = koumoku_dl(4, 3, 1)
            F_main_menu.TS404.ToolTipText = koumoku_dl(4, 4, 1)
            F_main_menu.TS405.ToolTipText = koumoku_dl(4, 5, 1)
            F_main_menu.TS406.ToolTipText = koumoku_dl(4, 6, 1)
            F_main_menu.TS407.ToolTipText = koumoku_dl(4, 7, 1)
            F_main_menu.TS408.ToolTipText = koumoku_dl(4, 8, 1)
            F_main_menu.TS409.ToolTipText = koumoku_dl(4, 9, 1)
            F_main_menu.TS410.ToolTipText = koumoku_dl(4, 10, 1)
            F_main_menu.TS411.ToolTipText = koumoku_dl(4, 11, 1)
            F_main_menu.TS412.ToolTipText = koumoku_dl(4, 12, 1)
            F_main_menu.TS413.ToolTipText = koumoku_dl(4, 13, 1)
            F_main_menu.TS414.ToolTipText = koumoku_dl(4, 14, 1)
            F_main_menu.TS415.ToolTipText = koumoku_dl(4, 15, 1)
            F_main_menu.TS416.ToolTipText = koumoku_dl(4, 16, 1)
            F_main_menu.TS417.ToolTipText = koumoku_dl(4, 17, 1)
            F_main_menu.TS418.ToolTipText = koumoku_dl(4, 18, 1)
            F_main_menu.TS419.ToolTipText = koumoku_dl(4, 19, 1)

            ' Category 5 of the local set. Column 1 is read the same way as in the master branch,
            ' so both branches cut a comma-containing tooltip at the same place.
            F_main_menu.TS500.ToolTipText = koumoku_dl(5, 0, 1)
            F_main_menu.TS501.ToolTipText = koumoku_dl(5, 1, 1)
            F_main_menu.TS502.ToolTipText = koumoku_dl(5, 2, 1)
            F_main_menu.TS503.ToolTipText = koumoku_dl(5, 3, 1)
            F_main_menu.TS504.ToolTipText = koumoku_dl(5, 4, 1)
            F_main_menu.TS505.ToolTipText = koumoku_dl(5, 5, 1)
            F_main_menu.TS506.ToolTipText = koumoku_dl(5, 6, 1)
            F_main_menu.TS507.ToolTipText = koumoku_dl(5, 7, 1)
            F_main_menu.TS508.ToolTipText = koumoku_dl(5, 8, 1)
            F_main_menu.TS509.ToolTipText = koumoku_dl(5, 9, 1)
            F_main_menu.TS510.ToolTipText = koumoku_dl(5, 10, 1)
            F_main_menu.TS511.ToolTipText = koumoku_dl(5, 11, 1)
            F_main_menu.TS512.ToolTipText = koumoku_dl(5, 12, 1)
            F_main_menu.TS513.ToolTipText = koumoku_dl(5, 13, 1)
            F_main_menu.TS514.ToolTipText = koumoku_dl(5, 14, 1)
            F_main_menu.TS515.ToolTipText = koumoku_dl(5, 15, 1)
            F_main_menu.TS516.ToolTipText = koumoku_dl(5, 16, 1)
            F_main_menu.TS517.ToolTipText = koumoku_dl(5, 17, 1)
            F_main_menu.TS518.ToolTipText = koumoku_dl(5, 18, 1)
            F_main_menu.TS519.ToolTipText = koumoku_dl(5, 19, 1)

            ' Category 6 of the local set, TS600 to TS619.
            F_main_menu.TS600.ToolTipText = koumoku_dl(6, 0, 1)
            F_main_menu.TS601.ToolTipText = koumoku_dl(6, 1, 1)
            F_main_menu.TS602.ToolTipText = koumoku_dl(6, 2, 1)
            F_main_menu.TS603.ToolTipText = koumoku_dl(6, 3, 1)
            F_main_menu.TS604.ToolTipText = koumoku_dl(6, 4, 1)
            F_main_menu.TS605.ToolTipText = koumoku_dl(6, 5, 1)
            F_main_menu.TS606.ToolTipText = koumoku_dl(6, 6, 1)
            F_main_menu.TS607.ToolTipText = koumoku_dl(6, 7, 1)
            F_main_menu.TS608.ToolTipText = koumoku_dl(6, 8, 1)
            F_main_menu.TS609.ToolTipText = koumoku_dl(6, 9, 1)
            F_main_menu.TS610.ToolTipText = koumoku_dl(6, 10, 1)
            F_main_menu.TS611.ToolTipText = koumoku_dl(6, 11, 1)
            F_main_menu.TS612.ToolTipText = koumoku_dl(6, 12, 1)
            F_main_menu.TS613.ToolTipText = koumoku_dl(6, 13, 1)
            F_main_menu.TS614.ToolTipText = koumoku_dl(6, 14, 1)
            F_main_menu.TS615.ToolTipText = koumoku_dl(6, 15, 1)
            F_main_menu.TS616.ToolTipText = koumoku_dl(6, 16, 1)
            F_main_menu.TS617.ToolTipText = koumoku_dl(6, 17, 1)
            F_main_menu.TS618.ToolTipText = koumoku_dl(6, 18, 1)
            F_main_menu.TS619.ToolTipText = koumoku_dl(6, 19, 1)

            ' Category 7 of the local set. A missing local koumoku7.csv produces no message, and
            ' these tooltips then keep the contents of koumoku_dl.
            F_main_menu.TS700.ToolTipText = koumoku_dl(7, 0, 1)
            F_main_menu.TS701.ToolTipText = koumoku_dl(7, 1, 1)
            F_main_menu.TS702.ToolTipText = koumoku_dl(7, 2, 1)
            F_main_menu.TS703.ToolTipText = koumoku_dl(7, 3, 1)
            F_main_menu.TS704.ToolTipText = koumoku_dl(7, 4, 1)
            F_main_menu.TS705.ToolTipText = koumoku_dl(7, 5, 1)
            F_main_menu.TS706.ToolTipText = koumoku_dl(7, 6, 1)
            F_main_menu.TS707.ToolTipText = koumoku_dl(7, 7, 1)
            F_main_menu.TS708.ToolTipText = koumoku_dl(7, 8, 1)
            F_main_menu.TS709.ToolTipText = koumoku_dl(7, 9, 1)
            F_main_menu.TS710.ToolTipText = koumoku_dl(7, 10, 1)
            F_main_menu.TS711.ToolTipText = koumoku_dl(7, 11, 1)
            F_main_menu.TS712.ToolTipText = koumoku_dl(7, 12, 1)
            F_main_menu.TS713.ToolTipText = koumoku_dl(7, 13, 1)
            F_main_menu.TS714.ToolTipText = koumoku_dl(7, 14, 1)
            F_main_menu.TS715.ToolTipText = koumoku_dl(7, 15, 1)
            F_main_menu.TS716.ToolTipText = koumoku_dl(7, 16, 1)
            F_main_menu.TS717.ToolTipText = koumoku_dl(7, 17, 1)
            F_main_menu.TS718.ToolTipText = koumoku_dl(7, 18, 1)
            F_main_menu.TS719.ToolTipText = koumoku_dl(7, 19, 1)

            ' Category 8 of the local set, TS800 to TS819.
            F_main_menu.TS800.ToolTipText = koumoku_dl(8, 0, 1)
            F_main_menu.TS801.ToolTipText = koumoku_dl(8, 1, 1)
            F_main_menu.TS802.ToolTipText = koumoku_dl(8, 2, 1)
            F_main_menu.TS803.ToolTipText = koumoku_dl(8, 3, 1)
            F_main_menu.TS804.ToolTipText = koumoku_dl(8, 4, 1)
            F_main_menu.TS805.ToolTipText = koumoku_dl(8, 5, 1)
            F_main_menu.TS806.ToolTipText = koumoku_dl(8, 6, 1)
            F_main_menu.TS807.ToolTipText = koumoku_dl(8, 7, 1)
            F_main_menu.TS808.ToolTipText = koumoku_dl(8, 8, 1)
            F_main_menu.TS809.ToolTipText = koumoku_dl(8, 9, 1)
            F_main_menu.TS810.ToolTipText = koumoku_dl(8, 10, 1)
            F_main_menu.TS811.ToolTipText = koumoku_dl(8, 11, 1)
            F_main_menu.TS812.ToolTipText = koumoku_dl(8, 12, 1)
            F_main_menu.TS813.ToolTipText = koumoku_dl(8, 13, 1)
            F_main_menu.TS814.ToolTipText = koumoku_dl(8, 14, 1)
            F_main_menu.TS815.ToolTipText = koumoku_dl(8, 15, 1)
            F_main_menu.TS816.ToolTipText = koumoku_dl(8, 16, 1)
            F_main_menu.TS817.ToolTipText = koumoku_dl(8, 17, 1)
            F_main_menu.TS818.ToolTipText = koumoku_dl(8, 18, 1)
            F_main_menu.TS819.ToolTipText = koumoku_dl(8, 19, 1)

            ' Category 9, the last local block. After it, all 200 tooltips come from koumoku_dl.
            F_main_menu.TS900.ToolTipText = koumoku_dl(9, 0, 1)
            F_main_menu.TS901.ToolTipText = koumoku_dl(9, 1, 1)
            F_main_menu.TS902.ToolTipText = koumoku_dl(9, 2, 1)
            F_main_menu.TS903.ToolTipText = koumoku_dl(9, 3, 1)
            F_main_menu.TS904.ToolTipText = koumoku_dl(9, 4, 1)
            F_main_menu.TS905.ToolTipText = koumoku_dl(9, 5, 1)
            F_main_menu.TS906.ToolTipText = koumoku_dl(9, 6, 1)
            F_main_menu.TS907.ToolTipText = koumoku_dl(9, 7, 1)
            F_main_menu.TS908.ToolTipText = koumoku_dl(9, 8, 1)
            F_main_menu.TS909.ToolTipText = koumoku_dl(9, 9, 1)
            F_main_menu.TS910.ToolTipText = koumoku_dl(9, 10, 1)
            F_main_menu.TS911.ToolTipText = koumoku_dl(9, 11, 1)
            F_main_menu.TS912.ToolTipText = koumoku_dl(9, 12, 1)
            F_main_menu.TS913.ToolTipText = koumoku_dl(9, 13, 1)
            F_main_menu.TS914.ToolTipText = koumoku_dl(9, 14, 1)
            F_main_menu.TS915.ToolTipText = koumoku_dl(9, 15, 1)
            F_main_menu.TS916.ToolTipText = koumoku_dl(9, 16, 1)
            F_main_menu.TS917.ToolTipText = koumoku_dl(9, 17, 1)
            F_main_menu.TS918.ToolTipText = koumoku_dl(9, 18, 1)
            F_main_menu.TS919.ToolTipText = koumoku_dl(9, 19, 1)
        End If
    End Sub

    Public Sub d_check()
        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        For j = 0 To 19
            For i = 0 To 1
            Next
        Next
    End Sub

    '項目表示ON/OFF
    ''' <summary>項目メニューの表示</summary>
    ''' <param name="mode_f">True=転送側,False=ローカル側</param>
    ''' <remarks>項目メニューの表示</remarks>
    Public Sub MAX_K(ByVal mode_f As Boolean)
        ' Errors on any control are skipped, so one failing Visible assignment does not stop the
        ' rest of the chain.
        On Error Resume Next
        ' i counts rows from the end: the row tested is 19 - i, so i = 0 checks row 19 and i = 19
        ' checks row 0.
        Dim i As Integer
        Dim j As Integer
        ' Ends up as the highest captioned row index of category j, or 0.
        Dim k As Integer    'Kの数
        ' Everything is hidden first because the chains below only ever set Visible to True.
        ' Without this step, items shown for a longer list in an earlier call would stay visible
        ' after switching to a shorter one.
        koumoku_all_visifalse()
        ' j is the category index, 0 to 9, chosen by the Select below.
        For j = 0 To 9
            ' k is reset for every category. If no row of the category has a column-0 caption, the
            ' inner loop never assigns k, so it stays 0 and the first item of the category is
            ' still shown below.
            k = 0
            For i = 0 To 19
                ' And and Or in Visual Basic evaluate both operands, so koumoku_d and koumoku_dl
                ' are both indexed whatever mode_f is. Both must already be dimensioned to (9, 19,
                ' 12) before MAX_K runs, which menu_ini does. Rows are scanned from 19 down to 0,
                ' and the first row whose column 0 is not empty ends the scan, so k becomes the
                ' highest row index that holds a caption.
                If (mode_f = True And koumoku_d(j, 19 - i, 0) <> "") Or (mode_f = False And koumoku_dl(j, 19 - i, 0) <> "") Then
                    ' k is a row index, not a count: a category with captions in rows 0 to 2 gets
                    ' k = 2, and three items are shown.
                    k = 19 - i
                    ' Exit For leaves only the row loop; the loop over j goes on to the Select for
                    ' this category with k fixed. Example: with captions in rows 0 to 5 only, i =
                    ' 0 to 13 test rows 19 to 6 and fail, and i = 14 finds row 5, giving k = 5.
                    Exit For
                End If
            Next

            ' Each nested Select makes one more item visible and goes one level deeper. The empty
            ' Case Is = n branch stops the descent at n. The net effect is that row indices 0 to k
            ' of category j become visible, including blank rows in between. Example: captions
            ' only in rows 0, 1 and 4 give k = 4, and the five items for rows 0 to 4 are shown,
            ' two of them with empty captions.
            Select Case j
                ' Category 0. The same chain repeats for categories 1 to 9, each with its own
                ' twenty controls.
                Case 0
                    ' Set before k is examined, so the first item of a category is visible even
                    ' when the category has no caption at all.
                    F_main_menu.TS000.Visible = True
                    ' Each level compares k with the depth reached. Level n is entered only when k
                    ' is none of 0 to n - 1, so k is at least n there.
                    Select Case k
                        ' An empty branch: with k = 0 only the first item of the category stays
                        ' visible.
                        Case Is = 0
                        ' Taken for k from 1 to 19. It shows the second item and tests k again one
                        ' level down.
                        Case Else
                            ' Example: with k = 1, TS000 and TS001 are shown, then the next Select
                            ' matches Case Is = 1 and stops.
                            F_main_menu.TS001.Visible = True
                            Select Case k
                                ' k = 1 ends the chain here, with two items shown.
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS002.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS003.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    ' Reached when k is 4 or more. With k = 4 this is
                                                    ' the last item made visible, five in all.
                                                    F_main_menu.TS004.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS005.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS006.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            F_main_menu.TS007.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS008.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS009.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    ' TS010 is row 10. It becomes visible only when some
                                                                                                    ' row from 10 to 19 of category 0 holds a caption.
                                                                                                    F_main_menu.TS010.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS011.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS012.Visible = True
                                                                                                                    Select Case k
                                                                                                                        ' k = 12 stops here, with thirteen items shown,
                                                                                                                        ' TS000 to TS012.
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS013.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS014.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS015.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS016.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS017.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    ' Reached for k = 18 or k = 19 only.
                                                                                                                                                                    F_main_menu.TS018.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            ' Reached only when k = 19, that is, when the last
                                                                                                                                                                            ' row of the category holds a caption.
                                                                                                                                                                            F_main_menu.TS019.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Category 1 runs the same chain over TS100 to TS119, driven by the k found for j
                ' = 1. Example: captions only in rows 0 and 7 give k = 7 and eight visible items,
                ' TS100 to TS107, six of them blank.
                Case 1
                    F_main_menu.TS100.Visible = True
                    Select Case k
                        Case Is = 0
                        Case Else
                            F_main_menu.TS101.Visible = True
                            Select Case k
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS102.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS103.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    F_main_menu.TS104.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS105.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS106.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            ' TS107 is the eighth item. With k = 7 it is the
                                                                            ' last one shown.
                                                                            F_main_menu.TS107.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS108.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS109.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    F_main_menu.TS110.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS111.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS112.Visible = True
                                                                                                                    Select Case k
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS113.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS114.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS115.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS116.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS117.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    F_main_menu.TS118.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            F_main_menu.TS119.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Category 2 chain for TS200 to TS219. Example: a category with no captioned row
                ' keeps k = 0 and shows only TS200.
                Case 2
                    F_main_menu.TS200.Visible = True
                    Select Case k
                        Case Is = 0
                        Case Else
                            F_main_menu.TS201.Visible = True
                            Select Case k
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS202.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS203.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    F_main_menu.TS204.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS205.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS206.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            F_main_menu.TS207.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS208.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS209.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    F_main_menu.TS210.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS211.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS212.Visible = True
                                                                                                                    Select Case k
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS213.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS214.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS215.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS216.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS217.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    F_main_menu.TS218.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            F_main_menu.TS219.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Category 3 chain for TS300 to TS319. Example: k = 19 takes every Case Else and
                ' shows all twenty items.
                Case 3
                    F_main_menu.TS300.Visible = True
                    Select Case k
                        Case Is = 0
                        Case Else
                            F_main_menu.TS301.Visible = True
                            Select Case k
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS302.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS303.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    F_main_menu.TS304.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS305.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS306.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            F_main_menu.TS307.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS308.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS309.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    F_main_menu.TS310.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS311.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS312.Visible = True
                                                                                                                    Select Case k
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS313.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS314.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS315.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS316.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS317.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    F_main_menu.TS318.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            F_main_menu.TS319.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Category 4 chain for TS400 to TS419. Example: k = 10 passes ten Case Else
                ' branches and stops at Case Is = 10, showing eleven items, TS400 to TS410.
                Case 4
                    F_main_menu.TS400.Visible = True
                    Select Case k
                        Case Is = 0
                        Case Else
                            F_main_menu.TS401.Visible = True
                            Select Case k
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS402.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS403.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    F_main_menu.TS404.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS405.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS406.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            F_main_menu.TS407.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS408.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS409.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    F_main_menu.TS410.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS411.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS412.Visible = True
                                                                                                                    Select Case k
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS413.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS414.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS415.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS416.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS417.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    F_main_menu.TS418.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            F_main_menu.TS419.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Category 5 chain for TS500 to TS519. Example: a caption only in row 3 gives k =
                ' 3, and TS500 to TS503 are shown, three of them blank.
                Case 5
                    F_main_menu.TS500.Visible = True
                    Select Case k
                        Case Is = 0
                        Case Else
                            F_main_menu.TS501.Visible = True
                            Select Case k
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS502.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS503.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    F_main_menu.TS504.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS505.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS506.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            F_main_menu.TS507.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS508.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS509.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    F_main_menu.TS510.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS511.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS512.Visible = True
                                                                                                                    Select Case k
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS513.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS514.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS515.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS516.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS517.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    F_main_menu.TS518.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            F_main_menu.TS519.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Category 6 chain for TS600 to TS619. The k used here was found from koumoku_d or
                ' koumoku_dl according to the same mode_f as the captions.
                Case 6
                    F_main_menu.TS600.Visible = True
                    Select Case k
                        Case Is = 0
                        Case Else
                            F_main_menu.TS601.Visible = True
                            Select Case k
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS602.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS603.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    F_main_menu.TS604.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS605.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS606.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            F_main_menu.TS607.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS608.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS609.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    F_main_menu.TS610.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS611.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS612.Visible = True
                                                                                                                    Select Case k
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS613.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS614.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS615.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS616.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS617.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    F_main_menu.TS618.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            F_main_menu.TS619.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Category 7 chain for TS700 to TS719. Example: k = 15 shows sixteen items, TS700
                ' to TS715.
                Case 7
                    F_main_menu.TS700.Visible = True
                    Select Case k
                        Case Is = 0
                        Case Else
                            F_main_menu.TS701.Visible = True
                            Select Case k
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS702.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS703.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    F_main_menu.TS704.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS705.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS706.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            F_main_menu.TS707.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS708.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS709.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    F_main_menu.TS710.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS711.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS712.Visible = True
                                                                                                                    Select Case k
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS713.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS714.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS715.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS716.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS717.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    F_main_menu.TS718.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            F_main_menu.TS719.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Category 8 chain for TS800 to TS819. A category whose file was not read keeps
                ' its earlier array contents, and k is taken from those.
                Case 8
                    F_main_menu.TS800.Visible = True
                    Select Case k
                        Case Is = 0
                        Case Else
                            F_main_menu.TS801.Visible = True
                            Select Case k
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS802.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS803.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    F_main_menu.TS804.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS805.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS806.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            F_main_menu.TS807.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS808.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS809.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    F_main_menu.TS810.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS811.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS812.Visible = True
                                                                                                                    Select Case k
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS813.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS814.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS815.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS816.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS817.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    F_main_menu.TS818.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            F_main_menu.TS819.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
                ' Category 9 chain for TS900 to TS919, the last case. The Select on j has no Case
                ' Else, and since j only runs 0 to 9, one of the ten cases always matches.
                Case 9
                    F_main_menu.TS900.Visible = True
                    Select Case k
                        Case Is = 0
                        Case Else
                            F_main_menu.TS901.Visible = True
                            Select Case k
                                Case Is = 1
                                Case Else
                                    F_main_menu.TS902.Visible = True
                                    Select Case k
                                        Case Is = 2
                                        Case Else
                                            F_main_menu.TS903.Visible = True
                                            Select Case k
                                                Case Is = 3
                                                Case Else
                                                    F_main_menu.TS904.Visible = True
                                                    Select Case k
                                                        Case Is = 4
                                                        Case Else
                                                            F_main_menu.TS905.Visible = True
                                                            Select Case k
                                                                Case Is = 5
                                                                Case Else
                                                                    F_main_menu.TS906.Visible = True
                                                                    Select Case k
                                                                        Case Is = 6
                                                                        Case Else
                                                                            F_main_menu.TS907.Visible = True
                                                                            Select Case k
                                                                                Case Is = 7
                                                                                Case Else
                                                                                    F_main_menu.TS908.Visible = True
                                                                                    Select Case k
                                                                                        Case Is = 8
                                                                                        Case Else
                                                                                            F_main_menu.TS909.Visible = True
                                                                                            Select Case k
                                                                                                Case Is = 9
                                                                                                Case Else
                                                                                                    F_main_menu.TS910.Visible = True
                                                                                                    Select Case k
                                                                                                        Case Is = 10
                                                                                                        Case Else
                                                                                                            F_main_menu.TS911.Visible = True
                                                                                                            Select Case k
                                                                                                                Case Is = 11
                                                                                                                Case Else
                                                                                                                    F_main_menu.TS912.Visible = True
                                                                                                                    Select Case k
                                                                                                                        Case Is = 12
                                                                                                                        Case Else
                                                                                                                            F_main_menu.TS913.Visible = True
                                                                                                                            Select Case k
                                                                                                                                Case Is = 13
                                                                                                                                Case Else
                                                                                                                                    F_main_menu.TS914.Visible = True
                                                                                                                                    Select Case k
                                                                                                                                        Case Is = 14
                                                                                                                                        Case Else
                                                                                                                                            F_main_menu.TS915.Visible = True
                                                                                                                                            Select Case k
                                                                                                                                                Case Is = 15
                                                                                                                                                Case Else
                                                                                                                                                    F_main_menu.TS916.Visible = True
                                                                                                                                                    Select Case k
                                                                                                                                                        Case Is = 16
                                                                                                                                                        Case Else
                                                                                                                                                            F_main_menu.TS917.Visible = True
                                                                                                                                                            Select Case k
                                                                                                                                                                Case Is = 17
                                                                                                                                                                Case Else
                                                                                                                                                                    F_main_menu.TS918.Visible = True
                                                                                                                                                                    Select Case k
                                                                                                                                                                        Case Is = 18
                                                                                                                                                                        Case Else
                                                                                                                                                                            F_main_menu.TS919.Visible = True
                                                                                                                                                                    End Select
                                                                                                                                                            End Select
                                                                                                                                                    End Select
                                                                                                                                            End Select
                                                                                                                                    End Select
                                                                                                                            End Select
                                                                                                                    End Select
                                                                                                            End Select
                                                                                                    End Select
                                                                                            End Select
                                                                                    End Select
                                                                            End Select
                                                                    End Select
                                                            End Select
                                                    End Select
                                            End Select
                                    End Select
                            End Select
                    End Select
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Hides all 200 item controls, ten categories of twenty. MAX_K relies on this to drop items
    ''' left over from a previous, longer list. The category captions TSM0 to TSM9 are not touched.
    ''' </summary>
    Public Sub koumoku_all_visifalse()
        ' Errors on a control are skipped, so the remaining items are still hidden.
        On Error Resume Next
        ' Category 0, TS000 to TS019. Every row is hidden, not only the rows shown before, so the
        ' result does not depend on any earlier k.
        F_main_menu.TS000.Visible = False
        F_main_menu.TS001.Visible = False
        F_main_menu.TS002.Visible = False
        F_main_menu.TS003.Visible = False
        F_main_menu.TS004.Visible = False
        F_main_menu.TS005.Visible = False
        F_main_menu.TS006.Visible = False
        F_main_menu.TS007.Visible = False
        F_main_menu.TS008.Visible = False
        F_main_menu.TS009.Visible = False
        F_main_menu.TS010.Visible = False
        F_main_menu.TS011.Visible = False
        F_main_menu.TS012.Visible = False
        F_main_menu.TS013.Visible = False
        F_main_menu.TS014.Visible = False
        F_main_menu.TS015.Visible = False
        F_main_menu.TS016.Visible = False
        F_main_menu.TS017.Visible = False
        F_main_menu.TS018.Visible = False
        F_main_menu.TS019.Visible = False
        ' Category 1, TS100 to TS119. Captions and tooltips keep their values while hidden, so a
        ' later MAX_K shows the same text again.
        F_main_menu.TS100.Visible = False
        F_main_menu.TS101.Visible = False
        F_main_menu.TS102.Visible = False
        F_main_menu.TS103.Visible = False
        F_main_menu.TS104.Visible = False
        F_main_menu.TS105.Visible = False
        F_main_menu.TS106.Visible = False
        F_main_menu.TS107.Visible = False
        F_main_menu.TS108.Visible = False
        F_main_menu.TS109.Visible = False
        F_main_menu.TS110.Visible = False
        F_main_menu.TS111.Visible = False
        F_main_menu.TS112.Visible = False
        F_main_menu.TS113.Visible = False
        F_main_menu.TS114.Visible = False
        F_main_menu.TS115.Visible = False
        F_main_menu.TS116.Visible = False
        F_main_menu.TS117.Visible = False
        F_main_menu.TS118.Visible = False
        F_main_menu.TS119.Visible = False
        ' Category 2, TS200 to TS219.
        F_main_menu.TS200.Visible = False
        F_main_menu.TS201.Visible = False
        F_main_menu.TS202.Visible = False
        F_main_menu.TS203.Visible = False
        F_main_menu.TS204.Visible = False
        F_main_menu.TS205.Visible = False
        F_main_menu.TS206.Visible = False
        F_main_menu.TS207.Visible = False
        F_main_menu.TS208.Visible = False
        F_main_menu.TS209.Visible = False
        F_main_menu.TS210.Visible = False
        F_main_menu.TS211.Visible = False
        F_main_menu.TS212.Visible = False
        F_main_menu.TS213.Visible = False
        F_main_menu.TS214.Visible = False
        F_main_menu.TS215.Visible = False
        F_main_menu.TS216.Visible = False
        F_main_menu.TS217.Visible = False
        F_main_menu.TS218.Visible = False
        F_main_menu.TS219.Visible = False
        ' Category 3, TS300 to TS319.
        F_main_menu.TS300.Visible = False
        F_main_menu.TS301.Visible = False
        F_main_menu.TS302.Visible = False
        F_main_menu.TS303.Visible = False
        F_main_menu.TS304.Visible = False
        F_main_menu.TS305.Visible = False
        F_main_menu.TS306.Visible = False
        F_main_menu.TS307.Visible = False
        F_main_menu.TS308.Visible = False
        F_main_menu.TS309.Visible = False
        F_main_menu.TS310.Visible = False
        F_main_menu.TS311.Visible = False
        F_main_menu.TS312.Visible = False
        F_main_menu.TS313.Visible = False
        F_main_menu.TS314.Visible = False
        F_main_menu.TS315.Visible = False
        F_main_menu.TS316.Visible = False
        F_main_menu.TS317.Visible = False
        F_main_menu.TS318.Visible = False
        F_main_menu.TS319.Visible = False
        ' Category 4, TS400 to TS419.
        F_main_menu.TS400.Visible = False
        F_main_menu.TS401.Visible = False
        F_main_menu.TS402.Visible = False
        F_main_menu.TS403.Visible = False
        F_main_menu.TS404.Visible = False
        F_main_menu.TS405.Visible = False
        F_main_menu.TS406.Visible = False
        F_main_menu.TS407.Visible = False
        F_main_menu.TS408.Visible = False
        F_main_menu.TS409.Visible = False
        F_main_menu.TS410.Visible = False
        F_main_menu.TS411.Visible = False
        F_main_menu.TS412.Visible = False
        F_main_menu.TS413.Visible = False
        F_main_menu.TS414.Visible = False
        F_main_menu.TS415.Visible = False
        F_main_menu.TS416.Visible = False
        F_main_menu.TS417.Visible = False
        F_main_menu.TS418.Visible = False
        F_main_menu.TS419.Visible = False
        ' Category 5, TS500 to TS519.
        F_main_menu.TS500.Visible = False
        F_main_menu.TS501.Visible = False
        F_main_menu.TS502.Visible = False
        F_main_menu.TS503.Visible = False
        F_main_menu.TS504.Visible = False
        F_main_menu.TS505.Visible = False
        F_main_menu.TS506.Visible = False
        F_main_menu.TS507.Visible = False
        F_main_menu.TS508.Visible = False
        F_main_menu.TS509.Visible = False
        F_main_menu.TS510.Visible = False
        F_main_menu.TS511.Visible = False
        F_main_menu.TS512.Visible = False
        F_main_menu.TS513.Visible = False
        F_main_menu.TS514.Visible = False
        F_main_menu.TS515.Visible = False
        F_main_menu.TS516.Visible = False
        F_main_menu.TS517.Visible = False
        F_main_menu.TS518.Visible = False
        F_main_menu.TS519.Visible = False
        ' Category 6, TS600 to TS619.
        F_main_menu.TS600.Visible = False
        F_main_menu.TS601.Visible = False
        F_main_menu.TS602.Visible = False
        F_main_menu.TS603.Visible = False
        F_main_menu.TS604.Visible = False
        F_main_menu.TS605.Visible = False
        F_main_menu.TS606.Visible = False
        F_main_menu.TS607.Visible = False
        F_main_menu.TS608.Visible = False
        F_main_menu.TS609.Visible = False
        F_main_menu.TS610.Visible = False
        F_main_menu.TS611.Visible = False
        F_main_menu.TS612.Visible = False
        F_main_menu.TS613.Visible = False
        F_main_menu.TS614.Visible = False
        F_main_menu.TS615.Visible = False
        F_main_menu.TS616.Visible = False
        F_main_menu.TS617.Visible = False
        ' TS619 is hidden before TS618 here, unlike the order elsewhere. Each assignment is
        ' independent, so the order does not change the result.
        F_main_menu.TS619.Visible = False
        F_main_menu.TS618.Visible = False
        ' Category 7, TS700 to TS719.
        F_main_menu.TS700.Visible = False
        F_main_menu.TS701.Visible = False
        F_main_menu.TS702.Visible = False
        F_main_menu.TS703.Visible = False
        F_main_menu.TS704.Visible = False
        F_main_menu.TS705.Visible = False
        F_main_menu.TS706.Visible = False
        F_main_menu.TS707.Visible = False
        F_main_menu.TS708.Visible = False
        F_main_menu.TS709.Visible = False
        F_main_menu.TS710.Visible = False
        F_main_menu.TS711.Visible = False
        F_main_menu.TS712.Visible = False
        F_main_menu.TS713.Visible = False
        F_main_menu.TS714.Visible = False
        F_main_menu.TS715.Visible = False
        F_main_menu.TS716.Visible = False
        F_main_menu.TS717.Visible = False
        F_main_menu.TS718.Visible = False
        F_main_menu.TS719.Visible = False
        ' Category 8, TS800 to TS819.
        F_main_menu.TS800.Visible = False
        F_main_menu.TS801.Visible = False
        F_main_menu.TS802.Visible = False
        F_main_menu.TS803.Visible = False
        F_main_menu.TS804.Visible = False
        F_main_menu.TS805.Visible = False
        F_main_menu.TS806.Visible = False
        F_main_menu.TS807.Visible = False
        F_main_menu.TS808.Visible = False
        F_main_menu.TS809.Visible = False
        F_main_menu.TS810.Visible = False
        F_main_menu.TS811.Visible = False
        F_main_menu.TS812.Visible = False
        F_main_menu.TS813.Visible = False
        F_main_menu.TS814.Visible = False
        F_main_menu.TS815.Visible = False
        F_main_menu.TS816.Visible = False
        F_main_menu.TS817.Visible = False
        F_main_menu.TS818.Visible = False
        F_main_menu.TS819.Visible = False
        ' Category 9, TS900 to TS919. Nothing in this sub sets Visible back to True; that is left
        ' to the chains in MAX_K.
        F_main_menu.TS900.Visible = False
        F_main_menu.TS901.Visible = False
        F_main_menu.TS902.Visible = False
        F_main_menu.TS903.Visible = False
        F_main_menu.TS904.Visible = False
        F_main_menu.TS905.Visible = False
        F_main_menu.TS906.Visible = False
        F_main_menu.TS907.Visible = False
        F_main_menu.TS908.Visible = False
        F_main_menu.TS909.Visible = False
        F_main_menu.TS910.Visible = False
        F_main_menu.TS911.Visible = False
        F_main_menu.TS912.Visible = False
        F_main_menu.TS913.Visible = False
        F_main_menu.TS914.Visible = False
        F_main_menu.TS915.Visible = False
        F_main_menu.TS916.Visible = False
        F_main_menu.TS917.Visible = False
        F_main_menu.TS918.Visible = False
        F_main_menu.TS919.Visible = False
    End Sub

End Module
