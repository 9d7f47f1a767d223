<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_qm_edit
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
        Me.components = New System.ComponentModel.Container()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.L_qm_edit3 = New System.Windows.Forms.Label()
        Me.L_qm_edit4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.L_m_kubun = New System.Windows.Forms.Label()
        Me.T_para0 = New System.Windows.Forms.TextBox()
        Me.T_para3 = New System.Windows.Forms.TextBox()
        Me.T_para7 = New System.Windows.Forms.TextBox()
        Me.T_para8 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.T_para9 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.B_f_open8 = New System.Windows.Forms.Button()
        Me.B_f_open7 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.B_f_open3 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.B_reboot = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_direct_ed = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.SuspendLayout
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(55, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "分類 No.  ："
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(55, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "項目 No. ："
        '
        'L_qm_edit3
        '
        Me.L_qm_edit3.AutoSize = true
        Me.L_qm_edit3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.L_qm_edit3.Location = New System.Drawing.Point(138, 78)
        Me.L_qm_edit3.Name = "L_qm_edit3"
        Me.L_qm_edit3.Size = New System.Drawing.Size(23, 12)
        Me.L_qm_edit3.TabIndex = 0
        Me.L_qm_edit3.Text = "***"
        '
        'L_qm_edit4
        '
        Me.L_qm_edit4.AutoSize = true
        Me.L_qm_edit4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.L_qm_edit4.Location = New System.Drawing.Point(138, 105)
        Me.L_qm_edit4.Name = "L_qm_edit4"
        Me.L_qm_edit4.Size = New System.Drawing.Size(23, 12)
        Me.L_qm_edit4.TabIndex = 0
        Me.L_qm_edit4.Text = "***"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 32)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "メニュー区分" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"(Main or Function) ："
        '
        'L_m_kubun
        '
        Me.L_m_kubun.AutoSize = true
        Me.L_m_kubun.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.L_m_kubun.Location = New System.Drawing.Point(135, 32)
        Me.L_m_kubun.Name = "L_m_kubun"
        Me.L_m_kubun.Size = New System.Drawing.Size(23, 12)
        Me.L_m_kubun.TabIndex = 0
        Me.L_m_kubun.Text = "***"
        '
        'T_para0
        '
        Me.T_para0.Location = New System.Drawing.Point(159, 30)
        Me.T_para0.Name = "T_para0"
        Me.T_para0.Size = New System.Drawing.Size(365, 19)
        Me.T_para0.TabIndex = 2
        '
        'T_para3
        '
        Me.T_para3.Location = New System.Drawing.Point(159, 84)
        Me.T_para3.Name = "T_para3"
        Me.T_para3.Size = New System.Drawing.Size(365, 19)
        Me.T_para3.TabIndex = 3
        '
        'T_para7
        '
        Me.T_para7.Location = New System.Drawing.Point(132, 47)
        Me.T_para7.Name = "T_para7"
        Me.T_para7.Size = New System.Drawing.Size(366, 19)
        Me.T_para7.TabIndex = 4
        '
        'T_para8
        '
        Me.T_para8.Location = New System.Drawing.Point(132, 104)
        Me.T_para8.Name = "T_para8"
        Me.T_para8.Size = New System.Drawing.Size(366, 19)
        Me.T_para8.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(47, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "項目名(P0) ："
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(47, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "実行ファイルパス(P3) ："
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(20, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "サーバーパス(P7) ："
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 42)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "ローカルパス(P8)" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"(実行ファイルパス) ："
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Location = New System.Drawing.Point(22, 165)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "実行ファイル名(P9) ："
        '
        'T_para9
        '
        Me.T_para9.Location = New System.Drawing.Point(132, 162)
        Me.T_para9.Name = "T_para9"
        Me.T_para9.Size = New System.Drawing.Size(366, 19)
        Me.T_para9.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox1.Controls.Add(Me.B_f_open8)
        Me.GroupBox1.Controls.Add(Me.B_f_open7)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.T_para8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.T_para9)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.T_para7)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 141)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(579, 206)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "自動バージョンアップ モード専用"
        '
        'B_f_open8
        '
        Me.B_f_open8.Location = New System.Drawing.Point(504, 93)
        Me.B_f_open8.Name = "B_f_open8"
        Me.B_f_open8.Size = New System.Drawing.Size(60, 30)
        Me.B_f_open8.TabIndex = 8
        Me.B_f_open8.Text = "フォルダ開"
        Me.B_f_open8.UseVisualStyleBackColor = true
        '
        'B_f_open7
        '
        Me.B_f_open7.Location = New System.Drawing.Point(504, 36)
        Me.B_f_open7.Name = "B_f_open7"
        Me.B_f_open7.Size = New System.Drawing.Size(60, 30)
        Me.B_f_open7.TabIndex = 8
        Me.B_f_open7.Text = "フォルダ開"
        Me.B_f_open7.UseVisualStyleBackColor = true
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label12.Location = New System.Drawing.Point(157, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(169, 11)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "内容がPは、自動バージョンアップモード"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label13.Location = New System.Drawing.Point(156, 353)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(305, 60)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "テキスト内容は、編集してもデータには反映されません。" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"メニューより【モード設定　メニュー編集】を選択す"& _ 
            "る。" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"または、左の【直編集】を利用下さい。"
        '
        'B_f_open3
        '
        Me.B_f_open3.Location = New System.Drawing.Point(530, 73)
        Me.B_f_open3.Name = "B_f_open3"
        Me.B_f_open3.Size = New System.Drawing.Size(60, 30)
        Me.B_f_open3.TabIndex = 8
        Me.B_f_open3.Text = "フォルダ開"
        Me.B_f_open3.UseVisualStyleBackColor = true
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.B_f_open3)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.T_para0)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.T_para3)
        Me.GroupBox2.Location = New System.Drawing.Point(281, 23)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(628, 413)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "詳細情報"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.L_m_kubun)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.L_qm_edit4)
        Me.GroupBox3.Controls.Add(Me.L_qm_edit3)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 23)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(263, 171)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "メイン情報"
        '
        'B_reboot
        '
        Me.B_reboot.Location = New System.Drawing.Point(30, 326)
        Me.B_reboot.Name = "B_reboot"
        Me.B_reboot.Size = New System.Drawing.Size(111, 43)
        Me.B_reboot.TabIndex = 10
        Me.B_reboot.Text = "Exact Menu再起動" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"(このパソコン)"
        Me.ToolTip1.SetToolTip(Me.B_reboot, "このパソコンのExact Menuを再起動します。")
        Me.B_reboot.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(28, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 40)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "メニュー編集後は再起動する必要があります。"
        '
        'ToolTip1
        '
        '
        'B_direct_ed
        '
        Me.B_direct_ed.Location = New System.Drawing.Point(30, 268)
        Me.B_direct_ed.Name = "B_direct_ed"
        Me.B_direct_ed.Size = New System.Drawing.Size(111, 43)
        Me.B_direct_ed.TabIndex = 13
        Me.B_direct_ed.Text = "直編集"
        Me.ToolTip1.SetToolTip(Me.B_direct_ed, "基本は、【直編集】ではなく、メニューより【モード設定　メニュー編集】を選択して編集して下さい。")
        Me.B_direct_ed.UseVisualStyleBackColor = true
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(30, 390)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(111, 43)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Exact Menu再起動" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(全パソコン)"
        Me.ToolTip1.SetToolTip(Me.Button1, "全てのパソコンのExact Menuを再起動します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "但し、セキュリティ、アンチウィルスソフトによ" & _
                "り実行出来ない場合もあります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.Button1.UseVisualStyleBackColor = true
        Me.Button1.Visible = false
        '
        'F_qm_edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(919, 445)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.B_direct_ed)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.B_reboot)
        Me.Name = "F_qm_edit"
        Me.Text = "Quick Menu"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents L_qm_edit3 As System.Windows.Forms.Label
    Friend WithEvents L_qm_edit4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents L_m_kubun As System.Windows.Forms.Label
    Friend WithEvents T_para0 As System.Windows.Forms.TextBox
    Friend WithEvents T_para3 As System.Windows.Forms.TextBox
    Friend WithEvents T_para7 As System.Windows.Forms.TextBox
    Friend WithEvents T_para8 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents T_para9 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents B_f_open8 As System.Windows.Forms.Button
    Friend WithEvents B_f_open7 As System.Windows.Forms.Button
    Friend WithEvents B_f_open3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents B_reboot As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents B_direct_ed As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
