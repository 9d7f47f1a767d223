''' <summary>
''' Builds a topmost menu of ten list boxes in two rows of five, each with a caption label above it,
''' filled from Fkoumoku_dl/Fbunrui_dl in local mode or Fkoumoku_d/Fbunrui_d otherwise. The controls
''' are created in code at load, before the stored close-after-choice setting is read into CheckBox1
''' and fmenu_oc. Hovering an item selects it, shows its numbers and memo, and sets an icon.
''' Clicking an item either opens F_qm_edit or runs link_exe. Dropping a file on a list hands its
''' path and list digit to F_koumoku_mk.
''' </summary>
Public Class F_fmenu


    ''' <summary>
    ''' Layout sizes in pixels: list height, list and column width, top offset of the first row, and
    ''' gap between rows.
    ''' </summary>
    Public Const LB_TATE = 270
    Public Const LB_YOKO = 200
    Public Const TATE_SPU = 90
    Public Const TATE_SPM = 30
    ''' <summary>
    ''' Highest index rather than a count, so ReDim (kosu) gives ten elements, 0 through 9.
    ''' </summary>
    Public Const kosu = 9

    Dim dim_listboxs() As ListBox
    Dim dim_labels() As Label

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.ShowInTaskbar = False
        Me.TopMost = True
        fmenu_main()
        ' An empty stored value means the setting was never saved, so closing after a choice
        ' defaults to on.
        If geti("fmenu_oc") = "" Then
            fmenu_oc = True
        Else
            fmenu_oc = geti("fmenu_oc")
        End If
        CheckBox1.Checked = fmenu_oc
        Call e_status_put()
    End Sub

    Private Sub Form_User_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        On Error Resume Next
        Call exe_no(True, False)
        Call exe_no(False, False)
    End Sub

    Sub fmenu_main()
        On Error Resume Next
        Call listbox_make()
        Call label_make()
    End Sub

    Sub listbox_make()
        On Error Resume Next
        ' Column XX gives x = XX*200, and after z = 4 the row moves down by 270+30, so for example
        ' z = 7 lands at (400, 390).
        ReDim dim_listboxs(kosu)

        Me.SuspendLayout()
        Dim z, Y As Integer
        Dim x As Integer = TATE_SPU
        Dim XX As Integer = 0
        For z = 0 To UBound(dim_listboxs)
            dim_listboxs(z) = New ListBox
            ' The trailing digit of this name is parsed back by the click, drag and hover handlers
            ' to find the list number.
            dim_listboxs(z).Name = "listbox" & z.ToString
            dim_listboxs(z).Text = z.ToString
            dim_listboxs(z).Size = New Size(LB_YOKO, LB_TATE)
            dim_listboxs(z).Location = New Point(XX * LB_YOKO, x)
            dim_listboxs(z).AllowDrop = True

            AddHandler dim_listboxs(z).Click, AddressOf dim_listboxs_Click
            AddHandler dim_listboxs(z).DragDrop, AddressOf dim_listboxs_DragDrop
            AddHandler dim_listboxs(z).DragEnter, AddressOf dim_listboxs_DragEnter
            AddHandler dim_listboxs(z).MouseMove, AddressOf dim_listboxs_MouseMove

            With dim_listboxs(z)
                If local_mode = True Then
                    For Y = 0 To 19
                        If Fkoumoku_dl(z, Y, 0) <> "" Then
                            .Items.Add(Fkoumoku_dl(z, Y, 0))
                        Else
                            .Items.Add(" ")
                        End If
                    Next
                Else
                    For Y = 0 To 19
                        If Fkoumoku_d(z, Y, 0) <> "" Then
                            .Items.Add(Fkoumoku_d(z, Y, 0))
                        Else
                            .Items.Add(" ")
                        End If
                    Next
                End If
            End With
            If z = 4 Then
                x = x + LB_TATE + TATE_SPM
                XX = 0
            Else
                XX = XX + 1
            End If
        Next
        Me.Controls.AddRange(dim_listboxs)
        Me.ResumeLayout(False)
    End Sub

    Public Sub label_make()
        On Error GoTo E_RR
        ReDim dim_labels(kosu)
        Me.SuspendLayout()
        Dim z As Integer
        Dim x As Integer
        Dim XX As Integer
        ' Labels sit 20 pixels above their lists, at y 70 and 370, in the same 200-pixel columns.
        XX = 70
        x = 0
        With Me
            Dim str_w As String
            For z = 0 To UBound(dim_labels)
                dim_labels(z) = New Label
                dim_labels(z).Name = "label" & z.ToString
                dim_labels(z).Text = z.ToString()
                dim_labels(z).Font = New System.Drawing.Font("ＭＳ ゴシック", 9, FontStyle.Bold)
                dim_labels(z).Location = New Point(x * LB_YOKO, XX)
                dim_labels(z).Width = 170
                If local_mode = True Then
                    str_w = STRING_BYTE(Fbunrui_dl(z), 20)
                Else
                    str_w = STRING_BYTE(Fbunrui_d(z), 20)
                End If
                dim_labels(z).Text = str_w
                If z = 4 Then
                    XX = XX + LB_TATE + TATE_SPM
                    x = 0
                Else
                    x = x + 1
                End If
            Next
            .Controls.AddRange(dim_labels)
            .ResumeLayout(False)
        End With
        Exit Sub
E_RR:
        On Error Resume Next
    End Sub

    Private Sub dim_listboxs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' Right(..., 1) takes one character, which works only because list numbers stay single
        ' digits.
        Dim sendName As String = Microsoft.VisualBasic.Right(CType(sender, System.Windows.Forms.ListBox).Name, 1)
        With sender
            If .SelectedIndex <> -1 Then
                ' Close does not stop this handler, so the edit form or link still runs after the
                ' menu closes.
                If CheckBox1.Checked Then Me.Close()
                If c_key_pub Then
                    qm_edit0 = 2
                    qm_edit3 = sendName
                    qm_edit4 = .SelectedIndex
                    F_qm_edit.Show()
                Else
                    Call link_exe(2, sendName, .SelectedIndex)
                End If
            End If
        End With
    End Sub

    Private Sub dim_listboxs_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        On Error GoTo L_ERR
        Dim num As Integer
        Dim i As Integer
        Dim s_pos As String
        s_pos = CType(sender, System.Windows.Forms.ListBox).Name
        ' Skips the seven characters of the "listbox" prefix, so "listbox7" gives num 7, converted
        ' implicitly from the string.
        Dim pos As Integer = "Listbox".Length
        num = s_pos.Substring(pos, s_pos.Length - pos)
        ' Over empty space IndexFromPoint returns -1, SetSelected then raises, and the jump to
        ' L_ERR leaves every list cleared.
        Dim KT As Integer = CType(sender, System.Windows.Forms.ListBox).IndexFromPoint(e.Location)
        Dim i_num As String
        Dim w_str As String


        ' All ten lists are cleared first so only the hovered item appears selected across the
        ' whole menu.
        For i = 0 To kosu
            dim_listboxs(i).ClearSelected()
        Next
        CType(sender, System.Windows.Forms.ListBox).SetSelected(KT, True)

        ' Item number is list*100 + row, and PadLeft keeps three digits: list 0 row 5 gives "005",
        ' list 3 row 5 gives "305".
        i_num = num * 100 + KT
        If local_mode = True Then
            If Fkoumoku_dl(num, KT, 1) = "" Then
                w_str = ""
            Else
                w_str = Fkoumoku_dl(num, KT, 1)
            End If
        Else
            If Fkoumoku_d(num, KT, 1) = "" Then
                w_str = ""
            Else
                w_str = Fkoumoku_d(num, KT, 1)
            End If
        End If
        Lb_mhelp.Text = "分類No.= " & num & "    項目No.= " & i_num.PadLeft(3, "0"c) & "      メモ :　" & w_str

        If local_mode = True Then
            ' The first argument is True only outside local mode, matching which data set the item
            ' came from.
            Call icon_setf(False, num, KT)
        Else
            Call icon_setf(True, num, KT)
        End If
        Exit Sub
L_ERR:
        On Error Resume Next
    End Sub

    Sub control_serch()
        On Error Resume Next
        Dim ctls As Control() = GetAllControls(Me)
        Dim ctl As Control
        For Each ctl In ctls
        Next ctl
    End Sub

    ''' <summary>
    ''' コントロール内のすべてのコントロールを取得する
    ''' </summary>
    ''' <param name="top">基点とするコントロール</param>
    Public Function GetAllControls(ByVal top As Control) As Control()
        On Error Resume Next
        Dim controls As New System.Collections.ArrayList
        Dim ctl As Control
        For Each ctl In top.Controls
            controls.Add(ctl)
            controls.AddRange(GetAllControls(ctl))
        Next ctl
        Return CType(controls.ToArray(GetType(Control)), Control())
    End Function

    Private Sub dim_listboxs_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        On Error Resume Next
        Dim sendName As String = Microsoft.VisualBasic.Right(CType(sender, System.Windows.Forms.ListBox).Name, 1)
        ' Only the first dropped file is used; its path and the target list digit go to
        ' F_koumoku_mk through dd_fn and dd_fk.
        Dim s() As String = e.Data.GetData(DataFormats.FileDrop, False)
        Me.TopMost = True
        MsgBox(s(0).ToString() & "  " & sendName)
        ' After the message box the form is left not topmost, unlike the True set at load.
        Me.TopMost = False
        dd_fk = sendName
        dd_fn = s(0).ToString

        F_koumoku_mk.Show()
    End Sub

    Private Sub dim_listboxs_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        On Error Resume Next
        ' Non-file data leaves the effect at None, so DragDrop is never raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        ' Saved for later loads and also kept in fmenu_oc for the rest of this session.
        puti("fmenu_oc", CheckBox1.Checked)
        fmenu_oc = CheckBox1.Checked
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' The menu closes as soon as the pointer passes over this button, without a click.
    ''' </summary>
    Private Sub Button1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' Cleared before showing F_fm_msg because its Load uses flexm_f to hide its checkbox.
        flexm_f = False
        F_fm_msg.Show()
    End Sub

    Private Sub PB_icon_Click(sender As System.Object, e As System.EventArgs) Handles PB_icon.Click

    End Sub
End Class
