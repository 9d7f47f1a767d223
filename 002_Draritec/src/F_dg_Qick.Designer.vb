<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_dg_Qick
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_dg_Qick))
        Me.B_close = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LB5_erm = New System.Windows.Forms.Label()
        Me.LB4_lepath = New System.Windows.Forms.Label()
        Me.LB2_memo = New System.Windows.Forms.Label()
        Me.LB1_koumoku = New System.Windows.Forms.Label()
        Me.L1_koumoku = New System.Windows.Forms.Label()
        Me.L2_memo = New System.Windows.Forms.Label()
        Me.L4_lepath = New System.Windows.Forms.Label()
        Me.L5_erm = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LB13_cp3 = New System.Windows.Forms.Label()
        Me.LB12_cp2 = New System.Windows.Forms.Label()
        Me.LB11_cp1 = New System.Windows.Forms.Label()
        Me.LB10_efile = New System.Windows.Forms.Label()
        Me.LB9_lpath = New System.Windows.Forms.Label()
        Me.LB8_spath = New System.Windows.Forms.Label()
        Me.L7_vupm = New System.Windows.Forms.Label()
        Me.L9_lpath = New System.Windows.Forms.Label()
        Me.L10_efile = New System.Windows.Forms.Label()
        Me.L12_cp2 = New System.Windows.Forms.Label()
        Me.CB7_vupm = New System.Windows.Forms.CheckBox()
        Me.L13_cp3 = New System.Windows.Forms.Label()
        Me.L11_cp1 = New System.Windows.Forms.Label()
        Me.L8_spath = New System.Windows.Forms.Label()
        Me.CB_from = New System.Windows.Forms.ComboBox()
        Me.CB_to = New System.Windows.Forms.ComboBox()
        Me.RB_copy = New System.Windows.Forms.RadioButton()
        Me.RB_move = New System.Windows.Forms.RadioButton()
        Me.RB_del = New System.Windows.Forms.RadioButton()
        Me.L_yaji = New System.Windows.Forms.Label()
        Me.B_ex = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RB_from = New System.Windows.Forms.RadioButton()
        Me.RB_to = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CB_msg = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_close
        '
        Me.B_close.Location = New System.Drawing.Point(818, 474)
        Me.B_close.Name = "B_close"
        Me.B_close.Size = New System.Drawing.Size(79, 37)
        Me.B_close.TabIndex = 0
        Me.B_close.Text = "とじる"
        Me.B_close.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.LB5_erm)
        Me.GroupBox2.Controls.Add(Me.LB4_lepath)
        Me.GroupBox2.Controls.Add(Me.LB2_memo)
        Me.GroupBox2.Controls.Add(Me.LB1_koumoku)
        Me.GroupBox2.Controls.Add(Me.L1_koumoku)
        Me.GroupBox2.Controls.Add(Me.L2_memo)
        Me.GroupBox2.Controls.Add(Me.L4_lepath)
        Me.GroupBox2.Controls.Add(Me.L5_erm)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(928, 152)
        Me.GroupBox2.TabIndex = 98
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "基本設定"
        '
        'LB5_erm
        '
        Me.LB5_erm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB5_erm.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB5_erm.Location = New System.Drawing.Point(477, 115)
        Me.LB5_erm.Name = "LB5_erm"
        Me.LB5_erm.Size = New System.Drawing.Size(283, 25)
        Me.LB5_erm.TabIndex = 116
        Me.LB5_erm.Text = "---"
        '
        'LB4_lepath
        '
        Me.LB4_lepath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB4_lepath.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB4_lepath.Location = New System.Drawing.Point(9, 115)
        Me.LB4_lepath.Name = "LB4_lepath"
        Me.LB4_lepath.Size = New System.Drawing.Size(443, 25)
        Me.LB4_lepath.TabIndex = 116
        Me.LB4_lepath.Text = "---"
        '
        'LB2_memo
        '
        Me.LB2_memo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB2_memo.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB2_memo.Location = New System.Drawing.Point(479, 53)
        Me.LB2_memo.Name = "LB2_memo"
        Me.LB2_memo.Size = New System.Drawing.Size(282, 25)
        Me.LB2_memo.TabIndex = 115
        Me.LB2_memo.Text = "---"
        '
        'LB1_koumoku
        '
        Me.LB1_koumoku.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB1_koumoku.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB1_koumoku.Location = New System.Drawing.Point(9, 53)
        Me.LB1_koumoku.Name = "LB1_koumoku"
        Me.LB1_koumoku.Size = New System.Drawing.Size(443, 25)
        Me.LB1_koumoku.TabIndex = 114
        Me.LB1_koumoku.Text = "---"
        '
        'L1_koumoku
        '
        Me.L1_koumoku.AutoSize = True
        Me.L1_koumoku.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L1_koumoku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L1_koumoku.Location = New System.Drawing.Point(10, 32)
        Me.L1_koumoku.Name = "L1_koumoku"
        Me.L1_koumoku.Size = New System.Drawing.Size(61, 12)
        Me.L1_koumoku.TabIndex = 11
        Me.L1_koumoku.Text = "①　項目名"
        '
        'L2_memo
        '
        Me.L2_memo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L2_memo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L2_memo.Location = New System.Drawing.Point(478, 32)
        Me.L2_memo.Name = "L2_memo"
        Me.L2_memo.Size = New System.Drawing.Size(198, 18)
        Me.L2_memo.TabIndex = 22
        Me.L2_memo.Text = "②　メモ　(説明)"
        '
        'L4_lepath
        '
        Me.L4_lepath.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L4_lepath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L4_lepath.Location = New System.Drawing.Point(9, 91)
        Me.L4_lepath.Name = "L4_lepath"
        Me.L4_lepath.Size = New System.Drawing.Size(158, 18)
        Me.L4_lepath.TabIndex = 33
        Me.L4_lepath.Text = "④　実行ファイルパス"
        '
        'L5_erm
        '
        Me.L5_erm.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L5_erm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L5_erm.Location = New System.Drawing.Point(477, 91)
        Me.L5_erm.Name = "L5_erm"
        Me.L5_erm.Size = New System.Drawing.Size(213, 18)
        Me.L5_erm.TabIndex = 44
        Me.L5_erm.Text = "⑤　エラーメッセージ"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.LB13_cp3)
        Me.GroupBox3.Controls.Add(Me.LB12_cp2)
        Me.GroupBox3.Controls.Add(Me.LB11_cp1)
        Me.GroupBox3.Controls.Add(Me.LB10_efile)
        Me.GroupBox3.Controls.Add(Me.LB9_lpath)
        Me.GroupBox3.Controls.Add(Me.LB8_spath)
        Me.GroupBox3.Controls.Add(Me.L7_vupm)
        Me.GroupBox3.Controls.Add(Me.L9_lpath)
        Me.GroupBox3.Controls.Add(Me.L10_efile)
        Me.GroupBox3.Controls.Add(Me.L12_cp2)
        Me.GroupBox3.Controls.Add(Me.CB7_vupm)
        Me.GroupBox3.Controls.Add(Me.L13_cp3)
        Me.GroupBox3.Controls.Add(Me.L11_cp1)
        Me.GroupBox3.Controls.Add(Me.L8_spath)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 266)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(928, 202)
        Me.GroupBox3.TabIndex = 99
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "バージョンアップ実行設定"
        '
        'LB13_cp3
        '
        Me.LB13_cp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB13_cp3.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB13_cp3.Location = New System.Drawing.Point(692, 162)
        Me.LB13_cp3.Name = "LB13_cp3"
        Me.LB13_cp3.Size = New System.Drawing.Size(187, 25)
        Me.LB13_cp3.TabIndex = 116
        Me.LB13_cp3.Text = "---"
        '
        'LB12_cp2
        '
        Me.LB12_cp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB12_cp2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB12_cp2.Location = New System.Drawing.Point(492, 160)
        Me.LB12_cp2.Name = "LB12_cp2"
        Me.LB12_cp2.Size = New System.Drawing.Size(187, 25)
        Me.LB12_cp2.TabIndex = 116
        Me.LB12_cp2.Text = "---"
        '
        'LB11_cp1
        '
        Me.LB11_cp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB11_cp1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB11_cp1.Location = New System.Drawing.Point(7, 160)
        Me.LB11_cp1.Name = "LB11_cp1"
        Me.LB11_cp1.Size = New System.Drawing.Size(414, 25)
        Me.LB11_cp1.TabIndex = 116
        Me.LB11_cp1.Text = "---"
        '
        'LB10_efile
        '
        Me.LB10_efile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB10_efile.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB10_efile.Location = New System.Drawing.Point(606, 108)
        Me.LB10_efile.Name = "LB10_efile"
        Me.LB10_efile.Size = New System.Drawing.Size(297, 25)
        Me.LB10_efile.TabIndex = 116
        Me.LB10_efile.Text = "---"
        '
        'LB9_lpath
        '
        Me.LB9_lpath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB9_lpath.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB9_lpath.Location = New System.Drawing.Point(325, 108)
        Me.LB9_lpath.Name = "LB9_lpath"
        Me.LB9_lpath.Size = New System.Drawing.Size(278, 25)
        Me.LB9_lpath.TabIndex = 116
        Me.LB9_lpath.Text = "---"
        '
        'LB8_spath
        '
        Me.LB8_spath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB8_spath.ForeColor = System.Drawing.SystemColors.Desktop
        Me.LB8_spath.Location = New System.Drawing.Point(10, 106)
        Me.LB8_spath.Name = "LB8_spath"
        Me.LB8_spath.Size = New System.Drawing.Size(298, 25)
        Me.LB8_spath.TabIndex = 116
        Me.LB8_spath.Text = "---"
        '
        'L7_vupm
        '
        Me.L7_vupm.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L7_vupm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L7_vupm.Location = New System.Drawing.Point(10, 39)
        Me.L7_vupm.Name = "L7_vupm"
        Me.L7_vupm.Size = New System.Drawing.Size(172, 15)
        Me.L7_vupm.TabIndex = 83
        Me.L7_vupm.Text = "⑦　VUPメッセージ有り"
        '
        'L9_lpath
        '
        Me.L9_lpath.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L9_lpath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L9_lpath.Location = New System.Drawing.Point(322, 85)
        Me.L9_lpath.Name = "L9_lpath"
        Me.L9_lpath.Size = New System.Drawing.Size(131, 15)
        Me.L9_lpath.TabIndex = 77
        Me.L9_lpath.Text = "⑨　ローカルパス"
        '
        'L10_efile
        '
        Me.L10_efile.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L10_efile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L10_efile.Location = New System.Drawing.Point(606, 85)
        Me.L10_efile.Name = "L10_efile"
        Me.L10_efile.Size = New System.Drawing.Size(143, 15)
        Me.L10_efile.TabIndex = 77
        Me.L10_efile.Text = "⑩　実行ファイル名"
        '
        'L12_cp2
        '
        Me.L12_cp2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L12_cp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L12_cp2.Location = New System.Drawing.Point(492, 140)
        Me.L12_cp2.Name = "L12_cp2"
        Me.L12_cp2.Size = New System.Drawing.Size(147, 15)
        Me.L12_cp2.TabIndex = 77
        Me.L12_cp2.Text = "⑫　コピーファイル2"
        '
        'CB7_vupm
        '
        Me.CB7_vupm.AutoSize = True
        Me.CB7_vupm.ForeColor = System.Drawing.SystemColors.Desktop
        Me.CB7_vupm.Location = New System.Drawing.Point(188, 39)
        Me.CB7_vupm.Name = "CB7_vupm"
        Me.CB7_vupm.Size = New System.Drawing.Size(15, 14)
        Me.CB7_vupm.TabIndex = 45
        Me.CB7_vupm.UseVisualStyleBackColor = True
        '
        'L13_cp3
        '
        Me.L13_cp3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L13_cp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L13_cp3.Location = New System.Drawing.Point(692, 140)
        Me.L13_cp3.Name = "L13_cp3"
        Me.L13_cp3.Size = New System.Drawing.Size(156, 15)
        Me.L13_cp3.TabIndex = 77
        Me.L13_cp3.Text = "⑬　コピーファイル3"
        '
        'L11_cp1
        '
        Me.L11_cp1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L11_cp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L11_cp1.Location = New System.Drawing.Point(6, 140)
        Me.L11_cp1.Name = "L11_cp1"
        Me.L11_cp1.Size = New System.Drawing.Size(265, 21)
        Me.L11_cp1.TabIndex = 77
        Me.L11_cp1.Text = "⑪　コピーファイル1　(フォルダコピー)"
        '
        'L8_spath
        '
        Me.L8_spath.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.L8_spath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L8_spath.Location = New System.Drawing.Point(10, 85)
        Me.L8_spath.Name = "L8_spath"
        Me.L8_spath.Size = New System.Drawing.Size(134, 15)
        Me.L8_spath.TabIndex = 66
        Me.L8_spath.Text = "⑧　サーバーパス"
        '
        'CB_from
        '
        Me.CB_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_from.FormattingEnabled = True
        Me.CB_from.Location = New System.Drawing.Point(160, 11)
        Me.CB_from.Name = "CB_from"
        Me.CB_from.Size = New System.Drawing.Size(58, 23)
        Me.CB_from.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.CB_from, "メニューNo.を選択して下さい、または一覧表をクリックして下さい")
        '
        'CB_to
        '
        Me.CB_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_to.FormattingEnabled = True
        Me.CB_to.Location = New System.Drawing.Point(162, 68)
        Me.CB_to.Name = "CB_to"
        Me.CB_to.Size = New System.Drawing.Size(58, 23)
        Me.CB_to.TabIndex = 103
        Me.ToolTip1.SetToolTip(Me.CB_to, "メニューNo.を選択して下さい、または一覧表をクリックして下さい")
        '
        'RB_copy
        '
        Me.RB_copy.AutoSize = True
        Me.RB_copy.Checked = True
        Me.RB_copy.Location = New System.Drawing.Point(6, 19)
        Me.RB_copy.Name = "RB_copy"
        Me.RB_copy.Size = New System.Drawing.Size(49, 17)
        Me.RB_copy.TabIndex = 104
        Me.RB_copy.TabStop = True
        Me.RB_copy.Text = "複写"
        Me.ToolTip1.SetToolTip(Me.RB_copy, "メニューを複写します")
        Me.RB_copy.UseVisualStyleBackColor = True
        '
        'RB_move
        '
        Me.RB_move.AutoSize = True
        Me.RB_move.Location = New System.Drawing.Point(6, 42)
        Me.RB_move.Name = "RB_move"
        Me.RB_move.Size = New System.Drawing.Size(49, 17)
        Me.RB_move.TabIndex = 105
        Me.RB_move.Text = "移動"
        Me.ToolTip1.SetToolTip(Me.RB_move, "メニューを移動します")
        Me.RB_move.UseVisualStyleBackColor = True
        '
        'RB_del
        '
        Me.RB_del.AutoSize = True
        Me.RB_del.Location = New System.Drawing.Point(6, 63)
        Me.RB_del.Name = "RB_del"
        Me.RB_del.Size = New System.Drawing.Size(49, 17)
        Me.RB_del.TabIndex = 106
        Me.RB_del.Text = "削除"
        Me.ToolTip1.SetToolTip(Me.RB_del, "メニューを削除します")
        Me.RB_del.UseVisualStyleBackColor = True
        '
        'L_yaji
        '
        Me.L_yaji.AutoSize = True
        Me.L_yaji.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_yaji.Location = New System.Drawing.Point(139, 40)
        Me.L_yaji.Name = "L_yaji"
        Me.L_yaji.Size = New System.Drawing.Size(24, 16)
        Me.L_yaji.TabIndex = 107
        Me.L_yaji.Text = "↓"
        '
        'B_ex
        '
        Me.B_ex.Location = New System.Drawing.Point(239, 12)
        Me.B_ex.Name = "B_ex"
        Me.B_ex.Size = New System.Drawing.Size(36, 78)
        Me.B_ex.TabIndex = 110
        Me.B_ex.Text = "実行"
        Me.ToolTip1.SetToolTip(Me.B_ex, "選択されて処理を実行します")
        Me.B_ex.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 300
        '
        'RB_from
        '
        Me.RB_from.AutoSize = True
        Me.RB_from.Checked = True
        Me.RB_from.Location = New System.Drawing.Point(94, 12)
        Me.RB_from.Name = "RB_from"
        Me.RB_from.Size = New System.Drawing.Size(62, 17)
        Me.RB_from.TabIndex = 111
        Me.RB_from.TabStop = True
        Me.RB_from.Text = "元　No."
        Me.ToolTip1.SetToolTip(Me.RB_from, "元メニューを選択します")
        Me.RB_from.UseVisualStyleBackColor = True
        '
        'RB_to
        '
        Me.RB_to.AutoSize = True
        Me.RB_to.Location = New System.Drawing.Point(94, 69)
        Me.RB_to.Name = "RB_to"
        Me.RB_to.Size = New System.Drawing.Size(62, 17)
        Me.RB_to.TabIndex = 112
        Me.RB_to.Text = "先　No."
        Me.ToolTip1.SetToolTip(Me.RB_to, "先メニューを選択します")
        Me.RB_to.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RB_copy)
        Me.GroupBox1.Controls.Add(Me.RB_move)
        Me.GroupBox1.Controls.Add(Me.RB_del)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(62, 84)
        Me.GroupBox1.TabIndex = 113
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "選択"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(297, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(290, 60)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "元と先の項目を指定して下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定方法" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１）　コンボボックスよ" & _
            "りNo.を選択" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "２）　一覧表の項目を選択(このフォー" & _
            "ムを表示したまま)"
        '
        'CB_msg
        '
        Me.CB_msg.AutoSize = True
        Me.CB_msg.Location = New System.Drawing.Point(300, 6)
        Me.CB_msg.Name = "CB_msg"
        Me.CB_msg.Size = New System.Drawing.Size(116, 17)
        Me.CB_msg.TabIndex = 115
        Me.CB_msg.Text = "確認メッセージ無し"
        Me.ToolTip1.SetToolTip(Me.CB_msg, "処理実行の確認メッセージの有無")
        Me.CB_msg.UseVisualStyleBackColor = True
        '
        'F_dg_Qick
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 517)
        Me.Controls.Add(Me.CB_msg)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RB_to)
        Me.Controls.Add(Me.RB_from)
        Me.Controls.Add(Me.B_ex)
        Me.Controls.Add(Me.L_yaji)
        Me.Controls.Add(Me.CB_to)
        Me.Controls.Add(Me.CB_from)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.B_close)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_dg_Qick"
        Me.Text = "項目の複写_移動_削除"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents B_close As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents L1_koumoku As System.Windows.Forms.Label
    Friend WithEvents L2_memo As System.Windows.Forms.Label
    Friend WithEvents L4_lepath As System.Windows.Forms.Label
    Friend WithEvents L5_erm As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents L7_vupm As System.Windows.Forms.Label
    Friend WithEvents L9_lpath As System.Windows.Forms.Label
    Friend WithEvents L10_efile As System.Windows.Forms.Label
    Friend WithEvents L12_cp2 As System.Windows.Forms.Label
    Friend WithEvents CB7_vupm As System.Windows.Forms.CheckBox
    Friend WithEvents L13_cp3 As System.Windows.Forms.Label
    Friend WithEvents L11_cp1 As System.Windows.Forms.Label
    Friend WithEvents L8_spath As System.Windows.Forms.Label
    Friend WithEvents CB_from As System.Windows.Forms.ComboBox
    Friend WithEvents CB_to As System.Windows.Forms.ComboBox
    Friend WithEvents RB_copy As System.Windows.Forms.RadioButton
    Friend WithEvents RB_move As System.Windows.Forms.RadioButton
    Friend WithEvents RB_del As System.Windows.Forms.RadioButton
    Friend WithEvents L_yaji As System.Windows.Forms.Label
    Friend WithEvents B_ex As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RB_from As System.Windows.Forms.RadioButton
    Friend WithEvents RB_to As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LB4_lepath As System.Windows.Forms.Label
    Friend WithEvents LB2_memo As System.Windows.Forms.Label
    Friend WithEvents LB1_koumoku As System.Windows.Forms.Label
    Friend WithEvents LB5_erm As System.Windows.Forms.Label
    Friend WithEvents LB8_spath As System.Windows.Forms.Label
    Friend WithEvents LB13_cp3 As System.Windows.Forms.Label
    Friend WithEvents LB12_cp2 As System.Windows.Forms.Label
    Friend WithEvents LB11_cp1 As System.Windows.Forms.Label
    Friend WithEvents LB10_efile As System.Windows.Forms.Label
    Friend WithEvents LB9_lpath As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CB_msg As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
