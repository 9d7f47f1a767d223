' A small window that stays on top and out of the taskbar, with two buttons: Button1 opens
' F_menu_edit and closes this form, and Button2 only closes it.
Option Explicit On
Option Strict Off
Public Class F_main_help

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        F_menu_edit.Show()
        Me.Close()
    End Sub
    Private Sub F_main_help_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.TopMost = True
        Me.ShowInTaskbar = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moving the pointer over Button2 closes the form when the shared emenucl_f flag is True, with
    ''' no click needed.
    ''' </summary>
    Private Sub Button2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove
        On Error Resume Next
        If emenucl_f = True Then
            Me.Close()
        End If
    End Sub
End Class
