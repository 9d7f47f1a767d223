<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_koumoku_mk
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_koumoku_mk))
        Me.Button1 = New System.Windows.Forms.Button
        Me.TB_mnam = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Lb_lbno = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TB_mnai = New System.Windows.Forms.TextBox
        Me.TB_snai = New System.Windows.Forms.TextBox
        Me.TB_snam = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(301, 334)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(58, 30)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "設定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TB_mnam
        '
        Me.TB_mnam.Location = New System.Drawing.Point(46, 29)
        Me.TB_mnam.Name = "TB_mnam"
        Me.TB_mnam.Size = New System.Drawing.Size(285, 20)
        Me.TB_mnam.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ListBox No."
        '
        'Lb_lbno
        '
        Me.Lb_lbno.AutoSize = True
        Me.Lb_lbno.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lb_lbno.Location = New System.Drawing.Point(97, 10)
        Me.Lb_lbno.Name = "Lb_lbno"
        Me.Lb_lbno.Size = New System.Drawing.Size(24, 12)
        Me.Lb_lbno.TabIndex = 3
        Me.Lb_lbno.Text = "No."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 22)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "名称"
        '
        'TB_mnai
        '
        Me.TB_mnai.Location = New System.Drawing.Point(46, 68)
        Me.TB_mnai.Name = "TB_mnai"
        Me.TB_mnai.Size = New System.Drawing.Size(285, 20)
        Me.TB_mnai.TabIndex = 6
        '
        'TB_snai
        '
        Me.TB_snai.Location = New System.Drawing.Point(43, 68)
        Me.TB_snai.Name = "TB_snai"
        Me.TB_snai.Size = New System.Drawing.Size(285, 20)
        Me.TB_snai.TabIndex = 10
        '
        'TB_snam
        '
        Me.TB_snam.Location = New System.Drawing.Point(43, 29)
        Me.TB_snam.Name = "TB_snam"
        Me.TB_snam.Size = New System.Drawing.Size(285, 20)
        Me.TB_snam.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "内容"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TB_mnam)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TB_mnai)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(345, 104)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "現在の内容"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TB_snai)
        Me.GroupBox2.Controls.Add(Me.TB_snam)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 189)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(345, 104)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ドラッグした内容"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 22)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "名称"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "内容"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(58, 308)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(205, 56)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "ドラッグしたデータを修正可能です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "内容の欄は、修正す" & _
            "ると動作しない場合があるので、注意が必要です。"
        '
        'F_koumoku_mk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 377)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Lb_lbno)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ShowInTaskbar = False
        Me.Name = "F_koumoku_mk"
        Me.Text = "メニュー登録_ドラッグ&ドロップ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TB_mnam As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lb_lbno As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TB_mnai As System.Windows.Forms.TextBox
    Friend WithEvents TB_snai As System.Windows.Forms.TextBox
    Friend WithEvents TB_snam As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
