<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_vup_help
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_vup_help))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 300)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "【バージョンアップ実行】の設定方法" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "④　実行ファイルパスに　p　を設定すると、項目をクリックした時に、" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "サーバーのファイルがローカルより新しければローカルへコピーしてから、" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "ローカルのファイルを実行します。（Excelファイルも指定出来ます）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "サーバーが見つからない時は、ローカルのファイルをそのまま実行します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "⑦　VUPメッセージ有り" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　チェックすると、コピーした時にメッセージを表示します。" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "⑧　サーバーパス　　例）\\pc100\exact\soft\tool" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "　　最新のファイルを置くフォルダです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "⑨　ローカルパス　　例）C:\exact\soft\tool" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　コピー先のフォルダです。無い場合は作成します。" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "⑩　実行ファイル名　　例）tool.exe" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "　　⑧、⑨のフォルダの中の、実行するファイル名です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "⑪⑫⑬　コピーファイル1～3" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　　一緒にコピーするファイル名です。（⑧のフォルダの中）" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "　　⑪に　folder　と設定すると、⑧のフォルダごとコピーします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※ファイルの新旧は、更新日時で判断します。"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Button1.Location = New System.Drawing.Point(384, 322)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 29)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "とじる"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'F_vup_help
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 363)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "F_vup_help"
        Me.ShowInTaskbar = False
        Me.Text = "バージョンアップ実行の設定方法　ヘルプ"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
