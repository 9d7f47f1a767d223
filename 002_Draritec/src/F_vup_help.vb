''' <summary>
''' A small always-on-top window that Button1 closes; when emenucl_f is set, merely moving the
''' pointer over Button1 closes it too, with no click needed.
''' </summary>
Public Class F_vup_help

    Private Sub F_vup_help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.TopMost = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        On Error Resume Next
        If emenucl_f Then Me.Close()
    End Sub
End Class
