''' <summary>
''' Small topmost help form kept out of the taskbar. Button1, on click or on mere mouse movement,
''' shows F_vup_help and closes this form; Button2 closes it on click, and on mouse movement only
''' while M_main.emenucl_f is true. Every handler except Button2's click ignores errors through On
''' Error Resume Next.
''' </summary>
Public Class F_standard_help

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        F_vup_help.Show()
        Me.Close()

    End Sub

    Private Sub F_standard_help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Me.TopMost = True

        Me.ShowInTaskbar = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button2_MouseMove(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove

        On Error Resume Next

        If M_main.emenucl_f Then Me.Close()
    End Sub

    Private Sub Button1_MouseMove(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove

        On Error Resume Next

        F_vup_help.Show()
        Me.Close()

    End Sub
End Class
