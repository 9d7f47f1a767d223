''' <summary>
''' Edits one entry of the shared Fkoumoku_d table chosen by dd_fk. Load shows that entry's slots 0
''' and 3 beside the pending value dd_fn, and Button1 copies dd_fn into slots 0, 1 and 3, then
''' clears both shared values.
''' </summary>
Public Class F_koumoku_mk

    '―――――――――――――――――――――――――――――――――――――登録[設定]―――
    '--
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '--
        On Error Resume Next
        '----------------------------------------------------------------------[デバッグ]
        Emsg_t = "dd_fk= " & dd_fk
        Exact_mbs = Not (emenucl_f)
        Eb_num = 1
        Exact_msgbox()
        '----------------------------------------------------------------------[デバッグ]
        'Fkoumoku_d(*, ListBoxコントロール名の数字, 項目No.の数字)
        Fkoumoku_d(dd_fk, 0, 0) = dd_fn
        Fkoumoku_d(dd_fk, 0, 1) = dd_fn
        Fkoumoku_d(dd_fk, 0, 3) = dd_fn
        '--
        dd_fk = -1
        ' Both shared values are reset after the write, so dd_fk and dd_fn must be set again
        ' before this form is next loaded.
        dd_fn = ""
        '--
    End Sub

    '--
    Private Sub F_koumoku_mk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--
        On Error Resume Next
        Me.TopMost = True
        Me.ShowInTaskbar = False
        '--
        Lb_lbno.Text = dd_fk
        TB_mnam.Text = Fkoumoku_d(dd_fk, 0, 0)
        TB_mnai.Text = Fkoumoku_d(dd_fk, 0, 3)

        TB_snam.Text = dd_fn
        TB_snai.Text = dd_fn
        '--
    End Sub
End Class
