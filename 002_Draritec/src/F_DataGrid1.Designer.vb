<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_DataGrid1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_DataGrid1))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.B_dread = New System.Windows.Forms.Button
        Me.B_dgsave = New System.Windows.Forms.Button
        Me.sfdCsvFile = New System.Windows.Forms.SaveFileDialog
        Me.B_edit = New System.Windows.Forms.Button
        Me.B_fm = New System.Windows.Forms.Button
        Me.B_mm = New System.Windows.Forms.Button
        Me.B_back = New System.Windows.Forms.Button
        Me.B_csvi = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_restart = New System.Windows.Forms.Button
        Me.B_cdm = New System.Windows.Forms.Button
        Me.L_mode = New System.Windows.Forms.Label
        Me.L_spath = New System.Windows.Forms.Label
        Me.B_help = New System.Windows.Forms.Button
        Me.B_bunrui = New System.Windows.Forms.Button
        Me.L_kind = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LB_bunrui = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(18, 77)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(922, 470)
        Me.DataGridView1.TabIndex = 0
        '
        'B_dread
        '
        Me.B_dread.Location = New System.Drawing.Point(384, 9)
        Me.B_dread.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_dread.Name = "B_dread"
        Me.B_dread.Size = New System.Drawing.Size(43, 22)
        Me.B_dread.TabIndex = 1
        Me.B_dread.Text = "再読"
        Me.ToolTip1.SetToolTip(Me.B_dread, "メニュー全体表示データを再読込して表示します")
        Me.B_dread.UseVisualStyleBackColor = True
        '
        'B_dgsave
        '
        Me.B_dgsave.Location = New System.Drawing.Point(482, 9)
        Me.B_dgsave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_dgsave.Name = "B_dgsave"
        Me.B_dgsave.Size = New System.Drawing.Size(43, 22)
        Me.B_dgsave.TabIndex = 2
        Me.B_dgsave.Text = "保存"
        Me.ToolTip1.SetToolTip(Me.B_dgsave, "メニュー全体表示したデータを一括保存します（保存は、Main MenuとFlexible Menuでそれぞれ行う" & _
                "必要があります）")
        Me.B_dgsave.UseVisualStyleBackColor = True
        '
        'B_edit
        '
        Me.B_edit.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.B_edit.Location = New System.Drawing.Point(433, 9)
        Me.B_edit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_edit.Name = "B_edit"
        Me.B_edit.Size = New System.Drawing.Size(43, 22)
        Me.B_edit.TabIndex = 4
        Me.B_edit.Text = "編集"
        Me.ToolTip1.SetToolTip(Me.B_edit, "チェック機能付きで項目単位で編集を行います")
        Me.B_edit.UseVisualStyleBackColor = False
        '
        'B_fm
        '
        Me.B_fm.Location = New System.Drawing.Point(267, 48)
        Me.B_fm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_fm.Name = "B_fm"
        Me.B_fm.Size = New System.Drawing.Size(51, 20)
        Me.B_fm.TabIndex = 23
        Me.B_fm.Text = "Flexible Menu"
        Me.ToolTip1.SetToolTip(Me.B_fm, "Flexible Menuを選択して編集出来る様にします。")
        Me.B_fm.UseVisualStyleBackColor = True
        '
        'B_mm
        '
        Me.B_mm.Location = New System.Drawing.Point(210, 48)
        Me.B_mm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_mm.Name = "B_mm"
        Me.B_mm.Size = New System.Drawing.Size(51, 20)
        Me.B_mm.TabIndex = 22
        Me.B_mm.Text = "Main Menu"
        Me.ToolTip1.SetToolTip(Me.B_mm, "Main Menuを選択して編集出来る様にします。")
        Me.B_mm.UseVisualStyleBackColor = True
        '
        'B_back
        '
        Me.B_back.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_back.Location = New System.Drawing.Point(384, 36)
        Me.B_back.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_back.Name = "B_back"
        Me.B_back.Size = New System.Drawing.Size(43, 22)
        Me.B_back.TabIndex = 21
        Me.B_back.Text = "Back"
        Me.ToolTip1.SetToolTip(Me.B_back, "csvファイルをバックアップします。")
        Me.B_back.UseVisualStyleBackColor = True
        '
        'B_csvi
        '
        Me.B_csvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_csvi.Location = New System.Drawing.Point(335, 36)
        Me.B_csvi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_csvi.Name = "B_csvi"
        Me.B_csvi.Size = New System.Drawing.Size(43, 22)
        Me.B_csvi.TabIndex = 19
        Me.B_csvi.Text = "初期"
        Me.ToolTip1.SetToolTip(Me.B_csvi, "csvファイルを初期化します。")
        Me.B_csvi.UseVisualStyleBackColor = True
        '
        'B_restart
        '
        Me.B_restart.Location = New System.Drawing.Point(482, 36)
        Me.B_restart.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_restart.Name = "B_restart"
        Me.B_restart.Size = New System.Drawing.Size(43, 22)
        Me.B_restart.TabIndex = 16
        Me.B_restart.Text = "再起"
        Me.ToolTip1.SetToolTip(Me.B_restart, "Exact Menuを再起動します")
        Me.B_restart.UseVisualStyleBackColor = True
        '
        'B_cdm
        '
        Me.B_cdm.Location = New System.Drawing.Point(433, 36)
        Me.B_cdm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_cdm.Name = "B_cdm"
        Me.B_cdm.Size = New System.Drawing.Size(43, 22)
        Me.B_cdm.TabIndex = 19
        Me.B_cdm.Text = "複削"
        Me.ToolTip1.SetToolTip(Me.B_cdm, "項目のコピー、移動、削除を行います")
        Me.B_cdm.UseVisualStyleBackColor = True
        '
        'L_mode
        '
        Me.L_mode.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_mode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_mode.Location = New System.Drawing.Point(88, 6)
        Me.L_mode.Name = "L_mode"
        Me.L_mode.Size = New System.Drawing.Size(230, 17)
        Me.L_mode.TabIndex = 10
        Me.L_mode.Text = "Label"
        Me.ToolTip1.SetToolTip(Me.L_mode, "現在のメニューモードを表示しています")
        '
        'L_spath
        '
        Me.L_spath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_spath.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_spath.Location = New System.Drawing.Point(88, 30)
        Me.L_spath.Name = "L_spath"
        Me.L_spath.Size = New System.Drawing.Size(230, 20)
        Me.L_spath.TabIndex = 11
        Me.L_spath.Text = "Label"
        Me.ToolTip1.SetToolTip(Me.L_spath, "現在選択されているメニューのパスを表示しています（モードのMenu Remote Mode、Menu Local M" & _
                "ode等に関係します）")
        '
        'B_help
        '
        Me.B_help.Location = New System.Drawing.Point(335, 9)
        Me.B_help.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_help.Name = "B_help"
        Me.B_help.Size = New System.Drawing.Size(43, 22)
        Me.B_help.TabIndex = 12
        Me.B_help.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.B_help, "ヘルプ")
        Me.B_help.UseVisualStyleBackColor = True
        '
        'B_bunrui
        '
        Me.B_bunrui.Location = New System.Drawing.Point(547, 28)
        Me.B_bunrui.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.B_bunrui.Name = "B_bunrui"
        Me.B_bunrui.Size = New System.Drawing.Size(24, 47)
        Me.B_bunrui.TabIndex = 15
        Me.B_bunrui.Text = "編集"
        Me.ToolTip1.SetToolTip(Me.B_bunrui, "分類名称の編集を行います")
        Me.B_bunrui.UseVisualStyleBackColor = True
        '
        'L_kind
        '
        Me.L_kind.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_kind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_kind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_kind.Location = New System.Drawing.Point(88, 48)
        Me.L_kind.Name = "L_kind"
        Me.L_kind.Size = New System.Drawing.Size(116, 17)
        Me.L_kind.TabIndex = 21
        Me.L_kind.Text = "Label"
        Me.ToolTip1.SetToolTip(Me.L_kind, "現在のメニュー区分を表示しています（Main Menu、またはFlexible Menu）")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "【 現在モード 】"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "【メニューパス 】"
        '
        'LB_bunrui
        '
        Me.LB_bunrui.FormattingEnabled = True
        Me.LB_bunrui.Location = New System.Drawing.Point(577, 6)
        Me.LB_bunrui.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LB_bunrui.Name = "LB_bunrui"
        Me.LB_bunrui.Size = New System.Drawing.Size(151, 69)
        Me.LB_bunrui.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(540, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "分類"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label6.Location = New System.Drawing.Point(755, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 69)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "【メニュー個別表示(編集)】" & Global.Microsoft.VisualBasic.ChrW(12288) & vbCrLf & "設定の検証を行うには、編集ボタンをクリックして設定して下さい。" & vbCrLf & "(一覧表を直接編集する事は" & _
            "お勧め出来ません。)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "【メニュー区分】"
        '
        'DataGrid1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(969, 547)
        Me.Controls.Add(Me.B_fm)
        Me.Controls.Add(Me.B_csvi)
        Me.Controls.Add(Me.B_mm)
        Me.Controls.Add(Me.B_back)
        Me.Controls.Add(Me.L_kind)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.B_cdm)
        Me.Controls.Add(Me.B_restart)
        Me.Controls.Add(Me.B_bunrui)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LB_bunrui)
        Me.Controls.Add(Me.B_help)
        Me.Controls.Add(Me.B_dgsave)
        Me.Controls.Add(Me.L_mode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.B_dread)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.B_edit)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.L_spath)
        Me.Controls.Add(Me.Label6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ShowInTaskbar = False
        Me.Name = "DataGrid1"
        Me.Text = "メニュー全体表示"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents B_dread As System.Windows.Forms.Button
    Friend WithEvents B_dgsave As System.Windows.Forms.Button
    Friend WithEvents sfdCsvFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents B_edit As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents B_csvi As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents L_mode As System.Windows.Forms.Label
    Friend WithEvents L_spath As System.Windows.Forms.Label
    Friend WithEvents B_help As System.Windows.Forms.Button
    Friend WithEvents LB_bunrui As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents B_bunrui As System.Windows.Forms.Button
    Friend WithEvents B_restart As System.Windows.Forms.Button
    Friend WithEvents B_back As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents B_cdm As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents L_kind As System.Windows.Forms.Label
    Friend WithEvents B_fm As System.Windows.Forms.Button
    Friend WithEvents B_mm As System.Windows.Forms.Button
End Class
