<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_system_set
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_system_set))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_place = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CB_int = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NU_mousek = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NU_t_pos = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NU_y_pos = New System.Windows.Forms.NumericUpDown()
        Me.CB_menu_ahide = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NU_hidet = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CB_emenucl_f = New System.Windows.Forms.CheckBox()
        Me.CB_clkl_f = New System.Windows.Forms.CheckBox()
        Me.CB_clklf_f = New System.Windows.Forms.CheckBox()
        Me.CB_r_desktopm = New System.Windows.Forms.CheckBox()
        Me.CB_zhconv_disable = New System.Windows.Forms.CheckBox()
        Me.CB_reverse_lock_mes = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RB_mode_local = New System.Windows.Forms.RadioButton()
        Me.RB_mode_remote = New System.Windows.Forms.RadioButton()
        Me.RB_mode_keep = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.L_ProcessName = New System.Windows.Forms.Label()
        Me.B_save = New System.Windows.Forms.Button()
        Me.B_close = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NU_mousek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NU_t_pos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NU_y_pos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NU_hidet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CB_place)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CB_int)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NU_mousek)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.NU_t_pos)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.NU_y_pos)
        Me.GroupBox1.Controls.Add(Me.CB_menu_ahide)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.NU_hidet)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Size = New System.Drawing.Size(410, 210)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "メニューの表示"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "表示する画面の場所"
        '
        'CB_place
        '
        Me.CB_place.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_place.FormattingEnabled = True
        Me.CB_place.Items.AddRange(New Object() {"上", "下", "右", "左", "左上", "右上", "左下", "右下"})
        Me.CB_place.Location = New System.Drawing.Point(220, 22)
        Me.CB_place.Size = New System.Drawing.Size(120, 20)
        Me.CB_place.Name = "CB_place"
        Me.CB_place.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "同時に押すキー"
        '
        'CB_int
        '
        Me.CB_int.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_int.FormattingEnabled = True
        Me.CB_int.Items.AddRange(New Object() {"無し", "Alt", "Ctrl"})
        Me.CB_int.Location = New System.Drawing.Point(220, 49)
        Me.CB_int.Size = New System.Drawing.Size(120, 20)
        Me.CB_int.Name = "CB_int"
        Me.CB_int.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "反応する画面の端の幅 (ドット)"
        '
        'NU_mousek
        '
        Me.NU_mousek.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NU_mousek.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NU_mousek.Location = New System.Drawing.Point(220, 77)
        Me.NU_mousek.Size = New System.Drawing.Size(70, 19)
        Me.NU_mousek.Name = "NU_mousek"
        Me.NU_mousek.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "メニューの位置　上から (ドット)"
        '
        'NU_t_pos
        '
        Me.NU_t_pos.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NU_t_pos.Location = New System.Drawing.Point(220, 104)
        Me.NU_t_pos.Size = New System.Drawing.Size(70, 19)
        Me.NU_t_pos.Name = "NU_t_pos"
        Me.NU_t_pos.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "メニューの位置　左から (ドット)"
        '
        'NU_y_pos
        '
        Me.NU_y_pos.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NU_y_pos.Location = New System.Drawing.Point(220, 131)
        Me.NU_y_pos.Size = New System.Drawing.Size(70, 19)
        Me.NU_y_pos.Name = "NU_y_pos"
        Me.NU_y_pos.TabIndex = 10
        '
        'CB_menu_ahide
        '
        Me.CB_menu_ahide.AutoSize = True
        Me.CB_menu_ahide.Location = New System.Drawing.Point(17, 158)
        Me.CB_menu_ahide.Name = "CB_menu_ahide"
        Me.CB_menu_ahide.TabIndex = 11
        Me.CB_menu_ahide.Text = "メニューを自動で隠す"
        Me.CB_menu_ahide.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "隠すまでの時間 (ミリ秒)"
        '
        'NU_hidet
        '
        Me.NU_hidet.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NU_hidet.Minimum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NU_hidet.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.NU_hidet.Location = New System.Drawing.Point(220, 183)
        Me.NU_hidet.Size = New System.Drawing.Size(70, 19)
        Me.NU_hidet.Name = "NU_hidet"
        Me.NU_hidet.TabIndex = 13
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CB_emenucl_f)
        Me.GroupBox2.Controls.Add(Me.CB_clkl_f)
        Me.GroupBox2.Controls.Add(Me.CB_clklf_f)
        Me.GroupBox2.Controls.Add(Me.CB_r_desktopm)
        Me.GroupBox2.Controls.Add(Me.CB_zhconv_disable)
        Me.GroupBox2.Controls.Add(Me.CB_reverse_lock_mes)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 230)
        Me.GroupBox2.Size = New System.Drawing.Size(410, 162)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "操作"
        '
        'CB_emenucl_f
        '
        Me.CB_emenucl_f.AutoSize = True
        Me.CB_emenucl_f.Location = New System.Drawing.Point(17, 22)
        Me.CB_emenucl_f.Name = "CB_emenucl_f"
        Me.CB_emenucl_f.TabIndex = 15
        Me.CB_emenucl_f.Text = "メッセージ、ヘルプのボタンはマウスを乗せるだけで操作する"
        Me.CB_emenucl_f.UseVisualStyleBackColor = True
        '
        'CB_clkl_f
        '
        Me.CB_clkl_f.AutoSize = True
        Me.CB_clkl_f.Location = New System.Drawing.Point(17, 44)
        Me.CB_clkl_f.Name = "CB_clkl_f"
        Me.CB_clkl_f.TabIndex = 16
        Me.CB_clkl_f.Text = "クリックレス (項目にマウスを乗せるだけで実行する)"
        Me.CB_clkl_f.UseVisualStyleBackColor = True
        '
        'CB_clklf_f
        '
        Me.CB_clklf_f.AutoSize = True
        Me.CB_clklf_f.Location = New System.Drawing.Point(17, 66)
        Me.CB_clklf_f.Name = "CB_clklf_f"
        Me.CB_clklf_f.TabIndex = 17
        Me.CB_clklf_f.Text = "クリックレス (弾く場合)"
        Me.CB_clklf_f.UseVisualStyleBackColor = True
        '
        'CB_r_desktopm
        '
        Me.CB_r_desktopm.AutoSize = True
        Me.CB_r_desktopm.Location = New System.Drawing.Point(17, 88)
        Me.CB_r_desktopm.Name = "CB_r_desktopm"
        Me.CB_r_desktopm.TabIndex = 18
        Me.CB_r_desktopm.Text = "リモートデスクトップ最大化中もメニューを表示する"
        Me.CB_r_desktopm.UseVisualStyleBackColor = True
        '
        'CB_zhconv_disable
        '
        Me.CB_zhconv_disable.AutoSize = True
        Me.CB_zhconv_disable.Location = New System.Drawing.Point(17, 110)
        Me.CB_zhconv_disable.Name = "CB_zhconv_disable"
        Me.CB_zhconv_disable.TabIndex = 19
        Me.CB_zhconv_disable.Text = "全角/半角変換 (Ctrl+Shift) を使用しない"
        Me.CB_zhconv_disable.UseVisualStyleBackColor = True
        '
        'CB_reverse_lock_mes
        '
        Me.CB_reverse_lock_mes.AutoSize = True
        Me.CB_reverse_lock_mes.Location = New System.Drawing.Point(17, 132)
        Me.CB_reverse_lock_mes.Name = "CB_reverse_lock_mes"
        Me.CB_reverse_lock_mes.TabIndex = 20
        Me.CB_reverse_lock_mes.Text = "Local/Remote切換のメッセージを表示しない"
        Me.CB_reverse_lock_mes.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RB_mode_local)
        Me.GroupBox3.Controls.Add(Me.RB_mode_remote)
        Me.GroupBox3.Controls.Add(Me.RB_mode_keep)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 400)
        Me.GroupBox3.Size = New System.Drawing.Size(410, 50)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "起動時のメニューモード"
        '
        'RB_mode_local
        '
        Me.RB_mode_local.AutoSize = True
        Me.RB_mode_local.Location = New System.Drawing.Point(17, 22)
        Me.RB_mode_local.Name = "RB_mode_local"
        Me.RB_mode_local.TabIndex = 22
        Me.RB_mode_local.Text = "ローカル"
        Me.RB_mode_local.UseVisualStyleBackColor = True
        '
        'RB_mode_remote
        '
        Me.RB_mode_remote.AutoSize = True
        Me.RB_mode_remote.Location = New System.Drawing.Point(137, 22)
        Me.RB_mode_remote.Name = "RB_mode_remote"
        Me.RB_mode_remote.TabIndex = 23
        Me.RB_mode_remote.Text = "リモート"
        Me.RB_mode_remote.UseVisualStyleBackColor = True
        '
        'RB_mode_keep
        '
        Me.RB_mode_keep.AutoSize = True
        Me.RB_mode_keep.Location = New System.Drawing.Point(257, 22)
        Me.RB_mode_keep.Name = "RB_mode_keep"
        Me.RB_mode_keep.TabIndex = 24
        Me.RB_mode_keep.Text = "前回のまま"
        Me.RB_mode_keep.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 462)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "アクティブなプロセス名："
        '
        'L_ProcessName
        '
        Me.L_ProcessName.AutoSize = True
        Me.L_ProcessName.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.L_ProcessName.Location = New System.Drawing.Point(160, 462)
        Me.L_ProcessName.Name = "L_ProcessName"
        Me.L_ProcessName.TabIndex = 26
        Me.L_ProcessName.Text = "***"
        '
        'B_save
        '
        Me.B_save.Location = New System.Drawing.Point(250, 485)
        Me.B_save.Size = New System.Drawing.Size(80, 30)
        Me.B_save.Name = "B_save"
        Me.B_save.TabIndex = 27
        Me.B_save.Text = "保存"
        Me.B_save.UseVisualStyleBackColor = True
        '
        'B_close
        '
        Me.B_close.Location = New System.Drawing.Point(342, 485)
        Me.B_close.Size = New System.Drawing.Size(80, 30)
        Me.B_close.Name = "B_close"
        Me.B_close.TabIndex = 28
        Me.B_close.Text = "とじる"
        Me.B_close.UseVisualStyleBackColor = True
        '
        'F_system_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 527)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_close)
        Me.Controls.Add(Me.B_save)
        Me.Controls.Add(Me.L_ProcessName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_system_set"
        Me.ShowInTaskbar = False
        Me.Text = "メニュー表示設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NU_mousek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NU_t_pos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NU_y_pos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NU_hidet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_place As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CB_int As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NU_mousek As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NU_t_pos As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NU_y_pos As System.Windows.Forms.NumericUpDown
    Friend WithEvents CB_menu_ahide As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NU_hidet As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CB_emenucl_f As System.Windows.Forms.CheckBox
    Friend WithEvents CB_clkl_f As System.Windows.Forms.CheckBox
    Friend WithEvents CB_clklf_f As System.Windows.Forms.CheckBox
    Friend WithEvents CB_r_desktopm As System.Windows.Forms.CheckBox
    Friend WithEvents CB_zhconv_disable As System.Windows.Forms.CheckBox
    Friend WithEvents CB_reverse_lock_mes As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_mode_local As System.Windows.Forms.RadioButton
    Friend WithEvents RB_mode_remote As System.Windows.Forms.RadioButton
    Friend WithEvents RB_mode_keep As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents L_ProcessName As System.Windows.Forms.Label
    Friend WithEvents B_save As System.Windows.Forms.Button
    Friend WithEvents B_close As System.Windows.Forms.Button
End Class
