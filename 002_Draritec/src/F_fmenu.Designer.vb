<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_fmenu
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_fmenu))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Lb_mhelp = New System.Windows.Forms.Label()
        Me.L_mmode = New System.Windows.Forms.Label()
        Me.L_spath = New System.Windows.Forms.Label()
        Me.PB_icon = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.PB_icon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(791, 10)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(181, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "実行後メニューを自動的に閉じる"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Button1.Location = New System.Drawing.Point(842, 689)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(149, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "とじる (Clickless)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Lb_mhelp
        '
        Me.Lb_mhelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_mhelp.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Lb_mhelp.Location = New System.Drawing.Point(46, 46)
        Me.Lb_mhelp.Name = "Lb_mhelp"
        Me.Lb_mhelp.Size = New System.Drawing.Size(924, 20)
        Me.Lb_mhelp.TabIndex = 2
        Me.Lb_mhelp.Text = "***"
        '
        'L_mmode
        '
        Me.L_mmode.AutoSize = True
        Me.L_mmode.Location = New System.Drawing.Point(12, 6)
        Me.L_mmode.Name = "L_mmode"
        Me.L_mmode.Size = New System.Drawing.Size(19, 13)
        Me.L_mmode.TabIndex = 4
        Me.L_mmode.Text = "***"
        '
        'L_spath
        '
        Me.L_spath.AutoSize = True
        Me.L_spath.Location = New System.Drawing.Point(12, 19)
        Me.L_spath.Name = "L_spath"
        Me.L_spath.Size = New System.Drawing.Size(19, 13)
        Me.L_spath.TabIndex = 5
        Me.L_spath.Text = "***"
        '
        'PB_icon
        '
        Me.PB_icon.Location = New System.Drawing.Point(12, 44)
        Me.PB_icon.Name = "PB_icon"
        Me.PB_icon.Size = New System.Drawing.Size(28, 21)
        Me.PB_icon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB_icon.TabIndex = 3
        Me.PB_icon.TabStop = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(759, 689)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(66, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Help"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'F_fmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 724)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.L_spath)
        Me.Controls.Add(Me.L_mmode)
        Me.Controls.Add(Me.PB_icon)
        Me.Controls.Add(Me.Lb_mhelp)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ShowInTaskbar = False
        Me.Name = "Form_User"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Flexible Menu"
        CType(Me.PB_icon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Lb_mhelp As System.Windows.Forms.Label
    Friend WithEvents PB_icon As System.Windows.Forms.PictureBox
    Friend WithEvents L_mmode As System.Windows.Forms.Label
    Friend WithEvents L_spath As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button

End Class
