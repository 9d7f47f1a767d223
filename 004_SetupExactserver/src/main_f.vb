''' <summary>
''' The startup object is main_m, so this form opens only when shown explicitly.
''' </summary>
Public Class main_f

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


    End Sub
End Class
