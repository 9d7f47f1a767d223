<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_bunruiset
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_bunruiset))
        Me.LB_bunrui = New System.Windows.Forms.ListBox
        Me.TB_sel = New System.Windows.Forms.TextBox
        Me.B_set = New System.Windows.Forms.Button
        Me.B_save = New System.Windows.Forms.Button
        Me.L_menu_sel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.L_path = New System.Windows.Forms.Label
        Me.B_ini = New System.Windows.Forms.Button
        Me.B_can = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'LB_bunrui
        '
        Me.LB_bunrui.FormattingEnabled = True
        Me.LB_bunrui.Location = New System.Drawing.Point(15, 65)
        Me.LB_bunrui.Name = "LB_bunrui"
        Me.LB_bunrui.Size = New System.Drawing.Size(243, 160)
        Me.LB_bunrui.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.LB_bunrui, "編集する項目を選択して下さい")
        '
        'TB_sel
        '
        Me.TB_sel.Location = New System.Drawing.Point(15, 231)
        Me.TB_sel.Name = "TB_sel"
        Me.TB_sel.Size = New System.Drawing.Size(195, 20)
        Me.TB_sel.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.TB_sel, "分類名を編集します")
        '
        'B_set
        '
        Me.B_set.Location = New System.Drawing.Point(218, 231)
        Me.B_set.Name = "B_set"
        Me.B_set.Size = New System.Drawing.Size(40, 24)
        Me.B_set.TabIndex = 16
        Me.B_set.Text = "設定"
        Me.ToolTip1.SetToolTip(Me.B_set, "編集した内容を分類名に反映します")
        Me.B_set.UseVisualStyleBackColor = True
        '
        'B_save
        '
        Me.B_save.Location = New System.Drawing.Point(187, 274)
        Me.B_save.Name = "B_save"
        Me.B_save.Size = New System.Drawing.Size(71, 26)
        Me.B_save.TabIndex = 17
        Me.B_save.Text = "保存"
        Me.ToolTip1.SetToolTip(Me.B_save, "分類名をファイル保存します")
        Me.B_save.UseVisualStyleBackColor = True
        '
        'L_menu_sel
        '
        Me.L_menu_sel.AutoSize = True
        Me.L_menu_sel.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.L_menu_sel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_menu_sel.ForeColor = System.Drawing.SystemColors.Desktop
        Me.L_menu_sel.Location = New System.Drawing.Point(35, 33)
        Me.L_menu_sel.Name = "L_menu_sel"
        Me.L_menu_sel.Size = New System.Drawing.Size(49, 16)
        Me.L_menu_sel.TabIndex = 18
        Me.L_menu_sel.Text = "Label1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "現在選択されているメニューファイル"
        '
        'L_path
        '
        Me.L_path.AutoSize = True
        Me.L_path.Location = New System.Drawing.Point(35, 49)
        Me.L_path.Name = "L_path"
        Me.L_path.Size = New System.Drawing.Size(39, 13)
        Me.L_path.TabIndex = 20
        Me.L_path.Text = "Label2"
        '
        'B_ini
        '
        Me.B_ini.Location = New System.Drawing.Point(15, 274)
        Me.B_ini.Name = "B_ini"
        Me.B_ini.Size = New System.Drawing.Size(59, 26)
        Me.B_ini.TabIndex = 21
        Me.B_ini.Text = "初期化"
        Me.ToolTip1.SetToolTip(Me.B_ini, "現在のデータは全て初期化してファイルに書き込みます")
        Me.B_ini.UseVisualStyleBackColor = True
        '
        'B_can
        '
        Me.B_can.Location = New System.Drawing.Point(112, 274)
        Me.B_can.Name = "B_can"
        Me.B_can.Size = New System.Drawing.Size(71, 26)
        Me.B_can.TabIndex = 22
        Me.B_can.Text = "キャンセル"
        Me.ToolTip1.SetToolTip(Me.B_can, "編集内容を破棄します")
        Me.B_can.UseVisualStyleBackColor = True
        '
        'F_bunruiset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(275, 313)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_can)
        Me.Controls.Add(Me.B_ini)
        Me.Controls.Add(Me.L_path)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.L_menu_sel)
        Me.Controls.Add(Me.B_save)
        Me.Controls.Add(Me.B_set)
        Me.Controls.Add(Me.TB_sel)
        Me.Controls.Add(Me.LB_bunrui)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ShowInTaskbar = False
        Me.Name = "F_bunruiset"
        Me.Text = "分類名編集"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LB_bunrui As System.Windows.Forms.ListBox
    Friend WithEvents TB_sel As System.Windows.Forms.TextBox
    Friend WithEvents B_set As System.Windows.Forms.Button
    Friend WithEvents B_save As System.Windows.Forms.Button
    Friend WithEvents L_menu_sel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_path As System.Windows.Forms.Label
    Friend WithEvents B_ini As System.Windows.Forms.Button
    Friend WithEvents B_can As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
