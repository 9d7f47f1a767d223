''' <summary>
''' Shows err_msg1 in a topmost window and sets the shared flag f_msg_f to True once it closes;
''' Button1 closes the form on a click, and also as soon as the pointer moves over it.
''' </summary>
Public Class F_msg
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub F_msg_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        f_msg_f = True
    End Sub

    Private Sub F_msg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
        L_msg.Text = err_msg1
    End Sub

    Private Sub Button1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        Me.Close()
    End Sub
End Class
