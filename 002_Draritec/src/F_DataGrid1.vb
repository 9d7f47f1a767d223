' Lets the user edit the ten item CSV files of either the main or the flexible menu as one grid.
' Loading reads each file into the three-dimensional arrCsvData array, copies rows 1 to 20 of each
' file into the DataTable tbl, and binds tbl to DataGridView1. Saving walks the grid back out,
' twenty grid rows per file, and also writes one combined tmp.csv. The flag m_menuselect picks the
' file prefix for both reading and writing and is kept in the ini file, so it must be set before
' any load runs. The position of a row in the grid decides which file and line it is saved to.
Option Explicit On

Imports System.IO
Imports System.Text

Public Class F_DataGrid1
    '******** メニュー全体表示(Extension) *********
    '
    '　　今後機能停止する可能団性有
    '
    '*************************************************
    Public Const ARR1 = 9
    ''' <summary>
    ''' ARR1 is the highest file number (files 0-9), ARR2 is the number of data rows per file and
    ''' ARR3 is the highest field index. The array sized from them holds rows 0-20 of each file, and
    ''' row 0 is the header line.
    ''' </summary>
    Public Const ARR2 = 20
    Public Const ARR3 = 20
    ''' <summary>
    ''' Column captions filled by dg_column_nset. Indexes 0-13 name the grid columns, and 1-13 are
    ''' also written as the header line of each saved file.
    ''' </summary>
    Public col_n(30) As String
    ''' <summary>
    ''' Set by a cell click and by the quick-edit and edit buttons. It is cleared after a successful
    ''' save or a menu switch, and it is checked before a menu switch to ask about discarding
    ''' changes.
    ''' </summary>
    Public dg_edit As Boolean ' dgデータ編集の有無

    ''' <summary>
    ''' The table the grid is bound to. Its columns are rebuilt by col_set and its rows by dt_set on
    ''' every load.
    ''' </summary>
    Dim tbl As New System.Data.DataTable ' 全体表示の変数
    ''' <summary>
    ''' Set to true at the end of a successful load in csv_read_main.
    ''' </summary>
    Dim one_dg As Boolean   'dg個別表示に移行可能にする。

    '*************************************************
    ' メニュー全体表示(Extension) 
    Private Sub F_DataGrid1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Any error jumps to msgerr, where it is ignored and the form closes without the reload.
        On Error GoTo msgerr

        Emsg_t = "メニュー編集を終了します。データは保存しましたか？"
        Exact_mbs = Not emenucl_f
        Eb_num = 2
        Exact_msgbox()
        ' A result of 2 from the message box means the user declined, so closing is cancelled and
        ' the grid stays open.
        If Exact_msg = 2 Then
            e.Cancel = True
            Exit Sub
        End If

        Emsg_t = "編集したメニュー内容を再読込します。" & vbCrLf & "OKボタンを操作してしばらくお待ち下さい。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()

        ' The form is hidden before NEW_SERVER_READ runs, so the grid is no longer shown while the
        ' menu is reread.
        Me.Visible = False
        NEW_SERVER_READ()
        Emsg_t = "メニューを更新しました。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
        Exit Sub

msgerr:
        On Error Resume Next
    End Sub


    Private Sub DataGrid1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        On Error GoTo msgerr

        ' The files are read only while DataGrid1_act is false. FormClosed resets it, so each new
        ' opening reloads the data.
        If DataGrid1_act = False Then
            csv_read_main_b()
            csv_read_main()

            Me.WindowState = FormWindowState.Maximized
            ' Load set Opacity to 0, so the form stays invisible until the grid is filled and the
            ' window is maximized.
            Me.Opacity = 1

            DataGrid1_ini = True
            DataGrid1_act = True
        End If

        ' The user is told which of the two menu kinds is being edited, because both kinds use the
        ' same grid.
        If m_menuselect Then
            Emsg_t = "★★★　注意！　★★★" & vbCrLf & vbCrLf & "現在　●メインメニュー●が選択されています。" & vbCrLf & vbCrLf & "Exact Menuには、【メインメニュー】と【フレキシブルメニュー】があります。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()
        Else
            Emsg_t = "★★★　注意！　★★★" & vbCrLf & vbCrLf & "現在　●フレキシブルメニュー●が選択されています。" & vbCrLf & vbCrLf & "Exact Menuには、【メインメニュー】と【フレキシブルメニュー】があります。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()
        End If
        Exit Sub

msgerr:
        On Error Resume Next
    End Sub

    Private Sub DataGrid1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' Clearing both flags makes the next Shown reload the files.
        DataGrid1_ini = False
        DataGrid1_act = False
    End Sub

    Private Sub DataGrid1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        On Error GoTo msgerr


        ' The arrays are allocated here, before any read. dg_clear later re-dimensions arrCsvData
        ' to the same 10 x 21 x 21 shape.
        arrCsvData_b = New String(1, 9) {} '項目buファイル配列 項目3種設定分
        arrCsvData = New String(ARR1, ARR2, ARR3) {} '項目ファイル配列

        Me.ShowInTaskbar = False
        dg_column_nset()

        Me.Opacity = 0 ' ロード中表示するフォームを非表示にする

        Dim wk_menuselect As String

        ' The saved choice is read as text. An empty value defaults to the main menu, while text
        ' that CBool cannot convert jumps to msgerr and leaves the rest of this setup undone.
        wk_menuselect = CStr(geti_e("m_menuselect")) 'ini ファイルから読込
        If wk_menuselect <> "" Then
            m_menuselect = CBool(wk_menuselect) 'main 表示
        Else
            m_menuselect = True
        End If

        menu_kind_show()

        ' Creates the folder named by F_BAK if it is missing.
        sys_fc() ' フォルダの存在チェック
        ' L_spath.Text is more than a caption: csv_read, csv_fch and the initialise button build
        ' the item file paths from it.
        If local_mode Then
            L_mode.Text = "ローカルメニュー"
            L_spath.Text = sys_path_sel
            L_mode.BackColor = Drawing.Color.FromArgb(173, 255, 45)
        Else
            L_mode.Text = "リモートメニュー"
            L_spath.Text = server_p
            L_mode.BackColor = Drawing.Color.DeepPink
        End If
        lb_add()
        LB_bunrui.HorizontalScrollbar = True
        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

    '*************************************************
    '表示メニュー種類の表示
    Public Sub menu_kind_show()
        On Error GoTo msgerr

        ' Green marks the main menu and pink the flexible one, the same colours used for the local
        ' and remote labels.
        If m_menuselect Then
            L_kind.Text = "Main Menu"
            L_kind.BackColor = Drawing.Color.FromArgb(173, 255, 45)
        Else
            L_kind.Text = "Flexible Menu"
            L_kind.BackColor = Drawing.Color.DeepPink
        End If
        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

    '*************************************************
    'csvファイルの読込(ボタン)
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_dread.Click
        On Error Resume Next
        Emsg_t = "編集後保存されていないデータは破棄します。データを再読込しますか？"
        Exact_mbs = Not emenucl_f
        Eb_num = 2
        Exact_msgbox()
        ' Declining keeps the current grid. Confirming throws away unsaved edits by reloading from
        ' disk.
        If Exact_msg = 2 Then
            Exit Sub
        End If

        csv_read_main_b()
        csv_read_main()
    End Sub
    'csvファイルの読込(main)
    Sub csv_read_main()

        On Error GoTo msgerr

        Dim f_menu As String

        ' The edit form is closed first, so it does not keep working on rows that the reload is
        ' about to replace.
        F_menu_edit.Close() ' 編集中の場合は閉じる（編集中の制限）

        B_dread.BackColor = Color.Red  ' 読込中変更 色
        ' The button text is kept so it can be restored after the temporary loading caption, both
        ' on success and in the error handler.
        f_menu = B_dread.Text          '「再読」にする為に設定
        B_dread.Text = "読込中！"
        Me.Refresh()
        ' Hiding the grid during the rebuild avoids repainting it row by row.
        DataGridView1.Visible = False ' 描画を遅くする

        dg_clear()
        csv_read()

        ' Order matters here. The columns must exist in tbl before binding, and dt_set fills the
        ' rows after binding, so the column indexes used below exist.
        col_set()
        DataGridView1.DataSource = tbl
        dt_set()

        DataGridView1.AllowUserToAddRows = False

        DataGridView1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        'カラム番号（0から数える）を指定
        DataGridView1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        'カラム番号（0から数える）を指定
        DataGridView1.Columns(3).Visible = False ' Reserved非表示
        DataGridView1.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        'カラム番号（0から数える）を指定
        DataGridView1.Columns(6).Visible = False ' Reserved1非表示
        DataGridView1.Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        'カラム番号（0から数える）を指定

        DataGridView1.Columns(8).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridView1.Columns(9).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridView1.Columns(10).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridView1.Columns(11).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridView1.Columns(12).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridView1.Columns(13).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        DataGridView1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right Or AnchorStyles.Left
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        ' Sorting is disabled because saving writes grid rows back by position: rows 0-19 go to
        ' file 0, rows 20-39 to file 1, and so on. A reordered grid would put rows into the wrong
        ' files and lines.
        For Each c As DataGridViewColumn In DataGridView1.Columns
            ' 列の並べ替えを無効にする
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        one_dg = True  'dgone 移行可能

        B_dread.BackColor = Color.FromKnownColor(KnownColor.Control) ' 読込後色 戻し
        B_dread.Text = f_menu
        DataGridView1.Visible = True

        Exit Sub

' Errors from csv_read and csv_read_SUB are rethrown and end up here, so a missing file or one
' that does not fit the array shows this message. The grid is made visible again with whatever
' rows were loaded.
msgerr:
        On Error Resume Next
        DataGridView1.Visible = True
        Emsg_t = "項目csvデータ読込エラー！パス設定等を修正して再度読込実行して下さい。" & vbCrLf & "または、初期化ボタンを押すと、空のcsvファイルを作成する事も出来ます。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
        B_dread.BackColor = Color.FromKnownColor(KnownColor.Control) ' 読込エラー時 色 戻し
        B_dread.Text = f_menu
    End Sub

    '*************************************************
    'csv読込(項目ファイルをarrを使用して取り込む）
    Sub csv_read()
        On Error GoTo msgerr
        Dim i As Integer
        Dim i_path As String
        Dim i_path_p As String

        ' The prefix is koumoku for the main menu and Fkoumoku for the flexible one. With file
        ' number 3 the path becomes the folder plus \koumoku3.csv.
        If m_menuselect Then
            i_path_p = L_spath.Text & "\koumoku"
        Else
            i_path_p = L_spath.Text & "\Fkoumoku"
        End If
        For i = 0 To ARR1 ' 項目ファイル 0-9
            i_path = i_path_p & CStr(i) & ".csv"
            csv_read_SUB(i, i_path)
        Next
        Exit Sub
msgerr:
        ' Rethrows so that csv_read_main's handler reports the failure instead of it being ignored
        ' here.
        Throw Err.GetException()
    End Sub

    Sub csv_read_SUB(ByVal H As Integer, ByVal PATH_D As String)

        On Error GoTo msgerr
        Dim reader As StreamReader = New StreamReader(PATH_D, System.Text.Encoding.Default)

        ' R starts at 0, so the first line of the file (the header written by dgone_fout) goes
        ' into row 0 and the data lines go into rows 1-20.
        Dim R As Integer    '読込行数
        Dim sline As String
        sline = String.Empty

        Do While reader.Peek() >= 0

            Dim line As String
            line = reader.ReadLine()

            Dim ar() As String
            ar = line.Split(","c)
            ' Fields are split on every comma, so a comma inside a value starts a new field. The
            ' array holds rows 0-20 and fields 0-20. A longer file or line raises an error, and
            ' the handler closes the file and passes the error on, so csv_read_main reports it.
            For i As Integer = 0 To UBound(ar)
                arrCsvData(H, R, i) = ar(i)
            Next i

            R = R + 1
        Loop
        reader.Close()
        Exit Sub

msgerr:
        ' The reader is closed before rethrowing so the file is not left open. csv_read's handler
        ' then passes the error up again.
        If reader IsNot Nothing Then reader.Close()
        Throw Err.GetException()
    End Sub

    '*************************************************
    '  Dgの列設定
    Sub col_set()
        On Error GoTo msgerr
        ' Clearing first stops repeated loads from adding a second set of columns with the same
        ' names, which DataTable rejects.
        tbl.Columns.Clear()

        ' There are fourteen columns: column 0 holds the item number made in dt_set, and columns
        ' 1-13 hold fields 0-12 of each CSV line.
        tbl.Columns.Add(New System.Data.DataColumn(col_n(0)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(1)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(2)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(3)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(4)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(5)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(6)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(7)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(8)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(9)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(10)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(11)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(12)))
        tbl.Columns.Add(New System.Data.DataColumn(col_n(13)))
        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

    Sub dt_set()
        On Error GoTo msgerr
        Dim i As Integer
        Dim ii As Integer
        Dim rowstr As String
        For i = 0 To ARR1
            ' ii starts at 1 to skip header row 0, which gives 20 grid rows per file and 200 rows
            ' in all.
            For ii = 1 To ARR2
                tbl.Rows.Add()
                Dim j As Integer = tbl.Rows.Count - 1
                ' The item number is the file number times 100 plus the row. File 0 row 5 gives 5,
                ' padded to "005"; file 3 row 12 gives "312"; file 9 row 20 gives "920".
                rowstr = CStr(i * 100 + ii)
                rowstr = rowstr.PadLeft(3, "0"c)
                tbl.Rows(j).Item(0) = rowstr
                ' Grid column k holds field k-1 of the line, so column 1 is field 0 and column 13
                ' is field 12.
                tbl.Rows(j).Item(1) = arrCsvData(i, ii, 0)
                tbl.Rows(j).Item(2) = arrCsvData(i, ii, 1)
                tbl.Rows(j).Item(3) = arrCsvData(i, ii, 2)
                tbl.Rows(j).Item(4) = arrCsvData(i, ii, 3)
                tbl.Rows(j).Item(5) = arrCsvData(i, ii, 4)
                tbl.Rows(j).Item(6) = arrCsvData(i, ii, 5)
                tbl.Rows(j).Item(7) = arrCsvData(i, ii, 6)
                tbl.Rows(j).Item(8) = arrCsvData(i, ii, 7)
                tbl.Rows(j).Item(9) = arrCsvData(i, ii, 8)
                tbl.Rows(j).Item(10) = arrCsvData(i, ii, 9)
                tbl.Rows(j).Item(11) = arrCsvData(i, ii, 10)
                tbl.Rows(j).Item(12) = arrCsvData(i, ii, 11)
                tbl.Rows(j).Item(13) = arrCsvData(i, ii, 12)
            Next
        Next
        Exit Sub
msgerr:
        ' An error here stops filling part-way and leaves the rows added so far.
        On Error Resume Next
    End Sub

    '*************************************************

    Sub dg_save()
        On Error Resume Next
        ' Because of On Error Resume Next, a failure in backup_ex does not stop the save that
        ' follows.
        backup_ex()
        SaveCsv_bak()
    End Sub

    Sub SaveCsv_bak()
        On Error GoTo msgerr

        Emsg_t = "保存しますか？"
        Exact_mbs = Not emenucl_f
        Eb_num = 2
        Exact_msgbox()
        ' Declining here leaves dg_edit set, so a later menu switch still asks before discarding.
        If Exact_msg = 2 Then
            Exit Sub
        End If

        'OK！
        dgall_save()
        dgone_save()
        dg_edit = False
        Emsg_t = F_main() & " へ保存しました。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
        Exit Sub
msgerr:
        On Error Resume Next
        Emsg_t = F_main() & " へ保存出来ませんでした。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
    End Sub

    'ファイル書き込み part

    Sub dgall_save()
        On Error GoTo msgerr

        Dim fs1 As StreamWriter
        Dim fp As String
        Dim i, ii As Integer
        Dim r As String

        ' All 200 grid rows go into one tmp.csv with no header line, written in Shift-JIS and
        ' overwriting any earlier file.
        fp = F_main() & "\tmp.csv"
        fs1 = New StreamWriter(fp, False, System.Text.Encoding.GetEncoding("SHIFT-JIS"))
        'データ部の作成

        For i = 0 To DataGridView1.Rows.Count - 1

            ' Column 0 holds the generated item number and is not saved. Columns 1-13 are joined
            ' with commas, and no comma follows the last one.
            For ii = 1 To DataGridView1.Columns.Count - 1
                r = ""
                ' Cells for fields missing from the file hold DBNull, whose ToString is empty, so
                ' they are written as empty fields just like Nothing.
                If DataGridView1.Rows(i).Cells(ii).Value IsNot Nothing Then
                    r = DataGridView1.Rows(i).Cells(ii).Value.ToString()
                End If
                If ii < DataGridView1.Columns.Count - 1 Then r += ","
                fs1.Write(r)
            Next
            fs1.Write(vbCrLf)
        Next

        fs1.Close()
        Exit Sub
msgerr:
        If fs1 IsNot Nothing Then fs1.Close()
        Throw Err.GetException()
    End Sub


    Sub dgone_save()
        On Error GoTo msgerr
        Dim i As Integer
        Dim i_path As String
        Dim i_path_p As String

        If m_menuselect Then
            ' Saving uses the folder returned by F_main() rather than L_spath.Text, with the same
            ' prefix rule as loading.
            i_path_p = F_main() & "\koumoku"
        Else
            i_path_p = F_main() & "\Fkoumoku"
        End If
        For i = 0 To ARR1 ' 項目ファイル 0-9
            i_path = i_path_p & CStr(i) & ".csv"
            dgone_fout(i_path, i)
        Next
        Exit Sub
msgerr:
        Throw Err.GetException()
    End Sub

    Sub dgone_fout(ByVal PATH_D As String, ByVal H As Integer)
        On Error GoTo msgerr

        Dim fs1 As StreamWriter
        Dim ii, i As Integer
        Dim r As String
        fs1 = New StreamWriter(PATH_D, False, System.Text.Encoding.GetEncoding("SHIFT-JIS"))
        'ヘッダ部の作成
        fs1.Write(col_n(1) & ",")
        fs1.Write(col_n(2) & ",")
        fs1.Write(col_n(3) & ",")
        fs1.Write(col_n(4) & ",")
        fs1.Write(col_n(5) & ",")
        fs1.Write(col_n(6) & ",")
        fs1.Write(col_n(7) & ",")
        fs1.Write(col_n(8) & ",")
        fs1.Write(col_n(9) & ",")
        fs1.Write(col_n(10) & ",")
        fs1.Write(col_n(11) & ",")
        fs1.Write(col_n(12) & ",")
        fs1.Write(col_n(13) & Environment.NewLine)

        'データ部の作成

        For i = H * ARR2 To H * ARR2 + ARR2 - 1

            For ii = 1 To DataGridView1.Columns.Count - 1
                r = ""
                If DataGridView1.Rows(i).Cells(ii).Value IsNot Nothing Then
                    r = DataGridView1.Rows(i).Cells(ii).Value.ToString()
                End If
                If ii < DataGridView1.Columns.Count - 1 Then r += ","
                fs1.Write(r)
            Next
            fs1.Write(vbCrLf)
        Next
        fs1.Close()
        Exit Sub
msgerr:
        ' Closing before rethrowing releases the file. dgone_save then rethrows to SaveCsv_bak, so
        ' the files after the failing one are not written.
        If fs1 IsNot Nothing Then fs1.Close()
        Throw Err.GetException()
    End Sub

    Sub dg_column_nset()
        On Error Resume Next
        ' These captions become both the grid headings and the header line of every saved item
        ' file, so renaming one changes the saved files.
        col_n(0) = "項目No."
        col_n(1) = "項目名"
        col_n(2) = "メモ"
        col_n(3) = "Reserved"
        col_n(4) = "実行ファイルパス"
        col_n(5) = "エラーメッセージ"
        col_n(6) = "Reserved1"
        col_n(7) = "Vup メッセージ"
        col_n(8) = "サーバーパス"
        col_n(9) = "ローカルパス(実行ファイルパス)"
        col_n(10) = "実行ファイル名"
        col_n(11) = "コピーファイル1"
        col_n(12) = "コピーファイル2"
        col_n(13) = "コピーファイル3"
    End Sub

    'ファイルクリア
    '*************************************************
    '全データロード後のデータを消去するプロシージャ
    Private Sub DataGridViewクリア()
        On Error Resume Next
        dg_clear()

    End Sub

    Sub dg_clear()
        On Error GoTo msgerr
        Dim i As Integer
        ' ReDim without Preserve replaces the array with empty entries of the same bounds, so a
        ' shorter file cannot leave old values behind.
        ReDim arrCsvData(ARR1, ARR2, ARR3)

        If DataGridView1.Rows.Count > 0 Then
            ' Removing index 0 once per original row empties the grid, because the later rows move
            ' up after each removal.
            For i = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0) 'DataGridView1 行を削除する。
            Next
        End If
        tbl.Rows.Clear() ' Mono's RemoveAt leaves the bound rows in tbl

        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

    '*************************************************
    '全DGの　セルクリックでの値取得
    Private Sub DataGridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.Click
        On Error Resume Next
        DataGrid_click()
    End Sub

    Sub DataGrid_click()

        On Error Resume Next

        ' The current row index is passed on through dg_rown, and dg_cl records that it came from
        ' a click.
        dg_rown = DataGridView1.CurrentCell.RowIndex

        dg_cl = True ' セルクリックにより設定
        ' Any click counts as an edit, so a later menu switch asks for confirmation even if
        ' nothing changed.
        dg_edit = True

    End Sub

    '*********************************************
    'ボタンクリックでcsvファイルの初期化
    Private Sub B_csvi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_csvi.Click
        On Error GoTo msgerr

        Dim w_pan As String
        ' The backup is taken before the confirmation, so it runs even when the user declines.
        backup_ex()
        If m_menuselect Then
            w_pan = "★メニューファイルを初期化します！★" & vbCrLf & "初期化する種別=Main Menu" _
                                      & vbCrLf & "初期化するフォルダ=" & L_spath.Text _
                                      & vbCrLf & "初期化するファイル=koumoku0.csv～koumoku9.csv" _
                                      & vbCrLf & vbCrLf & "実行してよろしいですか？"
            Emsg_t = w_pan
            Exact_mbs = Not emenucl_f
            Eb_num = 2
            Exact_msgbox()
            If Exact_msg = 2 Then
                Exit Sub
            End If
            ' The second argument selects the kind: 1 for the main koumoku files and 2 for the
            ' flexible Fkoumoku files. The target folder is the one shown in L_spath.
            csv_make(L_spath.Text, 1, False)
        Else
            w_pan = "★メニューファイルを初期化します！★" & vbCrLf & "初期化する種別=Flexble Menu" _
                                      & vbCrLf & "初期化するフォルダ=" & L_spath.Text _
                                      & vbCrLf & "初期化するファイル=Fkoumoku0.csv～Fkoumoku9.csv" _
                                      & vbCrLf & vbCrLf & "実行してよろしいですか？"
            Emsg_t = w_pan
            Exact_mbs = Not emenucl_f
            Eb_num = 2
            Exact_msgbox()
            If Exact_msg = 2 Then
                Exit Sub
            End If
            csv_make(L_spath.Text, 2, False)
        End If

        Emsg_t = "メニューファイルを初期化初期化しました。データ表示を更新します。" & vbCrLf & vbCrLf & "再表示します。しばらくお待ち下さい。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()
        ' After the files are recreated, the grid is rebuilt from them. Unlike the reload button,
        ' this path does not call csv_read_main_b.
        dg_clear()
        csv_read_main()
        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

    'csv ファイルの存在有無チェック
    Function csv_fch(ByRef er_f As String)
        ' Returns True only if all ten item files of the current menu kind exist in the L_spath
        ' folder. At the first missing file it returns False and puts that file's path in er_f.
        Dim i As Integer
        Dim i_path As String
        Dim i_path_p As String
        Dim chf_n As Boolean

        csv_fch = False

        If m_menuselect Then
            i_path_p = L_spath.Text & "\koumoku"
        Else
            i_path_p = L_spath.Text & "\Fkoumoku"
        End If
        For i = 0 To ARR1 ' 項目ファイル 0-9
            i_path = i_path_p & CStr(i) & ".csv"

            chf_n = System.IO.File.Exists(i_path)

            If chf_n = False Then
                csv_fch = False
                er_f = i_path
                Exit Function
            End If
        Next i
        csv_fch = True
    End Function

    '*************************************************
    'sys 
    'フォルダの存在チェック及び フォルダ作成
    Sub sys_fc()
        On Error Resume Next

        Dim path1 As String
        Dim path2 As String

        path1 = CStr(F_BAK())
        ' The backup folder is created only when it is missing, and any error is ignored.
        If System.IO.Directory.Exists(path1) Then

        Else
            path2 = F_BAK() & "\"
            System.IO.Directory.CreateDirectory(path2)
        End If
    End Sub

    '*************************************************
    'Helpボタン
    Private Sub B_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_help.Click
        On Error Resume Next
        F_main_help.Show()
    End Sub

    Private Sub LB_bunrui_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB_bunrui.SelectedIndexChanged
        On Error GoTo msgerr
        Dim wk As Integer
        ' Each list entry is treated as one file's block of 20 rows. Selecting index 3 scrolls to
        ' and selects grid row 60, item 301, which is the first row of file 3.
        wk = LB_bunrui.SelectedIndex * 20

        DataGridView1.FirstDisplayedScrollingRowIndex = wk
        DataGridView1.FirstDisplayedScrollingColumnIndex = 0
        ' Column 1 is chosen because column 0 is the item number.
        DataGridView1.CurrentCell = DataGridView1.Item(1, wk)

        DataGridView1.Rows(wk).Selected = True

        ' Updates dg_rown as a click would, which also sets dg_edit.
        DataGrid_click()

        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

    Private Sub B_bunrui_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_bunrui.Click
        On Error Resume Next
        F_bunruiset.Show()
    End Sub

    Private Sub B_restart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_restart.Click
        On Error Resume Next
        ExactMenu_restart("編集後保存されていないデータは破棄します。Exact Menuを再起動します。", True, False)
    End Sub

    Private Sub B_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_back.Click
        On Error Resume Next
        backup_ex()
    End Sub

    Private Sub B_cdm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_cdm.Click
        On Error GoTo msgerr
        ' Setting dg_edit before opening the quick form makes a later menu switch ask before
        ' discarding.
        dg_edit = True
        F_dg_Qick.Show()
        Exit Sub
msgerr:
        On Error Resume Next
    End Sub


    Private Sub B_dgsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_dgsave.Click
        On Error GoTo msgerr
        dg_save()
        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

    Private Sub B_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_edit.Click
        On Error GoTo msgerr
        dg_edit = True
        F_menu_edit.Show()
        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

    Private Sub B_mm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_mm.Click
        On Error GoTo msgerr
        Dim w_pan As String
        ' Switching to the main menu does nothing if it is already selected.
        If m_menuselect Then
            'すでにmainモードの為終了
            Emsg_t = "既にMain Menuが選択されています。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()
            Exit Sub
        End If
        ' Confirmation is asked only when dg_edit is set. Without edits the switch goes ahead
        ' straight away.
        If dg_edit Then
            w_pan = "メニュー区分を切り換えます。保存されていないデータは破棄されます。" _
                & vbCrLf & "切り換えてよろしいですか？"
            Emsg_t = w_pan
            Exact_mbs = Not emenucl_f
            Eb_num = 2
            Exact_msgbox()
            If Exact_msg = 2 Then
                Exit Sub
            End If
        End If
        dg_edit = False
        m_menuselect = True
        Emsg_t = "OKボタンを操作してしばらくお待ち下さい。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()

        menu_kind_show()
        ' The new choice is stored in the ini file, so the next Load opens the same menu kind. The
        ' data is then reloaded under the new prefix.
        puti_e("m_menuselect", CStr(m_menuselect)) 'ini ファイルへ書込
        csv_read_main_b()
        csv_read_main()
        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

    Private Sub B_fm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_fm.Click
        On Error GoTo msgerr
        Dim w_pan As String
        ' Mirrors B_mm_Click with m_menuselect set to False, so reading and saving then use the
        ' Fkoumoku files.
        If m_menuselect = False Then
            'すでにflexibleモードの為終了
            Emsg_t = "既にFlexible Menuが選択されています。"
            Exact_mbs = Not emenucl_f
            Eb_num = 1
            Exact_msgbox()
            Exit Sub
        End If
        If dg_edit Then
            w_pan = "メニュー区分を切り換えます。保存されていないデータは破棄されます。" _
                & vbCrLf & "切り換えてよろしいですか？"
            Emsg_t = w_pan
            Exact_mbs = Not emenucl_f
            Eb_num = 2
            Exact_msgbox()
            If Exact_msg = 2 Then
                Exit Sub
            End If
        End If
        dg_edit = False
        m_menuselect = False
        Emsg_t = "OKボタンを操作してしばらくお待ち下さい。"
        Exact_mbs = Not emenucl_f
        Eb_num = 1
        Exact_msgbox()

        menu_kind_show()
        puti_e("m_menuselect", CStr(m_menuselect)) 'ini ファイルへ書込
        csv_read_main_b()
        csv_read_main()

        Exit Sub
msgerr:
        On Error Resume Next
    End Sub

End Class
