''' <summary>
''' Main form; the Button1 click handler is empty, so clicking does nothing.
''' </summary>
Public Class main_f

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub
End Class
