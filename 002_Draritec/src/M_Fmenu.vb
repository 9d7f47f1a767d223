' Loads the menu's category list and item tables from Shift-JIS CSV files into the module-level
' arrays declared in M_main, and shows item names on the main menu form. Fmenu_ini is the entry
' point. It first resizes the six F arrays. It then reads the category file and the item files
' twice each: once from sys_path into the arrays ending in _d, and once from sys_pathl into those
' ending in _dl. Last, it runs FMAX_K. Fkoumoku_put must run after that load, because it only
' copies what Fkoumoku_d already holds. get_maxa measures one item file on its own and reports its
' row count and widest row through ByRef arguments.
Imports System.Data.OleDb
Module M_Fmenu
    Sub Fmenu_ini()
        On Error GoTo Err0
        ' ReDim without Preserve discards anything loaded before, so calling Fmenu_ini again
        ' reloads from scratch. The arrays must exist before the readers below index into them. A
        ' bound of 9 gives ten slots, 0 to 9.
        ReDim Fbunrui_d(Fbunrui_max)
        ReDim Fbunrui_dl(Fbunrui_max)
        ReDim Fr_max(Fbunrui_max)
        ReDim Fc_max(Fbunrui_max)
        ' Dimensions are category (0–9), row (0–19) and field (0–12), so each category holds up to
        ' 20 rows of 13 comma-separated fields.
        ReDim Fkoumoku_d(Fbunrui_max, Fkoumoku_max, Fkoumokuk_max)
        ReDim Fkoumoku_dl(Fbunrui_max, Fkoumoku_max, Fkoumokuk_max)
        ' True reads from sys_path into the _d arrays and False reads from sys_pathl into the _dl
        ' arrays, so the two sets never overwrite each other.
        Fbunrui_read(True)
        Fbunrui_read(False)
        Fkoumoku_read(True)
        Fkoumoku_read(False)
        ' Runs last because it scans the rows that Fkoumoku_read has just filled.
        FMAX_K()
        Exit Sub
' Errors raised inside Fbunrui_read or Fkoumoku_read are caught by their own handlers and do not
' reach this one.
Err0:
        On Error Resume Next
        MsgBox("Error! Fmenu_ini")
    End Sub

    ''' <summary>
    ''' Reads Fbunrui.csv line by line and stores each whole line unsplit, so line n of the file
    ''' lands in slot n-1. A missing file leaves the array untouched.
    ''' </summary>
    Sub Fbunrui_read(ByVal mode_f As Boolean)
        Dim i As Integer

        On Error GoTo Err0
        If System.IO.File.Exists(If(mode_f, sys_path, sys_pathl) & "\Fbunrui.csv") Then
            Dim sys_path_t As String
            If mode_f Then
                sys_path_t = sys_path
            Else
                sys_path_t = sys_pathl
            End If
            Dim reader As New System.IO.StreamReader( _
                    sys_path_t & "\Fbunrui.csv", _
                    System.Text.Encoding.GetEncoding("shift_jis"))

            Dim line As String = String.Empty

            ' Only ten slots exist. An eleventh line raises an out-of-range error, and the handler
            ' below ends the read with no message, keeping the first ten lines.
            While reader.Peek() >= 0
                line = reader.ReadLine()
                If mode_f Then
                    Fbunrui_d(i) = line
                Else
                    Fbunrui_dl(i) = line
                End If
                i += 1
            End While

            reader.Close()
        End If
        Exit Sub
Err0:
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Reads Fkoumoku0.csv through Fkoumoku19.csv, and a file's number becomes the category index.
    ''' A missing number jumps to err_l and goes on to the next file rather than ending the loop.
    ''' </summary>
    Sub Fkoumoku_read(ByVal mode_f As Boolean)
        On Error GoTo Err0
        Dim j As Integer
        Dim sys_path_t As String
        If mode_f Then
            sys_path_t = sys_path
        Else
            sys_path_t = sys_pathl
        End If
        For j = 0 To 19
            If System.IO.File.Exists(sys_path_t & "\Fkoumoku" & j & ".csv") Then
            Else
                GoTo err_l
            End If

            Dim i As Integer

            ' A Dim with an initializer runs on every pass, so each file starts again at -1. The
            ' -1 pass consumes the header line, and data rows then fill rows 0 upward.
            Dim ss_i As Integer = -1
            Dim reader As New System.IO.StreamReader( _
                    sys_path_t & "\Fkoumoku" & j & ".csv", _
                    System.Text.Encoding.GetEncoding("shift_jis"))

            Dim data As String

            While reader.Peek() > -1
                If ss_i = -1 Then
                    'ヘッダー既読み空読み
                    data = reader.ReadLine()
                Else
                    data = reader.ReadLine()
                    Dim strArrayData() As String
                    ' Plain comma split with no quote handling. Example: if the second line of
                    ' Fkoumoku3.csv is A,B,C, then A, B and C go to (3,0,0), (3,0,1) and (3,0,2).
                    ' Fields the line does not reach stay Nothing from the ReDim.
                    strArrayData = data.Split(",")
                    For i = 0 To UBound(strArrayData)
                        If mode_f Then
                            ' A row past 19 or a field past 12 raises an error, and Err0 shows the
                            ' message and abandons the remaining files.
                            Fkoumoku_d(j, ss_i, i) = strArrayData(i)
                        Else
                            Fkoumoku_dl(j, ss_i, i) = strArrayData(i)
                        End If
                    Next
                End If
                ss_i += 1
            End While
            reader.Close()
err_l:
        Next
        Exit Sub
Err0:
        On Error Resume Next
        MsgBox("Error! Fkoumoku_read")
    End Sub

    ''' <summary>
    ''' Scans one item file, header included, counting its lines and widening Fc_max to the largest
    ''' field index seen. The ByRef parameters share their names with the module arrays and hide
    ''' them inside this sub, so the caller decides where the results go.
    ''' </summary>
    Sub get_maxa(ByVal mode_f As Boolean, ByVal main_ds As Integer, ByRef Fr_max As Integer, ByRef Fc_max As Integer)
        On Error GoTo Err0
        Dim csvData As String
        Dim datas() As String

        Dim i As Integer
        Dim sys_path_t As String
        If mode_f Then
            sys_path_t = sys_path
        Else
            sys_path_t = sys_pathl
        End If
        ' A missing file makes the StreamReader constructor raise, and Err0 shows the message with
        ' both outputs unchanged.
        Dim sr As New System.IO.StreamReader(sys_path_t & "\Fkoumoku" & main_ds & ".csv", System.Text.Encoding.GetEncoding("shift_jis"))

        'ファイルの内容を取得する
        While sr.Peek() > -1
            csvData = sr.ReadLine()
            datas = csvData.Split(",")
            ' Fc_max only grows, so the caller's value acts as a starting minimum, and a fresh
            ' measure needs 0 passed in. Example: lines of 3 and 5 fields give UBound 2 and 4,
            ' leaving Fc_max at 4 if it started at 0.
            If Fc_max < UBound(datas) Then
                Fc_max = UBound(datas)
            End If
            i += 1
        End While
        sr.Close()
        ' The header is counted in i, so subtracting one gives the number of data rows. Example: a
        ' header plus 5 rows yields i = 6 and Fr_max = 5.
        Fr_max = i - 1
        Exit Sub
Err0:
        On Error Resume Next
        MsgBox("Error! get_maxa")
    End Sub

    ''' <summary>
    ''' Copies field 0 of rows 0–9 for categories 0–9 from the main-folder array into the main
    ''' form's TS controls, whose name digits are category then row (TS305 gets Fkoumoku_d(3, 5,
    ''' 0)). Rows 10–19 and the local array are not shown here. On Error Resume Next lets a failing
    ''' assignment move on to the next one.
    ''' </summary>
    Sub Fkoumoku_put()
        On Error Resume Next
        F_main_menu.TS000.Text = Fkoumoku_d(0, 0, 0)
        F_main_menu.TS001.Text = Fkoumoku_d(0, 1, 0)
        F_main_menu.TS002.Text = Fkoumoku_d(0, 2, 0)
        F_main_menu.TS003.Text = Fkoumoku_d(0, 3, 0)
        F_main_menu.TS004.Text = Fkoumoku_d(0, 4, 0)
        F_main_menu.TS005.Text = Fkoumoku_d(0, 5, 0)
        F_main_menu.TS006.Text = Fkoumoku_d(0, 6, 0)
        F_main_menu.TS007.Text = Fkoumoku_d(0, 7, 0)
        F_main_menu.TS008.Text = Fkoumoku_d(0, 8, 0)
        F_main_menu.TS009.Text = Fkoumoku_d(0, 9, 0)
        F_main_menu.TS100.Text = Fkoumoku_d(1, 0, 0)
        F_main_menu.TS101.Text = Fkoumoku_d(1, 1, 0)
        F_main_menu.TS102.Text = Fkoumoku_d(1, 2, 0)
        F_main_menu.TS103.Text = Fkoumoku_d(1, 3, 0)
        F_main_menu.TS104.Text = Fkoumoku_d(1, 4, 0)
        F_main_menu.TS105.Text = Fkoumoku_d(1, 5, 0)
        F_main_menu.TS106.Text = Fkoumoku_d(1, 6, 0)
        F_main_menu.TS107.Text = Fkoumoku_d(1, 7, 0)
        F_main_menu.TS108.Text = Fkoumoku_d(1, 8, 0)
        F_main_menu.TS109.Text = Fkoumoku_d(1, 9, 0)
        F_main_menu.TS200.Text = Fkoumoku_d(2, 0, 0)
        F_main_menu.TS201.Text = Fkoumoku_d(2, 1, 0)
        F_main_menu.TS202.Text = Fkoumoku_d(2, 2, 0)
        F_main_menu.TS203.Text = Fkoumoku_d(2, 3, 0)
        F_main_menu.TS204.Text = Fkoumoku_d(2, 4, 0)
        F_main_menu.TS205.Text = Fkoumoku_d(2, 5, 0)
        F_main_menu.TS206.Text = Fkoumoku_d(2, 6, 0)
        F_main_menu.TS207.Text = Fkoumoku_d(2, 7, 0)
        F_main_menu.TS208.Text = Fkoumoku_d(2, 8, 0)
        F_main_menu.TS209.Text = Fkoumoku_d(2, 9, 0)
        F_main_menu.TS300.Text = Fkoumoku_d(3, 0, 0)
        F_main_menu.TS301.Text = Fkoumoku_d(3, 1, 0)
        F_main_menu.TS302.Text = Fkoumoku_d(3, 2, 0)
        F_main_menu.TS303.Text = Fkoumoku_d(3, 3, 0)
        F_main_menu.TS304.Text = Fkoumoku_d(3, 4, 0)
        F_main_menu.TS305.Text = Fkoumoku_d(3, 5, 0)
        F_main_menu.TS306.Text = Fkoumoku_d(3, 6, 0)
        F_main_menu.TS307.Text = Fkoumoku_d(3, 7, 0)
        F_main_menu.TS308.Text = Fkoumoku_d(3, 8, 0)
        F_main_menu.TS309.Text = Fkoumoku_d(3, 9, 0)
        F_main_menu.TS400.Text = Fkoumoku_d(4, 0, 0)
        F_main_menu.TS401.Text = Fkoumoku_d(4, 1, 0)
        F_main_menu.TS402.Text = Fkoumoku_d(4, 2, 0)
        F_main_menu.TS403.Text = Fkoumoku_d(4, 3, 0)
        F_main_menu.TS404.Text = Fkoumoku_d(4, 4, 0)
        F_main_menu.TS405.Text = Fkoumoku_d(4, 5, 0)
        F_main_menu.TS406.Text = Fkoumoku_d(4, 6, 0)
        F_main_menu.TS407.Text = Fkoumoku_d(4, 7, 0)
        F_main_menu.TS408.Text = Fkoumoku_d(4, 8, 0)
        F_main_menu.TS409.Text = Fkoumoku_d(4, 9, 0)
        F_main_menu.TS500.Text = Fkoumoku_d(5, 0, 0)
        F_main_menu.TS501.Text = Fkoumoku_d(5, 1, 0)
        F_main_menu.TS502.Text = Fkoumoku_d(5, 2, 0)
        F_main_menu.TS503.Text = Fkoumoku_d(5, 3, 0)
        F_main_menu.TS504.Text = Fkoumoku_d(5, 4, 0)
        F_main_menu.TS505.Text = Fkoumoku_d(5, 5, 0)
        F_main_menu.TS506.Text = Fkoumoku_d(5, 6, 0)
        F_main_menu.TS507.Text = Fkoumoku_d(5, 7, 0)
        F_main_menu.TS508.Text = Fkoumoku_d(5, 8, 0)
        F_main_menu.TS509.Text = Fkoumoku_d(5, 9, 0)
        F_main_menu.TS600.Text = Fkoumoku_d(6, 0, 0)
        F_main_menu.TS601.Text = Fkoumoku_d(6, 1, 0)
        F_main_menu.TS602.Text = Fkoumoku_d(6, 2, 0)
        F_main_menu.TS603.Text = Fkoumoku_d(6, 3, 0)
        F_main_menu.TS604.Text = Fkoumoku_d(6, 4, 0)
        F_main_menu.TS605.Text = Fkoumoku_d(6, 5, 0)
        F_main_menu.TS606.Text = Fkoumoku_d(6, 6, 0)
        F_main_menu.TS607.Text = Fkoumoku_d(6, 7, 0)
        F_main_menu.TS608.Text = Fkoumoku_d(6, 8, 0)
        F_main_menu.TS609.Text = Fkoumoku_d(6, 9, 0)
        F_main_menu.TS700.Text = Fkoumoku_d(7, 0, 0)
        F_main_menu.TS701.Text = Fkoumoku_d(7, 1, 0)
        F_main_menu.TS702.Text = Fkoumoku_d(7, 2, 0)
        F_main_menu.TS703.Text = Fkoumoku_d(7, 3, 0)
        F_main_menu.TS704.Text = Fkoumoku_d(7, 4, 0)
        F_main_menu.TS705.Text = Fkoumoku_d(7, 5, 0)
        F_main_menu.TS706.Text = Fkoumoku_d(7, 6, 0)
        F_main_menu.TS707.Text = Fkoumoku_d(7, 7, 0)
        F_main_menu.TS708.Text = Fkoumoku_d(7, 8, 0)
        F_main_menu.TS709.Text = Fkoumoku_d(7, 9, 0)
        F_main_menu.TS800.Text = Fkoumoku_d(8, 0, 0)
        F_main_menu.TS801.Text = Fkoumoku_d(8, 1, 0)
        F_main_menu.TS802.Text = Fkoumoku_d(8, 2, 0)
        F_main_menu.TS803.Text = Fkoumoku_d(8, 3, 0)
        F_main_menu.TS804.Text = Fkoumoku_d(8, 4, 0)
        F_main_menu.TS805.Text = Fkoumoku_d(8, 5, 0)
        F_main_menu.TS806.Text = Fkoumoku_d(8, 6, 0)
        F_main_menu.TS807.Text = Fkoumoku_d(8, 7, 0)
        F_main_menu.TS808.Text = Fkoumoku_d(8, 8, 0)
        F_main_menu.TS809.Text = Fkoumoku_d(8, 9, 0)
        F_main_menu.TS900.Text = Fkoumoku_d(9, 0, 0)
        F_main_menu.TS901.Text = Fkoumoku_d(9, 1, 0)
        F_main_menu.TS902.Text = Fkoumoku_d(9, 2, 0)
        F_main_menu.TS903.Text = Fkoumoku_d(9, 3, 0)
        F_main_menu.TS904.Text = Fkoumoku_d(9, 4, 0)
        F_main_menu.TS905.Text = Fkoumoku_d(9, 5, 0)
        F_main_menu.TS906.Text = Fkoumoku_d(9, 6, 0)
        F_main_menu.TS907.Text = Fkoumoku_d(9, 7, 0)
        F_main_menu.TS908.Text = Fkoumoku_d(9, 8, 0)
        F_main_menu.TS909.Text = Fkoumoku_d(9, 9, 0)
    End Sub

    Sub d_check()
        Dim r, c As Integer
        On Error Resume Next
        For r = 0 To 9
            For c = 0 To 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' For each category, walks rows downward from 19 and stops at the first row whose field 0 is
    ''' non-empty, leaving that row index in kc. VB compares Nothing as equal to "", so unloaded
    ''' rows count as empty. Example: rows 0–4 filled gives kc = 4, and an all-empty category leaves
    ''' kc at 0.
    ''' </summary>
    Sub FMAX_K()
        Dim j, i, kc As Integer
        On Error Resume Next
        For j = 0 To Fbunrui_max
            kc = 0
            For i = 0 To Fkoumoku_max
                If Fkoumoku_d(j, Fkoumoku_max - i, 0) <> "" Then
                    kc = Fkoumoku_max - i
                    Exit For
                End If
            Next
        Next
    End Sub

End Module
