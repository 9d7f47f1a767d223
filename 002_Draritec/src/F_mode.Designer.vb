<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_mode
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_mode))
        Me.Label5 = New System.Windows.Forms.Label
        Me.spath = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.B_loc_medit = New System.Windows.Forms.Button
        Me.B_chk = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.B_reread = New System.Windows.Forms.Button
        Me.B_edit = New System.Windows.Forms.Button
        Me.LB_rpl = New System.Windows.Forms.ListBox
        Me.B_rhelp = New System.Windows.Forms.Button
        Me.L_rmode_s = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.RB_local = New System.Windows.Forms.RadioButton
        Me.RB_remote = New System.Windows.Forms.RadioButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.L_ExactMenu = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(49, 439)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(289, 24)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "【サーバーパス】　設定例：　\\pc100\exact\menu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        " & _
            "    (設定ファイルC:\exact\server_p.ini)"
        '
        'spath
        '
        Me.spath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spath.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.spath.Location = New System.Drawing.Point(33, 296)
        Me.spath.Name = "spath"
        Me.spath.Size = New System.Drawing.Size(331, 22)
        Me.spath.TabIndex = 19
        Me.spath.Text = "***"
        Me.ToolTip1.SetToolTip(Me.spath, "現在設定されているサーバーパスを表示しています")
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(34, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(290, 30)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "ローカルにある個人用メニューファイルを使用します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　C:" & _
            "\EXACT\menu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(49, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(253, 30)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "サーバーからメニューファイルをダウンロードします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　　　C:\exact" & _
            "\menu\local"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Button1.Location = New System.Drawing.Point(79, 466)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(201, 28)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "とじる"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'B_loc_medit
        '
        Me.B_loc_medit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.B_loc_medit.Location = New System.Drawing.Point(312, 466)
        Me.B_loc_medit.Name = "B_loc_medit"
        Me.B_loc_medit.Size = New System.Drawing.Size(112, 28)
        Me.B_loc_medit.TabIndex = 26
        Me.B_loc_medit.Text = "メニュー編集"
        Me.ToolTip1.SetToolTip(Me.B_loc_medit, "ローカルモードーのメインメニューとフレキシブルメニューが編集可能です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.B_loc_medit.UseVisualStyleBackColor = True
        '
        'B_chk
        '
        Me.B_chk.BackColor = System.Drawing.SystemColors.Control
        Me.B_chk.Location = New System.Drawing.Point(358, 348)
        Me.B_chk.Name = "B_chk"
        Me.B_chk.Size = New System.Drawing.Size(66, 34)
        Me.B_chk.TabIndex = 28
        Me.B_chk.Text = "設定"
        Me.ToolTip1.SetToolTip(Me.B_chk, "サーバーパスを、C:\exact\server_p.iniのファイルに保存します")
        Me.B_chk.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(49, 134)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(253, 34)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "一度ダウンロードすると、サーバーがダウンしていてもメニュー内容は保持しており、利用可能です。"
        '
        'B_reread
        '
        Me.B_reread.Location = New System.Drawing.Point(358, 419)
        Me.B_reread.Name = "B_reread"
        Me.B_reread.Size = New System.Drawing.Size(66, 20)
        Me.B_reread.TabIndex = 39
        Me.B_reread.Text = "再読"
        Me.ToolTip1.SetToolTip(Me.B_reread, "サーバーパスリストを再読込します")
        Me.B_reread.UseVisualStyleBackColor = True
        '
        'B_edit
        '
        Me.B_edit.Location = New System.Drawing.Point(358, 393)
        Me.B_edit.Name = "B_edit"
        Me.B_edit.Size = New System.Drawing.Size(66, 20)
        Me.B_edit.TabIndex = 38
        Me.B_edit.Text = "編集"
        Me.ToolTip1.SetToolTip(Me.B_edit, "サーバーパスリストを編集します")
        Me.B_edit.UseVisualStyleBackColor = True
        '
        'LB_rpl
        '
        Me.LB_rpl.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.LB_rpl.FormattingEnabled = True
        Me.LB_rpl.ItemHeight = 12
        Me.LB_rpl.Location = New System.Drawing.Point(36, 348)
        Me.LB_rpl.Name = "LB_rpl"
        Me.LB_rpl.Size = New System.Drawing.Size(316, 88)
        Me.LB_rpl.TabIndex = 36
        '
        'B_rhelp
        '
        Me.B_rhelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_rhelp.Location = New System.Drawing.Point(36, 205)
        Me.B_rhelp.Name = "B_rhelp"
        Me.B_rhelp.Size = New System.Drawing.Size(114, 24)
        Me.B_rhelp.TabIndex = 35
        Me.B_rhelp.Text = "異常表示の意味"
        Me.ToolTip1.SetToolTip(Me.B_rhelp, "Menu Remote Modeについて")
        Me.B_rhelp.UseVisualStyleBackColor = True
        '
        'L_rmode_s
        '
        Me.L_rmode_s.AutoSize = True
        Me.L_rmode_s.Location = New System.Drawing.Point(172, 212)
        Me.L_rmode_s.Name = "L_rmode_s"
        Me.L_rmode_s.Size = New System.Drawing.Size(77, 12)
        Me.L_rmode_s.TabIndex = 34
        Me.L_rmode_s.Text = "Rmode_Status"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(34, 326)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 19)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "【サーバーパスリスト】"
        '
        'RB_local
        '
        Me.RB_local.AutoSize = True
        Me.RB_local.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_local.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RB_local.Location = New System.Drawing.Point(12, 64)
        Me.RB_local.Name = "RB_local"
        Me.RB_local.Size = New System.Drawing.Size(196, 28)
        Me.RB_local.TabIndex = 32
        Me.RB_local.Text = "Menu Local Mode"
        Me.ToolTip1.SetToolTip(Me.RB_local, "Main Menuの一番左 【Local】または【Remote】をクリックすると" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "交互にModeが切り替わ" & _
                "ります。このスイッチはこれとと同一機能です。")
        Me.RB_local.UseVisualStyleBackColor = True
        '
        'RB_remote
        '
        Me.RB_remote.AutoSize = True
        Me.RB_remote.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_remote.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.RB_remote.Location = New System.Drawing.Point(12, 171)
        Me.RB_remote.Name = "RB_remote"
        Me.RB_remote.Size = New System.Drawing.Size(218, 28)
        Me.RB_remote.TabIndex = 33
        Me.RB_remote.Text = "Menu Remote Mode"
        Me.ToolTip1.SetToolTip(Me.RB_remote, "Main Menuの一番左 【Local】または【Remote】をクリックすると" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "交互にModeが切り替わ" & _
                "ります。このスイッチはこれとと同一機能です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.RB_remote.UseVisualStyleBackColor = True
        '
        'L_ExactMenu
        '
        Me.L_ExactMenu.AutoSize = True
        Me.L_ExactMenu.Location = New System.Drawing.Point(10, 475)
        Me.L_ExactMenu.Name = "L_ExactMenu"
        Me.L_ExactMenu.Size = New System.Drawing.Size(65, 12)
        Me.L_ExactMenu.TabIndex = 35
        Me.L_ExactMenu.Text = "Exact Menu"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(33, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(346, 52)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "注意！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "モードを切り換えるには、以下のボタンを選択する以外に、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Exact" & _
            " Menuの一番左のモード表示をクリックすることにより" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "切換が可能です。"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.Location = New System.Drawing.Point(34, 271)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 25)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "【現在のサーバーパス】"
        '
        'F_mode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(441, 503)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.B_reread)
        Me.Controls.Add(Me.L_ExactMenu)
        Me.Controls.Add(Me.B_edit)
        Me.Controls.Add(Me.B_loc_medit)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LB_rpl)
        Me.Controls.Add(Me.RB_local)
        Me.Controls.Add(Me.B_rhelp)
        Me.Controls.Add(Me.RB_remote)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.spath)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.B_chk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.L_rmode_s)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ShowInTaskbar = False
        Me.Name = "F_mode"
        Me.Text = "メニューモード選択"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents spath As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents B_loc_medit As System.Windows.Forms.Button
    Friend WithEvents B_chk As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RB_local As System.Windows.Forms.RadioButton
    Friend WithEvents RB_remote As System.Windows.Forms.RadioButton
    Friend WithEvents L_rmode_s As System.Windows.Forms.Label
    Friend WithEvents B_rhelp As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents L_ExactMenu As System.Windows.Forms.Label
    Friend WithEvents B_reread As System.Windows.Forms.Button
    Friend WithEvents B_edit As System.Windows.Forms.Button
    Friend WithEvents LB_rpl As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
