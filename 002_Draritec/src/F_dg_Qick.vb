''' <summary>
''' Lets the user copy, move or clear one row of the F_DataGrid1 grid by row number. A timer watches
''' the grid's current row dg_rown and assigns it as source or destination depending on RB_from. It
''' shows that row's cells in the labels and, for a source, caches them in d_tmp. The execute button
''' checks the choice with chk_p and can confirm through M_msgb. It then writes d_tmp into the
''' destination row with B_mset, blanks the source row with delete_data, or does both. Because
''' copies come from d_tmp, the source must be picked from the grid before executing, and combo
''' index n always stands for grid row n.
''' </summary>
Public Class F_dg_Qick
    ''' <summary>
    ''' Last grid row handled by Timer1_Tick; it starts at 0, so a grid already on row 0 when the
    ''' form opens is not picked up until the row changes.
    ''' </summary>
    Public dg_rown_m As Integer
    ''' <summary>
    ''' Cells of the chosen source row, indexed by grid column; only 1, 2, 4, 5 and 7 to 13 are
    ''' filled and read, and they keep the values from the last source pick rather than the grid's
    ''' current state.
    ''' </summary>
    Public d_tmp(15) As String
    ''' <summary>
    ''' Grid row of the source as set by the timer; move and delete clear this row.
    ''' </summary>
    Public moto_no As Integer
    ''' <summary>
    ''' Source and destination item names from column 1, used only in the confirmation text.
    ''' </summary>
    Public moto_na As String
    Public saki_no As Integer
    Public saki_na As String

    Private Sub F_dg_Qick_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The form stays on top while the user clicks rows in F_DataGrid1, which the timer reads.
        F_menu_edit.Close()
        TopMost = True
        CBox_ladd()
    End Sub

    Public Sub CBox_ladd()
        On Error GoTo L0
        Dim a, b As Integer
        Dim nn As String
        ' Builds 200 entries, 20 per hundred block, as a*100+b padded to three digits: index 0 is
        ' "001", index 19 is "020", index 20 is "101" and index 199 is "920". The list index, not
        ' the label, matches the grid row, so row 25 shows as "106".
        For a = 0 To 9
            For b = 1 To 20
                nn = a * 100 + b
                nn = nn.PadLeft(3, "0")
                CB_from.Items.Add(nn)
                CB_to.Items.Add(nn)

            Next
        Next
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    Private Sub B_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_close.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub B_ex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ex.Click
        On Error GoTo L0
        ' A failed check shows a one-button message and stops without changing the grid.
        If chk_p() = False Then
            M_msgb.Emsg_t = "元と先の項目を選択して下さい。"
            M_msgb.Exact_mbs = Not emenucl_f
            M_msgb.Eb_num = 1
            M_msgb.Exact_msgbox()
            Exit Sub
        End If
        ' Checking CB_msg skips every confirmation; each prompt has two buttons, and an Exact_msg
        ' of 2 cancels the whole operation.
        If CB_msg.Checked = False Then
            Dim sMsg As String
            If RB_copy.Checked Then
                sMsg = "項目複写します。" & vbCrLf & vbCrLf & _
                    "【複写元　No.= " & no_conv(CB_from.SelectedIndex) & _
                    "   項目名= " & moto_na & _
                    "】" & vbCrLf & _
                    "【複写先　No.= " & no_conv(CB_to.SelectedIndex) & _
                    "   項目名= " & saki_na & _
                    "】" & vbCrLf & _
                    vbCrLf & _
                    "よろしいですか？"
                M_msgb.Emsg_t = sMsg
                M_msgb.Exact_mbs = Not emenucl_f
                M_msgb.Eb_num = 2
                M_msgb.Exact_msgbox()
                If M_msgb.Exact_msg = 2 Then Exit Sub
            End If
            If RB_move.Checked Then
                sMsg = "項目移動します。" & vbCrLf & vbCrLf & _
                    "【移動元　No.= " & no_conv(CB_from.SelectedIndex) & _
                    "   項目名= " & moto_na & _
                "】" & vbCrLf & _
                    "【複写先　No.= " & no_conv(CB_to.SelectedIndex) & _
                    "   項目名= " & saki_na & _
                "】" & vbCrLf & _
                    vbCrLf & _
                    "よろしいですか？"
                M_msgb.Emsg_t = sMsg
                M_msgb.Exact_mbs = Not emenucl_f
                M_msgb.Eb_num = 2
                M_msgb.Exact_msgbox()
                If M_msgb.Exact_msg = 2 Then Exit Sub
            End If


            If RB_del.Checked Then
                sMsg = "項目削除します。" & vbCrLf & vbCrLf & _
                    "【削除　No.= " & no_conv(CB_from.SelectedIndex) & _
                    "   項目名= " & moto_na & _
               "】" & vbCrLf & _
                    vbCrLf & _
                    "よろしいですか？"
                M_msgb.Emsg_t = sMsg
                M_msgb.Exact_mbs = Not emenucl_f
                M_msgb.Eb_num = 2
                M_msgb.Exact_msgbox()
                If M_msgb.Exact_msg = 2 Then Exit Sub
            End If
        End If
        ' For a move, the destination is written from d_tmp first and the source row moto_no is
        ' blanked after, so the copied values come from the cache and are not lost by the
        ' blanking.
        If RB_copy.Checked Then
            B_mset()
        End If
        If RB_move.Checked Then
            B_mset()
            delete_data(moto_no)
        End If
        If RB_del.Checked Then
            delete_data(moto_no)
        End If
        Exit Sub
' Any runtime error ends the handler with no message.
L0:
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Polls the current row instead of handling grid events, and acts only when dg_rown differs
    ''' from the last row handled, so the same row is not reprocessed on every tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If dg_rown <> dg_rown_m Then
            If RB_from.Checked Then
                moto_no = dg_rown
                Try
                    ' A null cell makes ToString throw; this is caught and becomes an empty name.
                    moto_na = F_DataGrid1.DataGridView1.Item(1, dg_rown).Value.ToString
                Catch
                    moto_na = ""
                End Try
                ' Combo index n stands for grid row n, so the row number selects the matching
                ' entry directly.
                CB_from.SelectedIndex = dg_rown
            Else
                saki_no = dg_rown
                Try
                    saki_na = F_DataGrid1.DataGridView1.Item(1, dg_rown).Value.ToString
                Catch
                    saki_na = ""
                End Try
                CB_to.SelectedIndex = dg_rown
            End If
            ' DataGrid_sel_put reads dg_rown again, so it shows the row just assigned and, in
            ' source mode, refreshes d_tmp from it.
            dg_rown_m = dg_rown
            DataGrid_sel_put()
        End If
    End Sub

    ''' <summary>
    ''' Returns False when copy or move lacks a source or a destination or uses the same index for
    ''' both, or when delete lacks a source; every other case returns True, including when no mode
    ''' button is checked.
    ''' </summary>
    Public Function chk_p()
        On Error GoTo L0
        chk_p = True
        If RB_copy.Checked Or RB_move.Checked Then
            If CB_from.SelectedIndex = -1 Then
                chk_p = False
                Exit Function
            End If
            If CB_to.SelectedIndex = -1 Then
                chk_p = False
                Exit Function
            End If
            If CB_from.SelectedIndex = CB_to.SelectedIndex Then
                chk_p = False
                Exit Function
            End If
        End If
        If RB_del.Checked Then
            If CB_from.SelectedIndex = -1 Then
                chk_p = False
                Exit Function
            End If
        End If
        Exit Function
L0:
        On Error Resume Next
        Exit Function
    End Function
    ''' <summary>
    ''' Each column is read in its own Try, so a missing or null cell blanks only its own label.
    ''' d_tmp is filled only in source mode, so picking a destination updates the display but leaves
    ''' the cached source data alone. Columns 3 and 6 are neither shown nor cached.
    ''' </summary>
    Public Sub DataGrid_sel_put()
        Try
            LB1_koumoku.Text = F_DataGrid1.DataGridView1.Item(1, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(1) = LB1_koumoku.Text
        Catch
            LB1_koumoku.Text = ""
            If RB_from.Checked Then d_tmp(1) = ""
        End Try
        Try
            LB2_memo.Text = F_DataGrid1.DataGridView1.Item(2, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(2) = LB2_memo.Text
        Catch
            LB2_memo.Text = ""
            If RB_from.Checked Then d_tmp(2) = ""
        End Try
        Try
            LB4_lepath.Text = F_DataGrid1.DataGridView1.Item(4, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(4) = LB4_lepath.Text
        Catch
            LB4_lepath.Text = ""
            If RB_from.Checked Then d_tmp(4) = ""
        End Try
        Try
            LB5_erm.Text = F_DataGrid1.DataGridView1.Item(5, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(5) = LB5_erm.Text
        Catch
            LB5_erm.Text = ""
            If RB_from.Checked Then d_tmp(5) = ""
        End Try

        Try
            ' Column 7 acts as a flag: only the value "1" checks the box and is cached; anything
            ' else, including null, becomes unchecked and an empty string.
            If F_DataGrid1.DataGridView1.Item(7, dg_rown).Value = "1" Then
                CB7_vupm.Checked = True
                If RB_from.Checked Then d_tmp(7) = "1"
            Else
                CB7_vupm.Checked = False
                If RB_from.Checked Then d_tmp(7) = ""
            End If

        Catch
            CB7_vupm.Checked = False
            If RB_from.Checked Then d_tmp(7) = ""
        End Try

        Try
            LB8_spath.Text = F_DataGrid1.DataGridView1.Item(8, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(8) = LB8_spath.Text
        Catch
            LB8_spath.Text = ""
            If RB_from.Checked Then d_tmp(8) = ""
        End Try
        Try
            LB9_lpath.Text = F_DataGrid1.DataGridView1.Item(9, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(9) = LB9_lpath.Text
        Catch
            LB9_lpath.Text = ""
            If RB_from.Checked Then d_tmp(9) = ""
        End Try
        Try
            LB10_efile.Text = F_DataGrid1.DataGridView1.Item(10, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(10) = LB10_efile.Text
        Catch
            LB10_efile.Text = ""
            If RB_from.Checked Then d_tmp(10) = ""
        End Try
        Try
            LB11_cp1.Text = F_DataGrid1.DataGridView1.Item(11, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(11) = LB11_cp1.Text
        Catch
            LB11_cp1.Text = ""
            If RB_from.Checked Then d_tmp(11) = ""
        End Try
        Try
            LB12_cp2.Text = F_DataGrid1.DataGridView1.Item(12, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(12) = LB12_cp2.Text
        Catch
            LB12_cp2.Text = ""
            If RB_from.Checked Then d_tmp(12) = ""
        End Try
        Try
            LB13_cp3.Text = F_DataGrid1.DataGridView1.Item(13, dg_rown).Value.ToString
            If RB_from.Checked Then d_tmp(13) = LB13_cp3.Text
        Catch
            LB13_cp3.Text = ""
            If RB_from.Checked Then d_tmp(13) = ""
        End Try

    End Sub
    ''' <summary>
    ''' Writes the cached source cells into the row at CB_to.SelectedIndex and leaves columns 3 and
    ''' 6 of that row unchanged. An error stops the writes partway, and cells already written keep
    ''' their new values.
    ''' </summary>
    Private Sub B_mset()
        On Error GoTo L0
        Dim errm As String
        Dim i_now As Integer
        i_now = CB_to.SelectedIndex
        errm = ""
        F_DataGrid1.DataGridView1.Item(1, i_now).Value = d_tmp(1)
        F_DataGrid1.DataGridView1.Item(2, i_now).Value = d_tmp(2)

        F_DataGrid1.DataGridView1.Item(4, i_now).Value = d_tmp(4)
        F_DataGrid1.DataGridView1.Item(5, i_now).Value = d_tmp(5)
        ' Normalises the flag so the destination gets exactly "1" or an empty string.
        If d_tmp(7) = "1" Then
            F_DataGrid1.DataGridView1.Item(7, i_now).Value = "1"
        Else
            F_DataGrid1.DataGridView1.Item(7, i_now).Value = ""
        End If
        F_DataGrid1.DataGridView1.Item(8, i_now).Value = d_tmp(8)
        F_DataGrid1.DataGridView1.Item(9, i_now).Value = d_tmp(9)
        F_DataGrid1.DataGridView1.Item(10, i_now).Value = d_tmp(10)
        F_DataGrid1.DataGridView1.Item(11, i_now).Value = d_tmp(11)
        F_DataGrid1.DataGridView1.Item(12, i_now).Value = d_tmp(12)
        F_DataGrid1.DataGridView1.Item(13, i_now).Value = d_tmp(13)
        Exit Sub
L0:
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Blanks, in row no_d, the same columns that B_mset writes; columns 3 and 6 keep their values,
    ''' so a cleared row is not fully empty.
    ''' </summary>
    Public Sub delete_data(ByVal no_d As Integer)
        On Error GoTo L0
        Dim errm As String
        Dim i_now As Integer
        i_now = no_d
        errm = ""
        F_DataGrid1.DataGridView1.Item(1, i_now).Value = ""
        F_DataGrid1.DataGridView1.Item(2, i_now).Value = ""

        F_DataGrid1.DataGridView1.Item(4, i_now).Value = ""
        F_DataGrid1.DataGridView1.Item(5, i_now).Value = ""
        F_DataGrid1.DataGridView1.Item(7, i_now).Value = ""
        F_DataGrid1.DataGridView1.Item(8, i_now).Value = ""
        F_DataGrid1.DataGridView1.Item(9, i_now).Value = ""
        F_DataGrid1.DataGridView1.Item(10, i_now).Value = ""
        F_DataGrid1.DataGridView1.Item(11, i_now).Value = ""
        F_DataGrid1.DataGridView1.Item(12, i_now).Value = ""
        F_DataGrid1.DataGridView1.Item(13, i_now).Value = ""
        Exit Sub
L0:
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Delete needs only a source, so the arrow label, destination radio button and destination
    ''' list are hidden while delete is selected and shown again otherwise; chk_p also ignores CB_to
    ''' in this mode.
    ''' </summary>
    Private Sub RB_del_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_del.CheckedChanged
        On Error Resume Next
        If RB_del.Checked Then
            L_yaji.Visible = False
            RB_to.Visible = False
            CB_to.Visible = False
        Else
            L_yaji.Visible = True
            RB_to.Visible = True
            CB_to.Visible = True
        End If

    End Sub
End Class
