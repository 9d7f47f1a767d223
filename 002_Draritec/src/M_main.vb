' Holds the menu program's shared state as module-level fields and starts the program: Main runs
' F_main_menu as the main form. The path constants decide where M_Fmenu and M_ini_file read and
' write, with sys_path for the main ini and CSV files and sys_pathl for the local copies. The
' F-prefixed arrays and bounds are sized by Fmenu_ini and filled by the readers in M_Fmenu.
' Besides Main, pass_chk and angoka are the only routines here, and both are driven by input
' boxes.
Imports System

Module M_main
    ''' <summary>
    ''' Set from ini strings by puti and geti in M_ini_file. An empty MLocal_ModeSW value makes it
    ''' True.
    ''' </summary>
    Public local_mode As Boolean

    Public Const sys_pathm = "c:\exact" 'sys_pathのminiパス名
    ''' <summary>
    ''' Folder of the assembly-named ini and of Fbunrui.csv and the Fkoumoku files. Readers called
    ''' with mode_f = True use it.
    ''' </summary>
    Public Const sys_path = "c:\exact\menu" 'sys_pathのパス名
    ''' <summary>
    ''' Subfolder read when mode_f is False, filling the arrays ending in _dl.
    ''' </summary>
    Public Const sys_pathl = "c:\exact\menu\local" 'sys_path_lのパス名
    Public Const server_pd = "\\menuserver.example\Exact\menu" 'server_pdのパス名
    Public Const server_pda = "\\menuserver.example\Exact\sys" 'server_pdaのパス名
    Public sv_pok As Boolean 'server_pathのok滅失
    Public sys_path_sel As String

    ''' <summary>
    ''' Compared as plain text by pass_chk, so the typed entry must match exactly, case included.
    ''' </summary>
    Public Const pass_w As String = "5555" 'パスワード

    Public menu_edit_pass_f As Boolean

    ''' <summary>
    ''' Asks for the password. Cancel or a wrong entry gives False; the callers show the NG notice.
    ''' </summary>
    Public Function pass_chk() As Boolean
        On Error Resume Next
        pass_chk = (InputBox("パスワードを入力して下さい。", "Exact Menu") = pass_w)
    End Function

    ''' <summary>
    ''' Shows the SHA-256 (Base64) of the typed text in a box it can be copied from. Nothing reads
    ''' the result back.
    ''' </summary>
    Public Sub angoka()
        On Error Resume Next
        Dim s As String = InputBox("暗号化する文字列を入力して下さい。", "暗号化")
        ' Cancel and an empty entry both return "" from InputBox, so neither is hashed.
        If s = "" Then Exit Sub
        ' The text is encoded as Shift-JIS before hashing, so the result differs from a UTF-8 hash
        ' of the same text. The 32-byte digest always shows as 44 Base64 characters.
        InputBox("暗号化した文字列です。", "暗号化", Convert.ToBase64String(New System.Security.Cryptography.SHA256Managed().ComputeHash(System.Text.Encoding.GetEncoding("shift_jis").GetBytes(s))))
    End Sub

    Public sv_err_mes_f As Boolean

    Public bunrui_d() As String
    Public bunrui_dl() As String
    Public koumoku_d(,,) As String
    Public koumoku_dl(,,) As String
    ''' <summary>
    ''' Fixed bounds give 1 x 1 x 21 slots, unlike the other item arrays, which are sized at run
    ''' time.
    ''' </summary>
    Public koumokut_d(0, 0, 20) As String 'Koumoku() As String Skill変数
    Public koumoku_di(,) As Integer 'グリッサー用
    Public koumoku_dil(,) As Integer 'グリッサー用 非表示用
    Public Fkoumoku_di(,) As Integer 'グリッサー用
    Public Fkoumoku_dil(,) As Integer 'グリッサー用 非表示用

    ''' <summary>
    ''' Both names are Integer arrays, because the shared As Integer applies to r_max() as well.
    ''' </summary>
    Public r_max(), c_max() As Integer

    Public Const bunrui_max As Integer = 9 '分類の数
    Public Const koumoku_max As Integer = 19
    Public Const koumokuk_max As Integer = 12

    Public arrCsvData_b(,) As String 'arrCsvData_bは配列の領域を動的に確保しません！。
    Public arrCsvData(,,) As String '３次元多用数です
    Public bunrui_d_tmp(,) As String '２番目数


    '７０２０やり直し
    Public Fbunrui_d() As String
    Public Fbunrui_dl() As String
    Public Fkoumoku_d(,,) As String
    Public Fkoumoku_dl(,,) As String

    ''' <summary>
    ''' Sized to ten entries by Fmenu_ini. get_maxa has ByRef parameters with these same names,
    ''' which hide these arrays inside it.
    ''' </summary>
    Public Fr_max(), Fc_max() As Integer

    ''' <summary>
    ''' Bounds are inclusive in ReDim: 9 gives categories 0–9, 19 gives rows 0–19 and 12 gives
    ''' fields 0–12 in the F arrays.
    ''' </summary>
    Public Const Fbunrui_max As Integer = 9 '分類の数
    Public Const Fkoumoku_max As Integer = 19
    Public Const Fkoumokuk_max As Integer = 12


    Public menu_show As Boolean
    Public menu_ahide As Boolean
    Public fmenu_oc As Boolean
    '８０００からあたらしい

    Public form_posm As Integer '１：手動、２：手動記録、３：自動

    Public t_pos As Integer
    Public y_pos As Integer

    Public Const t_posd As Integer = 0
    Public Const y_posd As Integer = 30
    'リサイズ
    Public Const t_posr As Integer = 40
    Public Const y_posr As Integer = 100

    Public m_hidet As Integer
    Public m_place As Integer
    Public m_int As Integer
    Public m_mousek As Integer

    Public Const m_mousekd As Integer = 10
    Public Const m_hidec As Integer = 3
    'hide
    Public Const m_hidetd As Integer = 5

    Public m_sizey As Integer
    Public Const m_sizet As Integer = 57

    '８５０５

    Public w1_size As Integer
    Public h1_size As Integer
    Public w2_size As Integer
    Public h2_size As Integer

    'リモートデスクトップ設定用
    Public mstsc_f As Boolean 'リモートデスクトップ状態
    Public r_desktopm As Boolean '発操作
    Public rd_mes_one As Boolean '一回読みフラグ

    'Main用*************
    Public change_f As Boolean

    Public mmenu_min As Boolean
    Public dropm_move As Boolean
    Public dd_fk As Integer
    Public dd_fn As String

    'exlに格納する
    Public main_inie As Boolean

    '８４０１
    Public clkl_f As Boolean  '左クリック
    '８４１１
    Public clklf_f As Boolean '弾く場合
    '９０２４メニュー番号
    Public clkl_no As String
    'メニュー右クリック（メニュー外でのスキルリンク）
    Public emenucl_f As Boolean

    ''' <summary>
    ''' Notice that in remote mode the menu is updated from the server, so edits to local menu files
    ''' are overwritten and the server-side file must be edited by hand.
    ''' </summary>
    Public Const menu_mentm As String = "注意！）" & vbNewLine & "現在メニューリモートモードです。このメニューはサーバーからバージョンアップされます。ローカルのメニューファイルを編集ししても上書きされます。サーバー側のファイルを手操作で編集して下さい。"

    Public server_p As String
    Public flexm_f As Boolean
    Public m1_f As Boolean
    Public m4_f As Boolean
    Public m8_f As Boolean
    Public m9_f As Boolean
    Public m10_f As Boolean
    Public m11_f As Boolean
    Public m12_f As Boolean
    Public m13_f As Boolean

    Public ok_ok As Boolean
    Public DataGrid1_ini As Boolean
    Public DataGrid1_act As Boolean
    Public m_menuselect As Boolean

    'メニュー編集L1は必要なし
    Public L1_Nam_f As Boolean
    Public L4_fil_f As Boolean
    Public L4_dfil_f As Boolean
    Public L4_fol_f As Boolean
    Public L4_url_f As Boolean
    Public L4_p_f As Boolean
    Public L8_fok_f As Boolean
    Public L9_fol_f As Boolean
    Public L10_fil_f As Boolean
    Public L11_fil_f As Boolean
    Public L11_fol_f As Boolean
    Public L12_fil_f As Boolean
    Public L13_fil_f As Boolean
    Public Exact_External_sta As Boolean
    Public c_key_pub As Boolean
    Public qm_edit_pwok As Boolean
    Public qm_edit0 As Integer
    Public qm_edit1 As String
    Public qm_edit2 As String
    Public qm_edit3 As Integer
    Public qm_edit4 As Integer
    Public qm_edit5 As String

    Public zhconv_disable As Boolean '単発が使用できないフラグ

    Public dg_rown As Integer 'F_DataGrid1でクリックした行
    Public dg_cl As Boolean '行を選択した

    ''' <summary>
    ''' Application.Run blocks on the message loop until F_main_menu closes, so the program ends
    ''' with that form.
    ''' </summary>
    Sub Main()
        Application.Run(F_main_menu)
    End Sub
End Module
