''' <summary>
''' Shows a topmost message form that closes when its button is clicked, or when the mouse merely
''' moves over the button while emenucl_f is set. Its checkbox is visible only when flexm_f is true,
''' and each change is saved under the "fm_msg" key through puti.
''' </summary>
Public Class F_fm_msg
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub Button1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        On Error Resume Next
        If emenucl_f Then Me.Close()
    End Sub

    Private Sub F_fm_msg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
        CheckBox1.Visible = flexm_f
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        puti("fm_msg", CheckBox1.Checked)
    End Sub
End Class
