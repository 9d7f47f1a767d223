<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_main))
        Me.TB_nom = New System.Windows.Forms.TextBox()
        Me.B_nom = New System.Windows.Forms.Button()
        Me.LB_pan = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_pat = New System.Windows.Forms.TextBox()
        Me.CB_one = New System.Windows.Forms.CheckBox()
        Me.CB_res = New System.Windows.Forms.CheckBox()
        Me.B_close = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.L_nom = New System.Windows.Forms.Label()
        Me.L_pan = New System.Windows.Forms.Label()
        Me.L_pat = New System.Windows.Forms.Label()
        Me.L_one = New System.Windows.Forms.Label()
        Me.L_res = New System.Windows.Forms.Label()
        Me.B_pat = New System.Windows.Forms.Button()
        Me.RB_exs = New System.Windows.Forms.RadioButton()
        Me.RB_exm = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_nom_e = New System.Windows.Forms.Button()
        Me.B_nom_r = New System.Windows.Forms.Button()
        Me.RB_mas = New System.Windows.Forms.RadioButton()
        Me.RB_sta = New System.Windows.Forms.RadioButton()
        Me.RB_man = New System.Windows.Forms.RadioButton()
        Me.L_pan_ini = New System.Windows.Forms.Label()
        Me.LB_pan_s = New System.Windows.Forms.ListBox()
        Me.L_nom_path = New System.Windows.Forms.Label()
        Me.CB_dos = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LB_nom = New System.Windows.Forms.ListBox()
        Me.B_ex = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.L_wai = New System.Windows.Forms.Label()
        Me.CB_wai = New System.Windows.Forms.CheckBox()
        Me.CB_end = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.L_end = New System.Windows.Forms.Label()
        Me.L_nom_hed = New System.Windows.Forms.Label()
        Me.B_nom_h = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TB_pan = New System.Windows.Forms.TextBox()
        Me.B_pan = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.B_pan_cl = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L_pan_all = New System.Windows.Forms.Label()
        Me.L_pan_oth = New System.Windows.Forms.Label()
        Me.CB_pan_oth = New System.Windows.Forms.CheckBox()
        Me.CB_pan_all = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.L_dos = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.L_tim_t = New System.Windows.Forms.Label()
        Me.B_tim_t = New System.Windows.Forms.Button()
        Me.TB_tim_t = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.L_tim = New System.Windows.Forms.Label()
        Me.CB_tim = New System.Windows.Forms.CheckBox()
        Me.L_rem = New System.Windows.Forms.Label()
        Me.L_loc = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_rem = New System.Windows.Forms.CheckBox()
        Me.CB_loc = New System.Windows.Forms.CheckBox()
        Me.CB_syourai = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_nom
        '
        Me.TB_nom.Location = New System.Drawing.Point(169, 175)
        Me.TB_nom.Name = "TB_nom"
        Me.TB_nom.Size = New System.Drawing.Size(96, 20)
        Me.TB_nom.TabIndex = 0
        '
        'B_nom
        '
        Me.B_nom.Location = New System.Drawing.Point(57, 195)
        Me.B_nom.Name = "B_nom"
        Me.B_nom.Size = New System.Drawing.Size(49, 23)
        Me.B_nom.TabIndex = 3
        Me.B_nom.Text = "SET"
        Me.B_nom.UseVisualStyleBackColor = True
        '
        'LB_pan
        '
        Me.LB_pan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB_pan.FormattingEnabled = True
        Me.LB_pan.ItemHeight = 12
        Me.LB_pan.Location = New System.Drawing.Point(13, 190)
        Me.LB_pan.Name = "LB_pan"
        Me.LB_pan.Size = New System.Drawing.Size(173, 76)
        Me.LB_pan.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.LB_pan, "パソコンリスト")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "プログラムパス、またはＤosコマンド"
        '
        'TB_pat
        '
        Me.TB_pat.Location = New System.Drawing.Point(12, 152)
        Me.TB_pat.Name = "TB_pat"
        Me.TB_pat.Size = New System.Drawing.Size(214, 20)
        Me.TB_pat.TabIndex = 8
        '
        'CB_one
        '
        Me.CB_one.AutoSize = True
        Me.CB_one.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_one.Checked = True
        Me.CB_one.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_one.Location = New System.Drawing.Point(6, 24)
        Me.CB_one.Name = "CB_one"
        Me.CB_one.Size = New System.Drawing.Size(119, 17)
        Me.CB_one.TabIndex = 9
        Me.CB_one.Text = "①　ワンショット処理"
        Me.CB_one.UseVisualStyleBackColor = True
        '
        'CB_res
        '
        Me.CB_res.AutoSize = True
        Me.CB_res.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_res.Location = New System.Drawing.Point(6, 253)
        Me.CB_res.Name = "CB_res"
        Me.CB_res.Size = New System.Drawing.Size(147, 17)
        Me.CB_res.TabIndex = 10
        Me.CB_res.Text = "⑫　Exact Menu　再起動"
        Me.CB_res.UseVisualStyleBackColor = True
        '
        'B_close
        '
        Me.B_close.Location = New System.Drawing.Point(891, 655)
        Me.B_close.Name = "B_close"
        Me.B_close.Size = New System.Drawing.Size(59, 26)
        Me.B_close.TabIndex = 13
        Me.B_close.Text = "とじる"
        Me.B_close.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(113, 204)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 11)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "→ NOM"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(37, 331)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 11)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "→ PAN"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 11)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "→ PAT"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(234, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 11)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "→ ONE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(235, 255)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 11)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "→ RES"
        '
        'L_nom
        '
        Me.L_nom.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_nom.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_nom.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.L_nom.Location = New System.Drawing.Point(170, 200)
        Me.L_nom.Name = "L_nom"
        Me.L_nom.Size = New System.Drawing.Size(95, 18)
        Me.L_nom.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.L_nom, "出力するファイル名")
        '
        'L_pan
        '
        Me.L_pan.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_pan.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_pan.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_pan.Location = New System.Drawing.Point(18, 348)
        Me.L_pan.Name = "L_pan"
        Me.L_pan.Size = New System.Drawing.Size(377, 32)
        Me.L_pan.TabIndex = 16
        '
        'L_pat
        '
        Me.L_pat.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_pat.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_pat.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_pat.Location = New System.Drawing.Point(19, 216)
        Me.L_pat.Name = "L_pat"
        Me.L_pat.Size = New System.Drawing.Size(207, 32)
        Me.L_pat.TabIndex = 16
        '
        'L_one
        '
        Me.L_one.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_one.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_one.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_one.Location = New System.Drawing.Point(254, 45)
        Me.L_one.Name = "L_one"
        Me.L_one.Size = New System.Drawing.Size(46, 16)
        Me.L_one.TabIndex = 16
        '
        'L_res
        '
        Me.L_res.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_res.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_res.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_res.Location = New System.Drawing.Point(254, 273)
        Me.L_res.Name = "L_res"
        Me.L_res.Size = New System.Drawing.Size(46, 16)
        Me.L_res.TabIndex = 16
        '
        'B_pat
        '
        Me.B_pat.Location = New System.Drawing.Point(177, 187)
        Me.B_pat.Name = "B_pat"
        Me.B_pat.Size = New System.Drawing.Size(49, 23)
        Me.B_pat.TabIndex = 18
        Me.B_pat.Text = "SET"
        Me.B_pat.UseVisualStyleBackColor = True
        '
        'RB_exs
        '
        Me.RB_exs.AutoSize = True
        Me.RB_exs.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_exs.Location = New System.Drawing.Point(20, 10)
        Me.RB_exs.Name = "RB_exs"
        Me.RB_exs.Size = New System.Drawing.Size(271, 17)
        Me.RB_exs.TabIndex = 20
        Me.RB_exs.Text = "Exact_st.exe　用指令ファイル作成"
        Me.ToolTip1.SetToolTip(Me.RB_exs, "Exact_st.exe のプログラムから呼び出される定義を行います。")
        Me.RB_exs.UseVisualStyleBackColor = True
        '
        'RB_exm
        '
        Me.RB_exm.AutoSize = True
        Me.RB_exm.Checked = True
        Me.RB_exm.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_exm.Location = New System.Drawing.Point(20, 33)
        Me.RB_exm.Name = "RB_exm"
        Me.RB_exm.Size = New System.Drawing.Size(279, 17)
        Me.RB_exm.TabIndex = 21
        Me.RB_exm.TabStop = True
        Me.RB_exm.Text = "Draritec.exe　用指令ファイル作成"
        Me.ToolTip1.SetToolTip(Me.RB_exm, "Draritec.exe のプログラムから呼び出される定義を行います。")
        Me.RB_exm.UseVisualStyleBackColor = True
        '
        'B_nom_e
        '
        Me.B_nom_e.Location = New System.Drawing.Point(54, 65)
        Me.B_nom_e.Name = "B_nom_e"
        Me.B_nom_e.Size = New System.Drawing.Size(49, 23)
        Me.B_nom_e.TabIndex = 28
        Me.B_nom_e.Text = "編集"
        Me.ToolTip1.SetToolTip(Me.B_nom_e, "管理No.の発行履歴ファイルを編集します。")
        Me.B_nom_e.UseVisualStyleBackColor = True
        '
        'B_nom_r
        '
        Me.B_nom_r.Location = New System.Drawing.Point(54, 91)
        Me.B_nom_r.Name = "B_nom_r"
        Me.B_nom_r.Size = New System.Drawing.Size(49, 23)
        Me.B_nom_r.TabIndex = 29
        Me.B_nom_r.Text = "再表示"
        Me.ToolTip1.SetToolTip(Me.B_nom_r, "管理No.の発行履歴を再表示します。")
        Me.B_nom_r.UseVisualStyleBackColor = True
        '
        'RB_mas
        '
        Me.RB_mas.AutoSize = True
        Me.RB_mas.Checked = True
        Me.RB_mas.Location = New System.Drawing.Point(24, 15)
        Me.RB_mas.Name = "RB_mas"
        Me.RB_mas.Size = New System.Drawing.Size(97, 17)
        Me.RB_mas.TabIndex = 32
        Me.RB_mas.TabStop = True
        Me.RB_mas.Text = "Draritec.csv"
        Me.ToolTip1.SetToolTip(Me.RB_mas, "動作履歴ファイルから選択する。")
        Me.RB_mas.UseVisualStyleBackColor = True
        '
        'RB_sta
        '
        Me.RB_sta.AutoSize = True
        Me.RB_sta.Location = New System.Drawing.Point(24, 38)
        Me.RB_sta.Name = "RB_sta"
        Me.RB_sta.Size = New System.Drawing.Size(86, 17)
        Me.RB_sta.TabIndex = 33
        Me.RB_sta.Text = "Exact_st.csv"
        Me.ToolTip1.SetToolTip(Me.RB_sta, "動作履歴ファイルから選択する。")
        Me.RB_sta.UseVisualStyleBackColor = True
        '
        'RB_man
        '
        Me.RB_man.AutoSize = True
        Me.RB_man.Location = New System.Drawing.Point(24, 61)
        Me.RB_man.Name = "RB_man"
        Me.RB_man.Size = New System.Drawing.Size(61, 17)
        Me.RB_man.TabIndex = 34
        Me.RB_man.Text = "手入力"
        Me.ToolTip1.SetToolTip(Me.RB_man, "パソコン名を手入力します。")
        Me.RB_man.UseVisualStyleBackColor = True
        '
        'L_pan_ini
        '
        Me.L_pan_ini.AutoSize = True
        Me.L_pan_ini.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_pan_ini.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_pan_ini.Location = New System.Drawing.Point(156, 25)
        Me.L_pan_ini.Name = "L_pan_ini"
        Me.L_pan_ini.Size = New System.Drawing.Size(51, 12)
        Me.L_pan_ini.TabIndex = 38
        Me.L_pan_ini.Text = "Label13"
        Me.ToolTip1.SetToolTip(Me.L_pan_ini, "C:\EXACT\server_pa.ini　の内容" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "以下に表示したリストは、ここにある履歴ファイルのパソコン名です。")
        '
        'LB_pan_s
        '
        Me.LB_pan_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB_pan_s.FormattingEnabled = True
        Me.LB_pan_s.ItemHeight = 12
        Me.LB_pan_s.Location = New System.Drawing.Point(222, 190)
        Me.LB_pan_s.Name = "LB_pan_s"
        Me.LB_pan_s.Size = New System.Drawing.Size(173, 76)
        Me.LB_pan_s.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.LB_pan_s, "実行するパソコン")
        '
        'L_nom_path
        '
        Me.L_nom_path.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_nom_path.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_nom_path.Location = New System.Drawing.Point(94, 25)
        Me.L_nom_path.Name = "L_nom_path"
        Me.L_nom_path.Size = New System.Drawing.Size(179, 26)
        Me.L_nom_path.TabIndex = 40
        Me.L_nom_path.Text = "C:\EXACT\Draritec_ex.ini" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "C:\EXACT\Exact_ex_no.txt"
        Me.ToolTip1.SetToolTip(Me.L_nom_path, "C:\EXACT\server_pa.ini　の内容" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "以下に表示したリストは、ここにある履歴ファイルのパソコン名です。")
        '
        'CB_dos
        '
        Me.CB_dos.AutoSize = True
        Me.CB_dos.Location = New System.Drawing.Point(12, 30)
        Me.CB_dos.Name = "CB_dos"
        Me.CB_dos.Size = New System.Drawing.Size(116, 17)
        Me.CB_dos.TabIndex = 19
        Me.CB_dos.Text = "Dosコマンド直実行"
        Me.ToolTip1.SetToolTip(Me.CB_dos, "Dosコマンドを以下に直接書いて実行させます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックしない場合は、以下にバッチファイル等のパスを記入します。")
        Me.CB_dos.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(826, 622)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(59, 26)
        Me.Button2.TabIndex = 48
        Me.Button2.Text = "実行F"
        Me.ToolTip1.SetToolTip(Me.Button2, "実行フォルダを開く")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LB_nom
        '
        Me.LB_nom.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB_nom.FormattingEnabled = True
        Me.LB_nom.ItemHeight = 12
        Me.LB_nom.Location = New System.Drawing.Point(150, 69)
        Me.LB_nom.Name = "LB_nom"
        Me.LB_nom.Size = New System.Drawing.Size(92, 64)
        Me.LB_nom.TabIndex = 27
        '
        'B_ex
        '
        Me.B_ex.Location = New System.Drawing.Point(956, 655)
        Me.B_ex.Name = "B_ex"
        Me.B_ex.Size = New System.Drawing.Size(59, 26)
        Me.B_ex.TabIndex = 22
        Me.B_ex.Text = "作成"
        Me.B_ex.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(235, 163)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 11)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "→ WAI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'L_wai
        '
        Me.L_wai.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_wai.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_wai.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_wai.Location = New System.Drawing.Point(253, 177)
        Me.L_wai.Name = "L_wai"
        Me.L_wai.Size = New System.Drawing.Size(46, 16)
        Me.L_wai.TabIndex = 16
        '
        'CB_wai
        '
        Me.CB_wai.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_wai.Location = New System.Drawing.Point(6, 152)
        Me.CB_wai.Name = "CB_wai"
        Me.CB_wai.Size = New System.Drawing.Size(201, 41)
        Me.CB_wai.TabIndex = 24
        Me.CB_wai.Text = "③　呼び出し側のプログラムが実行したプログラムの終了を待つ"
        Me.CB_wai.UseVisualStyleBackColor = True
        '
        'CB_end
        '
        Me.CB_end.AutoSize = True
        Me.CB_end.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_end.Location = New System.Drawing.Point(6, 214)
        Me.CB_end.Name = "CB_end"
        Me.CB_end.Size = New System.Drawing.Size(135, 17)
        Me.CB_end.TabIndex = 25
        Me.CB_end.Text = "⑪　Exact Menu　終了"
        Me.CB_end.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(235, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 11)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "→ END"
        '
        'L_end
        '
        Me.L_end.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_end.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_end.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_end.Location = New System.Drawing.Point(254, 232)
        Me.L_end.Name = "L_end"
        Me.L_end.Size = New System.Drawing.Size(46, 16)
        Me.L_end.TabIndex = 16
        '
        'L_nom_hed
        '
        Me.L_nom_hed.AutoSize = True
        Me.L_nom_hed.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_nom_hed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_nom_hed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_nom_hed.Location = New System.Drawing.Point(129, 176)
        Me.L_nom_hed.Name = "L_nom_hed"
        Me.L_nom_hed.Size = New System.Drawing.Size(25, 15)
        Me.L_nom_hed.TabIndex = 26
        Me.L_nom_hed.Text = "EX"
        '
        'B_nom_h
        '
        Me.B_nom_h.Location = New System.Drawing.Point(54, 116)
        Me.B_nom_h.Name = "B_nom_h"
        Me.B_nom_h.Size = New System.Drawing.Size(49, 23)
        Me.B_nom_h.TabIndex = 30
        Me.B_nom_h.Text = "HELP"
        Me.B_nom_h.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.RB_sta)
        Me.GroupBox1.Controls.Add(Me.RB_man)
        Me.GroupBox1.Controls.Add(Me.RB_mas)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 87)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "パソコン名取得選択"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(171, 17)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(49, 23)
        Me.Button3.TabIndex = 43
        Me.Button3.Text = "Help"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TB_pan
        '
        Me.TB_pan.Location = New System.Drawing.Point(66, 288)
        Me.TB_pan.Name = "TB_pan"
        Me.TB_pan.Size = New System.Drawing.Size(120, 20)
        Me.TB_pan.TabIndex = 36
        '
        'B_pan
        '
        Me.B_pan.Location = New System.Drawing.Point(93, 322)
        Me.B_pan.Name = "B_pan"
        Me.B_pan.Size = New System.Drawing.Size(49, 23)
        Me.B_pan.TabIndex = 37
        Me.B_pan.Text = "SET"
        Me.B_pan.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "実行フォルダパス　："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.TB_nom)
        Me.GroupBox2.Controls.Add(Me.B_nom)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.L_nom)
        Me.GroupBox2.Controls.Add(Me.L_nom_hed)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 56)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(327, 228)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "管理No.(数字４桁)　【作成ファイル名】"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.L_nom_path)
        Me.GroupBox6.Controls.Add(Me.LB_nom)
        Me.GroupBox6.Controls.Add(Me.B_nom_h)
        Me.GroupBox6.Controls.Add(Me.B_nom_r)
        Me.GroupBox6.Controls.Add(Me.B_nom_e)
        Me.GroupBox6.Location = New System.Drawing.Point(19, 25)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(279, 147)
        Me.GroupBox6.TabIndex = 31
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "使用済み管理No.リスト(参考)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 13)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "管理No.パス　："
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.B_pan_cl)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.L_pan_all)
        Me.GroupBox3.Controls.Add(Me.L_pan_oth)
        Me.GroupBox3.Controls.Add(Me.CB_pan_oth)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.CB_pan_all)
        Me.GroupBox3.Controls.Add(Me.LB_pan_s)
        Me.GroupBox3.Controls.Add(Me.LB_pan)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.L_pan_ini)
        Me.GroupBox3.Controls.Add(Me.L_pan)
        Me.GroupBox3.Controls.Add(Me.B_pan)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.TB_pan)
        Me.GroupBox3.Location = New System.Drawing.Point(345, 56)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(412, 626)
        Me.GroupBox3.TabIndex = 41
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "実行パソコン名"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 291)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "手入力"
        '
        'B_pan_cl
        '
        Me.B_pan_cl.Location = New System.Drawing.Point(337, 167)
        Me.B_pan_cl.Name = "B_pan_cl"
        Me.B_pan_cl.Size = New System.Drawing.Size(49, 23)
        Me.B_pan_cl.TabIndex = 45
        Me.B_pan_cl.Text = "クリア"
        Me.B_pan_cl.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(143, 395)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 11)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "→ PAN_OTH"
        '
        'L_pan_all
        '
        Me.L_pan_all.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_pan_all.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_pan_all.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_pan_all.Location = New System.Drawing.Point(260, 168)
        Me.L_pan_all.Name = "L_pan_all"
        Me.L_pan_all.Size = New System.Drawing.Size(46, 16)
        Me.L_pan_all.TabIndex = 43
        '
        'L_pan_oth
        '
        Me.L_pan_oth.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_pan_oth.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_pan_oth.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_pan_oth.Location = New System.Drawing.Point(155, 414)
        Me.L_pan_oth.Name = "L_pan_oth"
        Me.L_pan_oth.Size = New System.Drawing.Size(46, 16)
        Me.L_pan_oth.TabIndex = 42
        '
        'CB_pan_oth
        '
        Me.CB_pan_oth.Location = New System.Drawing.Point(23, 395)
        Me.CB_pan_oth.Name = "CB_pan_oth"
        Me.CB_pan_oth.Size = New System.Drawing.Size(104, 58)
        Me.CB_pan_oth.TabIndex = 40
        Me.CB_pan_oth.Text = "選択したパソコンを除く他の全てのパソコンを対象にする。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CB_pan_oth.UseVisualStyleBackColor = True
        '
        'CB_pan_all
        '
        Me.CB_pan_all.AutoSize = True
        Me.CB_pan_all.Location = New System.Drawing.Point(93, 167)
        Me.CB_pan_all.Name = "CB_pan_all"
        Me.CB_pan_all.Size = New System.Drawing.Size(93, 17)
        Me.CB_pan_all.TabIndex = 41
        Me.CB_pan_all.Text = "全てのパソコン"
        Me.CB_pan_all.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(184, 170)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 11)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "→ PAN_ALL"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.L_dos)
        Me.GroupBox4.Controls.Add(Me.CB_dos)
        Me.GroupBox4.Controls.Add(Me.B_pat)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.TB_pat)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.L_pat)
        Me.GroupBox4.Location = New System.Drawing.Point(763, 56)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(248, 266)
        Me.GroupBox4.TabIndex = 42
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "実行ファイル"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(53, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 11)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "→ DOS"
        '
        'L_dos
        '
        Me.L_dos.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_dos.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_dos.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_dos.Location = New System.Drawing.Point(86, 82)
        Me.L_dos.Name = "L_dos"
        Me.L_dos.Size = New System.Drawing.Size(46, 16)
        Me.L_dos.TabIndex = 21
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.L_tim_t)
        Me.GroupBox5.Controls.Add(Me.B_tim_t)
        Me.GroupBox5.Controls.Add(Me.TB_tim_t)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.L_tim)
        Me.GroupBox5.Controls.Add(Me.CB_tim)
        Me.GroupBox5.Controls.Add(Me.L_rem)
        Me.GroupBox5.Controls.Add(Me.L_loc)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.CB_rem)
        Me.GroupBox5.Controls.Add(Me.CB_loc)
        Me.GroupBox5.Controls.Add(Me.CB_wai)
        Me.GroupBox5.Controls.Add(Me.CB_one)
        Me.GroupBox5.Controls.Add(Me.CB_res)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.CB_end)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.L_one)
        Me.GroupBox5.Controls.Add(Me.L_res)
        Me.GroupBox5.Controls.Add(Me.L_wai)
        Me.GroupBox5.Controls.Add(Me.L_end)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 298)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(327, 384)
        Me.GroupBox5.TabIndex = 43
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "動作指定"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(106, 113)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 13)
        Me.Label17.TabIndex = 50
        Me.Label17.Text = "msec"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(234, 121)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 11)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "→ TIM_T"
        '
        'L_tim_t
        '
        Me.L_tim_t.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_tim_t.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_tim_t.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_tim_t.Location = New System.Drawing.Point(252, 135)
        Me.L_tim_t.Name = "L_tim_t"
        Me.L_tim_t.Size = New System.Drawing.Size(46, 16)
        Me.L_tim_t.TabIndex = 49
        '
        'B_tim_t
        '
        Me.B_tim_t.Location = New System.Drawing.Point(173, 106)
        Me.B_tim_t.Name = "B_tim_t"
        Me.B_tim_t.Size = New System.Drawing.Size(49, 23)
        Me.B_tim_t.TabIndex = 47
        Me.B_tim_t.Text = "SET"
        Me.B_tim_t.UseVisualStyleBackColor = True
        '
        'TB_tim_t
        '
        Me.TB_tim_t.Location = New System.Drawing.Point(55, 104)
        Me.TB_tim_t.Name = "TB_tim_t"
        Me.TB_tim_t.Size = New System.Drawing.Size(45, 20)
        Me.TB_tim_t.TabIndex = 19
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(234, 73)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 11)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "→ TIM"
        '
        'L_tim
        '
        Me.L_tim.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_tim.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_tim.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_tim.Location = New System.Drawing.Point(252, 87)
        Me.L_tim.Name = "L_tim"
        Me.L_tim.Size = New System.Drawing.Size(46, 16)
        Me.L_tim.TabIndex = 34
        '
        'CB_tim
        '
        Me.CB_tim.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_tim.Location = New System.Drawing.Point(6, 58)
        Me.CB_tim.Name = "CB_tim"
        Me.CB_tim.Size = New System.Drawing.Size(201, 41)
        Me.CB_tim.TabIndex = 32
        Me.CB_tim.Text = "②　呼び出し側のプログラムが指定時間だけ待つ"
        Me.CB_tim.UseVisualStyleBackColor = True
        '
        'L_rem
        '
        Me.L_rem.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_rem.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_rem.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_rem.Location = New System.Drawing.Point(254, 357)
        Me.L_rem.Name = "L_rem"
        Me.L_rem.Size = New System.Drawing.Size(46, 16)
        Me.L_rem.TabIndex = 31
        '
        'L_loc
        '
        Me.L_loc.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_loc.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L_loc.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_loc.Location = New System.Drawing.Point(254, 314)
        Me.L_loc.Name = "L_loc"
        Me.L_loc.Size = New System.Drawing.Size(46, 16)
        Me.L_loc.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(236, 301)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 11)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "→ LOC"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(236, 339)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 11)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "→ REM"
        '
        'CB_rem
        '
        Me.CB_rem.AutoSize = True
        Me.CB_rem.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_rem.Location = New System.Drawing.Point(6, 333)
        Me.CB_rem.Name = "CB_rem"
        Me.CB_rem.Size = New System.Drawing.Size(104, 17)
        Me.CB_rem.TabIndex = 27
        Me.CB_rem.Text = "⑭　強制リモート"
        Me.CB_rem.UseVisualStyleBackColor = True
        '
        'CB_loc
        '
        Me.CB_loc.AutoSize = True
        Me.CB_loc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CB_loc.Location = New System.Drawing.Point(6, 295)
        Me.CB_loc.Name = "CB_loc"
        Me.CB_loc.Size = New System.Drawing.Size(108, 17)
        Me.CB_loc.TabIndex = 26
        Me.CB_loc.Text = "⑬　強制ローカル"
        Me.CB_loc.UseVisualStyleBackColor = True
        '
        'CB_syourai
        '
        Me.CB_syourai.AutoSize = True
        Me.CB_syourai.Checked = True
        Me.CB_syourai.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_syourai.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_syourai.Location = New System.Drawing.Point(874, 12)
        Me.CB_syourai.Name = "CB_syourai"
        Me.CB_syourai.Size = New System.Drawing.Size(131, 17)
        Me.CB_syourai.TabIndex = 45
        Me.CB_syourai.Text = "未開発機能を非表示"
        Me.CB_syourai.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(826, 655)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 26)
        Me.Button1.TabIndex = 46
        Me.Button1.Text = "Help"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(713, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 13)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "Exact External"
        '
        'F_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1023, 694)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CB_syourai)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.B_ex)
        Me.Controls.Add(Me.RB_exm)
        Me.Controls.Add(Me.RB_exs)
        Me.Controls.Add(Me.B_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_main"
        Me.Text = "Exact External"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TB_nom As System.Windows.Forms.TextBox
    Friend WithEvents B_nom As System.Windows.Forms.Button
    Friend WithEvents LB_pan As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TB_pat As System.Windows.Forms.TextBox
    Friend WithEvents CB_one As System.Windows.Forms.CheckBox
    Friend WithEvents CB_res As System.Windows.Forms.CheckBox
    Friend WithEvents B_close As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents L_nom As System.Windows.Forms.Label
    Friend WithEvents L_pan As System.Windows.Forms.Label
    Friend WithEvents L_pat As System.Windows.Forms.Label
    Friend WithEvents L_one As System.Windows.Forms.Label
    Friend WithEvents L_res As System.Windows.Forms.Label
    Friend WithEvents B_pat As System.Windows.Forms.Button
    Friend WithEvents RB_exs As System.Windows.Forms.RadioButton
    Friend WithEvents RB_exm As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents B_ex As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents L_wai As System.Windows.Forms.Label
    Friend WithEvents CB_wai As System.Windows.Forms.CheckBox
    Friend WithEvents CB_end As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents L_end As System.Windows.Forms.Label
    Friend WithEvents L_nom_hed As System.Windows.Forms.Label
    Friend WithEvents LB_nom As System.Windows.Forms.ListBox
    Friend WithEvents B_nom_e As System.Windows.Forms.Button
    Friend WithEvents B_nom_r As System.Windows.Forms.Button
    Friend WithEvents B_nom_h As System.Windows.Forms.Button
    Friend WithEvents RB_mas As System.Windows.Forms.RadioButton
    Friend WithEvents RB_sta As System.Windows.Forms.RadioButton
    Friend WithEvents RB_man As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TB_pan As System.Windows.Forms.TextBox
    Friend WithEvents B_pan As System.Windows.Forms.Button
    Friend WithEvents L_pan_ini As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CB_pan_all As System.Windows.Forms.CheckBox
    Friend WithEvents CB_pan_oth As System.Windows.Forms.CheckBox
    Friend WithEvents L_pan_all As System.Windows.Forms.Label
    Friend WithEvents L_pan_oth As System.Windows.Forms.Label
    Friend WithEvents L_rem As System.Windows.Forms.Label
    Friend WithEvents L_loc As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_rem As System.Windows.Forms.CheckBox
    Friend WithEvents CB_loc As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LB_pan_s As System.Windows.Forms.ListBox
    Friend WithEvents B_pan_cl As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents L_tim As System.Windows.Forms.Label
    Friend WithEvents CB_tim As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents L_tim_t As System.Windows.Forms.Label
    Friend WithEvents B_tim_t As System.Windows.Forms.Button
    Friend WithEvents TB_tim_t As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CB_syourai As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents L_nom_path As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CB_dos As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents L_dos As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

End Class
