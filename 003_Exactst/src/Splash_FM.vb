Public Class Splash_FM

    Private Sub Splash_FM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each failing statement is skipped, so the splash still shows with whatever labels were
        ' set.
        On Error Resume Next


        Me.ShowInTaskbar = False
        If My.Application.Info.Title <> "" Then
            Label1.Text = "Exact Menu Startup"
        Else
            'タイトルが取得できない場合は、アセンブリ名を表示する
            Label1.Text = System.IO.Path.GetFileNameWithoutExtension( _
                My.Application.Info.AssemblyName)
        End If

        Label2.Text = "Ver. " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() + "(" & My.Application.Info.Title & ")"
        Label3.Text = My.Application.Info.Copyright
        'フォームをすぐに表示するため
        System.Windows.Forms.Application.DoEvents()
        Me.TopMost = True
    End Sub

End Class
