' Shows the program's message boxes through shared module variables. A caller sets Emsg_t, Eb_num
' and optionally Etitle_n and Exact_mbs, calls Exact_msgbox, then reads the pressed button from
' Exact_msg. Exact_mbs chooses between the custom F_msgb form and a standard MessageBox built by
' nomal_msgbox. After every call para_clear resets the inputs, so each message must set them again
' before the next call.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices


Module M_msgb
    Public Etitle_n As String
    Public Eb_num, Eb_pos, Eb_num_r As Integer
    Public Eb_n1, Eb_n2, Eb_n3 As String
    Public Emsg_t As String
    Public Exact_mbs As Boolean
    ''' <summary>
    ''' Button result read by callers: 1 for OK or Yes, 2 for No, 3 for Cancel. para_clear does not
    ''' reset it, so it keeps its last value between calls.
    ''' </summary>
    Public Exact_msg As Integer
    Public cl_stop As Boolean

    'F_msgb.timer1.enabled デフォルトは500msに設定　フォーム上では100msに設定
    Public Eb_tim As Integer
    Public Const Eb_timd As Integer = 500
    Public Const Eb_tim_max As Integer = 5000
    Public Const Eb_tim_min As Integer = 50
    Public button_enable As Integer

    Public Sub Exact_msgbox()

        On Error GoTo err1

        Eb_num_r = 0

        If Exact_mbs = False Then

            Dim EM_frm As F_msgb
            EM_frm = New F_msgb
            ' Any other dialog result leaves Exact_msg at its previous value.
            Select Case EM_frm.ShowDialog

                Case System.Windows.Forms.DialogResult.OK
                    Exact_msg = 1

                Case System.Windows.Forms.DialogResult.No
                    Exact_msg = 2

                Case System.Windows.Forms.DialogResult.Cancel
                    Exact_msg = 3

            End Select

        Else

            Call nomal_msgbox()

        End If

        ' Inputs are reset on both the normal path and the error path, so a failed display does
        ' not carry its text into the next message.
        Call para_clear()

        Exit Sub

err1:
        On Error Resume Next

        Call para_clear()

        Eb_num_r = 0

    End Sub

    Public Sub nomal_msgbox()

        On Error GoTo Msgbox_err1

        Dim act_t As String
        Dim md1 As System.Windows.Forms.DialogResult
        Dim md2 As System.Windows.Forms.DialogResult
        ' Commas in Emsg_t act as line breaks. For example, "Disk full,Retry?" becomes "Disk full"
        ' and "Retry?" on two lines, each followed by CRLF. A message therefore cannot show a
        ' literal comma.
        Dim sa() As String = (Emsg_t.Split(","))
        Dim i As Integer

        act_t = Nothing
        Dim text_t As String = Nothing

        For i = 0 To UBound(sa)

            text_t = text_t & sa(i) & vbCrLf

        Next

        If Etitle_n = "" Then

            act_t = "Exact Msgbox"

        Else

            act_t = Etitle_n

        End If

        ' Eb_num 1 shows an OK box only and leaves Exact_msg unchanged. Values 2 and 3 make No the
        ' default button. Any other value shows nothing.
        Select Case Eb_num

            Case 1

                MessageBox.Show(text_t, act_t)
                Exit Sub

            Case 2


                md1 = MessageBox.Show(text_t, act_t, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, _
                 MessageBoxDefaultButton.Button2)

                If md1 = System.Windows.Forms.DialogResult.Yes Then
                    Exact_msg = 1
                    Console.WriteLine("「はい」が選択されました")
                ElseIf md1 = System.Windows.Forms.DialogResult.No Then
                    Exact_msg = 2
                    Console.WriteLine("「いいえ」が選択されました")
                End If

                Exit Sub

            Case 3

                md2 = MessageBox.Show(text_t, act_t, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, _
                   MessageBoxDefaultButton.Button2)

                If md2 = System.Windows.Forms.DialogResult.Yes Then
                    Exact_msg = 1
                    Console.WriteLine("「はい」が選択されました")
                ElseIf md2 = System.Windows.Forms.DialogResult.No Then
                    Exact_msg = 2
                    Console.WriteLine("「いいえ」が選択されました")
                ElseIf md2 = System.Windows.Forms.DialogResult.Cancel Then
                    Exact_msg = 3
                    Console.WriteLine("「キャンセル」が選択されました")
                End If

                Exit Sub

        End Select

        Exit Sub

Msgbox_err1:
        On Error Resume Next

    End Sub

    Public Sub para_clear()

        On Error Resume Next

        Exact_mbs = False
        Etitle_n = ""
        ' Eb_num returns to 1, so a caller who sets only Emsg_t gets a plain OK box.
        Eb_num = 1
        Eb_n1 = ""
        Eb_n2 = ""
        Eb_n3 = ""
        Emsg_t = ""

    End Sub
End Module
