<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_menu_edit
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_menu_edit))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L_no = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.L1_koumoku = New System.Windows.Forms.Label()
        Me.TB1_koumoku = New System.Windows.Forms.TextBox()
        Me.L2_memo = New System.Windows.Forms.Label()
        Me.TB2_memo = New System.Windows.Forms.TextBox()
        Me.L4_lepath = New System.Windows.Forms.Label()
        Me.TB4_lepath = New System.Windows.Forms.TextBox()
        Me.L5_erm = New System.Windows.Forms.Label()
        Me.TB5_erm = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.L7_vupm = New System.Windows.Forms.Label()
        Me.CB7_vupm = New System.Windows.Forms.CheckBox()
        Me.L8_spath = New System.Windows.Forms.Label()
        Me.TB8_spath = New System.Windows.Forms.TextBox()
        Me.L9_lpath = New System.Windows.Forms.Label()
        Me.TB9_lpath = New System.Windows.Forms.TextBox()
        Me.L10_efile = New System.Windows.Forms.Label()
        Me.TB10_efile = New System.Windows.Forms.TextBox()
        Me.L11_cp1 = New System.Windows.Forms.Label()
        Me.TB11_cp1 = New System.Windows.Forms.TextBox()
        Me.L12_cp2 = New System.Windows.Forms.Label()
        Me.TB12_cp2 = New System.Windows.Forms.TextBox()
        Me.L13_cp3 = New System.Windows.Forms.Label()
        Me.TB13_cp3 = New System.Windows.Forms.TextBox()
        Me.B_help = New System.Windows.Forms.Button()
        Me.B_chk = New System.Windows.Forms.Button()
        Me.B_test = New System.Windows.Forms.Button()
        Me.B_ok = New System.Windows.Forms.Button()
        Me.B_close = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "項目 No. ："
        '
        'L_no
        '
        Me.L_no.AutoSize = True
        Me.L_no.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.L_no.Location = New System.Drawing.Point(80, 15)
        Me.L_no.Name = "L_no"
        Me.L_no.TabIndex = 1
        Me.L_no.Text = "***"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.L1_koumoku)
        Me.GroupBox2.Controls.Add(Me.TB1_koumoku)
        Me.GroupBox2.Controls.Add(Me.L2_memo)
        Me.GroupBox2.Controls.Add(Me.TB2_memo)
        Me.GroupBox2.Controls.Add(Me.L4_lepath)
        Me.GroupBox2.Controls.Add(Me.TB4_lepath)
        Me.GroupBox2.Controls.Add(Me.L5_erm)
        Me.GroupBox2.Controls.Add(Me.TB5_erm)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox2.Size = New System.Drawing.Size(736, 125)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "基本設定"
        '
        'L1_koumoku
        '
        Me.L1_koumoku.AutoSize = True
        Me.L1_koumoku.Location = New System.Drawing.Point(10, 20)
        Me.L1_koumoku.Name = "L1_koumoku"
        Me.L1_koumoku.TabIndex = 3
        Me.L1_koumoku.Text = "①　項目名"
        '
        'TB1_koumoku
        '
        Me.TB1_koumoku.Location = New System.Drawing.Point(10, 38)
        Me.TB1_koumoku.Size = New System.Drawing.Size(350, 20)
        Me.TB1_koumoku.Name = "TB1_koumoku"
        Me.TB1_koumoku.TabIndex = 4
        '
        'L2_memo
        '
        Me.L2_memo.AutoSize = True
        Me.L2_memo.Location = New System.Drawing.Point(375, 20)
        Me.L2_memo.Name = "L2_memo"
        Me.L2_memo.TabIndex = 5
        Me.L2_memo.Text = "②　メモ　(説明)"
        '
        'TB2_memo
        '
        Me.TB2_memo.Location = New System.Drawing.Point(375, 38)
        Me.TB2_memo.Size = New System.Drawing.Size(350, 20)
        Me.TB2_memo.Name = "TB2_memo"
        Me.TB2_memo.TabIndex = 6
        '
        'L4_lepath
        '
        Me.L4_lepath.AutoSize = True
        Me.L4_lepath.Location = New System.Drawing.Point(10, 70)
        Me.L4_lepath.Name = "L4_lepath"
        Me.L4_lepath.TabIndex = 7
        Me.L4_lepath.Text = "④　実行ファイルパス"
        '
        'TB4_lepath
        '
        Me.TB4_lepath.Location = New System.Drawing.Point(10, 88)
        Me.TB4_lepath.Size = New System.Drawing.Size(350, 20)
        Me.TB4_lepath.Name = "TB4_lepath"
        Me.TB4_lepath.TabIndex = 8
        '
        'L5_erm
        '
        Me.L5_erm.AutoSize = True
        Me.L5_erm.Location = New System.Drawing.Point(375, 70)
        Me.L5_erm.Name = "L5_erm"
        Me.L5_erm.TabIndex = 9
        Me.L5_erm.Text = "⑤　エラーメッセージ"
        '
        'TB5_erm
        '
        Me.TB5_erm.Location = New System.Drawing.Point(375, 88)
        Me.TB5_erm.Size = New System.Drawing.Size(350, 20)
        Me.TB5_erm.Name = "TB5_erm"
        Me.TB5_erm.TabIndex = 10
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.L7_vupm)
        Me.GroupBox3.Controls.Add(Me.CB7_vupm)
        Me.GroupBox3.Controls.Add(Me.L8_spath)
        Me.GroupBox3.Controls.Add(Me.TB8_spath)
        Me.GroupBox3.Controls.Add(Me.L9_lpath)
        Me.GroupBox3.Controls.Add(Me.TB9_lpath)
        Me.GroupBox3.Controls.Add(Me.L10_efile)
        Me.GroupBox3.Controls.Add(Me.TB10_efile)
        Me.GroupBox3.Controls.Add(Me.L11_cp1)
        Me.GroupBox3.Controls.Add(Me.TB11_cp1)
        Me.GroupBox3.Controls.Add(Me.L12_cp2)
        Me.GroupBox3.Controls.Add(Me.TB12_cp2)
        Me.GroupBox3.Controls.Add(Me.L13_cp3)
        Me.GroupBox3.Controls.Add(Me.TB13_cp3)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 175)
        Me.GroupBox3.Size = New System.Drawing.Size(736, 195)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "バージョンアップ実行設定"
        '
        'L7_vupm
        '
        Me.L7_vupm.AutoSize = True
        Me.L7_vupm.Location = New System.Drawing.Point(10, 22)
        Me.L7_vupm.Name = "L7_vupm"
        Me.L7_vupm.TabIndex = 12
        Me.L7_vupm.Text = "⑦　VUPメッセージ有り"
        '
        'CB7_vupm
        '
        Me.CB7_vupm.AutoSize = True
        Me.CB7_vupm.Location = New System.Drawing.Point(160, 22)
        Me.CB7_vupm.Size = New System.Drawing.Size(15, 14)
        Me.CB7_vupm.Name = "CB7_vupm"
        Me.CB7_vupm.TabIndex = 13
        Me.CB7_vupm.UseVisualStyleBackColor = True
        '
        'L8_spath
        '
        Me.L8_spath.AutoSize = True
        Me.L8_spath.Location = New System.Drawing.Point(10, 48)
        Me.L8_spath.Name = "L8_spath"
        Me.L8_spath.TabIndex = 14
        Me.L8_spath.Text = "⑧　サーバーパス"
        '
        'TB8_spath
        '
        Me.TB8_spath.Location = New System.Drawing.Point(10, 66)
        Me.TB8_spath.Size = New System.Drawing.Size(350, 20)
        Me.TB8_spath.Name = "TB8_spath"
        Me.TB8_spath.TabIndex = 15
        '
        'L9_lpath
        '
        Me.L9_lpath.AutoSize = True
        Me.L9_lpath.Location = New System.Drawing.Point(375, 48)
        Me.L9_lpath.Name = "L9_lpath"
        Me.L9_lpath.TabIndex = 16
        Me.L9_lpath.Text = "⑨　ローカルパス"
        '
        'TB9_lpath
        '
        Me.TB9_lpath.Location = New System.Drawing.Point(375, 66)
        Me.TB9_lpath.Size = New System.Drawing.Size(350, 20)
        Me.TB9_lpath.Name = "TB9_lpath"
        Me.TB9_lpath.TabIndex = 17
        '
        'L10_efile
        '
        Me.L10_efile.AutoSize = True
        Me.L10_efile.Location = New System.Drawing.Point(10, 96)
        Me.L10_efile.Name = "L10_efile"
        Me.L10_efile.TabIndex = 18
        Me.L10_efile.Text = "⑩　実行ファイル名"
        '
        'TB10_efile
        '
        Me.TB10_efile.Location = New System.Drawing.Point(10, 114)
        Me.TB10_efile.Size = New System.Drawing.Size(350, 20)
        Me.TB10_efile.Name = "TB10_efile"
        Me.TB10_efile.TabIndex = 19
        '
        'L11_cp1
        '
        Me.L11_cp1.AutoSize = True
        Me.L11_cp1.Location = New System.Drawing.Point(375, 96)
        Me.L11_cp1.Name = "L11_cp1"
        Me.L11_cp1.TabIndex = 20
        Me.L11_cp1.Text = "⑪　コピーファイル1　(フォルダコピー)"
        '
        'TB11_cp1
        '
        Me.TB11_cp1.Location = New System.Drawing.Point(375, 114)
        Me.TB11_cp1.Size = New System.Drawing.Size(350, 20)
        Me.TB11_cp1.Name = "TB11_cp1"
        Me.TB11_cp1.TabIndex = 21
        '
        'L12_cp2
        '
        Me.L12_cp2.AutoSize = True
        Me.L12_cp2.Location = New System.Drawing.Point(10, 144)
        Me.L12_cp2.Name = "L12_cp2"
        Me.L12_cp2.TabIndex = 22
        Me.L12_cp2.Text = "⑫　コピーファイル2"
        '
        'TB12_cp2
        '
        Me.TB12_cp2.Location = New System.Drawing.Point(10, 162)
        Me.TB12_cp2.Size = New System.Drawing.Size(350, 20)
        Me.TB12_cp2.Name = "TB12_cp2"
        Me.TB12_cp2.TabIndex = 23
        '
        'L13_cp3
        '
        Me.L13_cp3.AutoSize = True
        Me.L13_cp3.Location = New System.Drawing.Point(375, 144)
        Me.L13_cp3.Name = "L13_cp3"
        Me.L13_cp3.TabIndex = 24
        Me.L13_cp3.Text = "⑬　コピーファイル3"
        '
        'TB13_cp3
        '
        Me.TB13_cp3.Location = New System.Drawing.Point(375, 162)
        Me.TB13_cp3.Size = New System.Drawing.Size(350, 20)
        Me.TB13_cp3.Name = "TB13_cp3"
        Me.TB13_cp3.TabIndex = 25
        '
        'B_help
        '
        Me.B_help.Location = New System.Drawing.Point(12, 385)
        Me.B_help.Size = New System.Drawing.Size(80, 30)
        Me.B_help.Name = "B_help"
        Me.B_help.TabIndex = 26
        Me.B_help.Text = "Help"
        Me.B_help.UseVisualStyleBackColor = True
        '
        'B_chk
        '
        Me.B_chk.Location = New System.Drawing.Point(392, 385)
        Me.B_chk.Size = New System.Drawing.Size(80, 30)
        Me.B_chk.Name = "B_chk"
        Me.B_chk.TabIndex = 27
        Me.B_chk.Text = "チェック"
        Me.B_chk.UseVisualStyleBackColor = True
        '
        'B_test
        '
        Me.B_test.Location = New System.Drawing.Point(484, 385)
        Me.B_test.Size = New System.Drawing.Size(80, 30)
        Me.B_test.Name = "B_test"
        Me.B_test.TabIndex = 28
        Me.B_test.Text = "テスト実行"
        Me.B_test.UseVisualStyleBackColor = True
        '
        'B_ok
        '
        Me.B_ok.Location = New System.Drawing.Point(576, 385)
        Me.B_ok.Size = New System.Drawing.Size(80, 30)
        Me.B_ok.Name = "B_ok"
        Me.B_ok.TabIndex = 29
        Me.B_ok.Text = "OK"
        Me.B_ok.UseVisualStyleBackColor = True
        '
        'B_close
        '
        Me.B_close.Location = New System.Drawing.Point(668, 385)
        Me.B_close.Size = New System.Drawing.Size(80, 30)
        Me.B_close.Name = "B_close"
        Me.B_close.TabIndex = 30
        Me.B_close.Text = "とじる"
        Me.B_close.UseVisualStyleBackColor = True
        '
        'F_menu_edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 427)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_close)
        Me.Controls.Add(Me.B_ok)
        Me.Controls.Add(Me.B_test)
        Me.Controls.Add(Me.B_chk)
        Me.Controls.Add(Me.B_help)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.L_no)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_menu_edit"
        Me.ShowInTaskbar = False
        Me.Text = "メニュー個別表示(編集)"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_no As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents L1_koumoku As System.Windows.Forms.Label
    Friend WithEvents TB1_koumoku As System.Windows.Forms.TextBox
    Friend WithEvents L2_memo As System.Windows.Forms.Label
    Friend WithEvents TB2_memo As System.Windows.Forms.TextBox
    Friend WithEvents L4_lepath As System.Windows.Forms.Label
    Friend WithEvents TB4_lepath As System.Windows.Forms.TextBox
    Friend WithEvents L5_erm As System.Windows.Forms.Label
    Friend WithEvents TB5_erm As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents L7_vupm As System.Windows.Forms.Label
    Friend WithEvents CB7_vupm As System.Windows.Forms.CheckBox
    Friend WithEvents L8_spath As System.Windows.Forms.Label
    Friend WithEvents TB8_spath As System.Windows.Forms.TextBox
    Friend WithEvents L9_lpath As System.Windows.Forms.Label
    Friend WithEvents TB9_lpath As System.Windows.Forms.TextBox
    Friend WithEvents L10_efile As System.Windows.Forms.Label
    Friend WithEvents TB10_efile As System.Windows.Forms.TextBox
    Friend WithEvents L11_cp1 As System.Windows.Forms.Label
    Friend WithEvents TB11_cp1 As System.Windows.Forms.TextBox
    Friend WithEvents L12_cp2 As System.Windows.Forms.Label
    Friend WithEvents TB12_cp2 As System.Windows.Forms.TextBox
    Friend WithEvents L13_cp3 As System.Windows.Forms.Label
    Friend WithEvents TB13_cp3 As System.Windows.Forms.TextBox
    Friend WithEvents B_help As System.Windows.Forms.Button
    Friend WithEvents B_chk As System.Windows.Forms.Button
    Friend WithEvents B_test As System.Windows.Forms.Button
    Friend WithEvents B_ok As System.Windows.Forms.Button
    Friend WithEvents B_close As System.Windows.Forms.Button
End Class
