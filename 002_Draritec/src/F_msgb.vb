''' <summary>
''' Shows a message box whose text, title, button captions, button count, position and wait time
''' come from shared variables, and which can press a button for the user when the mouse moves over
''' it. Load splits the comma-separated message into lines, sizes the label and buttons from the
''' text lengths, and places the form at a screen corner or next to the cursor. Shown starts
''' T_mouse_waite, and its tick sets button_enable. After that tick, the first mouse move over a
''' button performs that button's click once. Clicking any child control sets cl_stop, which blocks
''' those hover clicks until the form closes and clears it.
''' </summary>
Public Class F_msgb


#Region " 全ての子コンポーネントにAllControl_Clickメソッドを適応する"
    ''' <summary>
    ''' Walks the control tree depth first and hooks AllControl_Click to every descendant of ctrl,
    ''' nested ones included, but not to ctrl itself; calling it again on the same tree would attach
    ''' the handler a second time.
    ''' </summary>
    Private Sub SetAll_Click(ByVal ctrl As Control)
        If ctrl.HasChildren Then
            For Each c As Control In ctrl.Controls
                '再帰処理
                SetAll_Click(c)
                AddHandler c.Click, AddressOf Me.AllControl_Click
            Next
        End If
    End Sub


    Public Sub AllControl_Click( _
        ByVal sender As Object, ByVal e As EventArgs)
        ' Set by any user click on a hooked control, and also by the Click that PerformClick
        ' raises in the MouseMove handlers, so later hover moves no longer press buttons.
        cl_stop = True
    End Sub

#End Region


#Region " click_event "
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub
#End Region


#Region "mouse ugoki ni kanen"


    Private Sub Button1_MouseMove1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        On Error Resume Next

        ' button_enable is set by the T_mouse_waite tick (True counts as nonzero); clearing it
        ' before PerformClick means only the first qualifying move, over any of the three buttons,
        ' presses a button.
        If button_enable <> 0 Then
            button_enable = 0
            If cl_stop = False Then
                Button1.PerformClick()        '何回もクリックが発生しないように１回ボタンを押す。
            End If

        End If

    End Sub

    Private Sub Button2_MouseMove1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove
        On Error Resume Next
        If button_enable <> 0 Then
            button_enable = 0
            If cl_stop = False Then
                Button2.PerformClick()        '何回もクリックが発生しないように１回ボタンを押す。
            End If
        End If


    End Sub

    Private Sub Button3_MouseMove1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseMove
        On Error Resume Next
        If button_enable <> 0 Then
            button_enable = 0
            If cl_stop = False Then
                Button3.PerformClick()        '何回もクリックが発生しないように１回ボタンを押す。
            End If
        End If

    End Sub

#End Region

    Private Sub F_msgb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clears cl_stop on close so the next time the box is shown, hover clicks work again.
        cl_stop = False
    End Sub
    Private Sub F_msgbox_or_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to L1, which skips the remaining sizing, the placement and the TopMost
        ' step.
        On Error GoTo L1

        Dim w1_w As Integer
        Dim w1_l As Integer
        '文字数をカウント
        Dim moji_n As Integer
        Dim moji_ori_n As Integer
        Dim moji_hidou As Integer = 9  ''文字のhidouh
        Dim moji_l As Integer
        Dim moji_w As Integer
        Dim moji_t_str() As String
        Dim moji_l_max As Integer = 300            'msgwindow no yuko lengthe
        Dim moji_w_max As Integer = 10000            'msgwindow no yuko lengthe
        Dim moji_x As Integer
        Dim moji_bai As Integer
        Dim mse_hba As Integer = 10                      'mouse no hirosa
        Dim mse_takasa As Integer = 50                    'mouse no takasa
        '文字列を分割
        moji_t_str = Emsg_t.Split(","c)


        Dim banngou As String
        banngou = Nothing
        moji_l = 120

        Dim ent_count As Integer
        Dim moji_max As Integer


        'msgno setteiby kiho_m
        If Eb_num = 0 Then Eb_num = 1

        Me.Cursor = Cursors.WaitCursor

        ' Hooks the click handlers before the user can click anything, so an early click already
        ' sets cl_stop.
        SetAll_Click(Me)

        ' Sets the timer interval before Shown enables the timer.
        waite_time()

        Me.Width = 150
        Me.Height = 100


        'zikkoubotan no tyousei
        Select Case Eb_num
            Case 1
            Case 2
            Case 3
        End Select

        'button meisyou hantei
        bot_neme()



        'kahensu no syokikati no settei
        Dim rectResolution As Rectangle = Screen.PrimaryScreen.Bounds


        w1_size = rectResolution.Width
        h1_size = rectResolution.Height



        ' With 300 pixels at 9 pixels per character this is Int(33.3) = 33, the wrap unit used for
        ' both width and height below.
        moji_max = Int(moji_l_max / moji_hidou)
        L_msg.MaximumSize = New Size(moji_l_max, moji_w_max) 'msgwindow no yuko lengthe


        moji_n = LenB(Emsg_t)
        ' Messages under 66 units get 9 pixels per unit, e.g. 20 gives 180; longer ones use the
        ' longest comma segment at 6.3 pixels per unit, e.g. 50 gives 315.
        If moji_n < moji_max * 2 Then
            L_msg.Width = moji_n * moji_hidou
        Else
            moji_bai = moji_m(moji_t_str, moji_max)
            L_msg.Width = moji_bai * (moji_hidou * 0.7)
        End If

        ''box size no settei
        'zikkou botan no tyousei
        Select Case Eb_num
            Case 1
                ' A single button is made at least 120 pixels wide, or as wide as the label if
                ' that is wider.
                If moji_l > L_msg.Width Then
                    Button1.Width = moji_l
                Else
                    Button1.Width = L_msg.Width
                End If

                Button2.Visible = False
                Button3.Visible = False
            Case 2
                Button2.Visible = True
                Button3.Visible = False
            Case 3
                Button2.Visible = True
                Button3.Visible = True
        End Select


        ' Joins the segments with CRLF, the last one without a trailing break, so "a,b" shows as
        ' two lines and an empty message leaves an empty label.
        For i As Integer = 0 To UBound(moji_t_str) - 1


            banngou &= moji_t_str(i) & vbCrLf

            'max sokutei
            If LenB(moji_t_str(i)) > moji_max Then


            End If

        Next i

        banngou &= moji_t_str(UBound(moji_t_str))


        L_msg.Text = banngou


        ' ori_n returns 0 when there is only one segment, so the first branch below always uses 2
        ' * 9 = 18 pixels.
        moji_bai = ori_n(moji_t_str, moji_max)
        ent_count = txt_ent_count(Emsg_t)
        ' Example for a single 100-unit line: Int(100 / 33) = 3, so the height is (1 + 3 + 1) * 9
        ' = 45. For "a,b" with short parts, it is (1 + 0 + 1 + 1) * 9 = 27.
        If moji_max > moji_n And UBound(moji_t_str) = 0 Then
            L_msg.Height = (moji_bai + 2) * moji_hidou
        ElseIf UBound(moji_t_str) = 0 Then
            L_msg.Height = (ent_count + Int(moji_n / moji_max) + 1) * moji_hidou
        Else
            L_msg.Height = (ent_count + moji_bai + UBound(moji_t_str) + 1) * moji_hidou
        End If

        ' The form grows to fit the label and buttons, and the corner positions below use that
        ' grown size.
        Me.AutoSize = True

        'msgbox iti settei
        If Eb_pos <> 0 Then
            moji_x = 100

            ' 1 is top left, 2 bottom left, 3 top right and 4 bottom right of the primary screen;
            ' any other nonzero value leaves both at 0, the top left.
            Select Case Eb_pos
                Case 1
                    w1_w = 0
                    w1_l = 0
                Case 2

                    w1_w = 0
                    w1_l = rectResolution.Height - Me.Height

                Case 3
                    w1_w = rectResolution.Width - Me.Width
                    w1_l = 0
                Case 4
                    w1_w = rectResolution.Width - Me.Width
                    w1_l = rectResolution.Height - Me.Height
                Case Else
            End Select


        Else
            Dim rollEF_size As Size
            Dim msg_w As Integer
            Dim msg_l As Integer

            Dim msg_w_t As Integer
            Dim msg_l_t As Integer
            Dim msg_pos_area As Integer


            rollEF_size = Me.ClientSize
            msg_w = Cursor.Position.X
            msg_l = Cursor.Position.Y

            msg_pos_area = 50
            Me.StartPosition = FormStartPosition.Manual
            Me.Opacity = 1


            ' Centers the box on the cursor when it fits. Example: on a 1920-wide screen with a
            ' 200-wide box and the cursor at X 1850, 1750 >= 0 but 1950 > 1920, so the left edge
            ' becomes 1850 - 200 - 10 = 1640. If the left half would go past the left edge, the
            ' box starts at the cursor instead.
            moji_ori_n = msg_w - Me.Width / 2
            If moji_ori_n >= 0 Then

                If w1_size < msg_w + Me.Width / 2 Then
                    msg_w_t = msg_w - Me.Width - mse_hba
                    moji_w = 1
                Else
                    msg_w_t = moji_ori_n
                    moji_w = 2
                End If
            Else
                msg_w_t = msg_w
                moji_w = 3
            End If


            'ue shitano hantei
            moji_ori_n = msg_l - Me.Height - mse_takasa
            ' Puts the box 50 pixels above the cursor when it fits. Example: with the cursor at Y
            ' 30 and a height of 150, 30 - 150 - 50 < 0, so the top becomes 30 + 50 = 80.
            If moji_ori_n >= 0 Then
                'ue ok
                msg_l_t = moji_ori_n
            Else
                msg_l_t = msg_l + mse_takasa
            End If


            w1_w = msg_w_t
            w1_l = msg_l_t

        End If

        Me.DesktopLocation = New Point(w1_w, w1_l)

        TopMost = True


        Exit Sub
L1:
        On Error Resume Next
        ' The error path only releases any cursor clipping; the form keeps its default location.
        Cursor.Clip = Rectangle.Empty
        Exit Sub

    End Sub

#Region "yokoga nagai pararaf"

    Public Sub waite_time()


        On Error GoTo L0
        ' 0 selects Eb_timd; other values are clamped to the range from Eb_tim_min to Eb_tim_max,
        ' with the maximum checked first. An interval the timer rejects goes to L0 and leaves the
        ' previous interval in place.
        If Eb_tim = 0 Then
            T_mouse_waite.Interval = Eb_timd
        ElseIf Eb_tim > Eb_tim_max Then
            T_mouse_waite.Interval = Eb_tim_max
        ElseIf Eb_tim < Eb_tim_min Then
            T_mouse_waite.Interval = Eb_tim_min
        Else
            T_mouse_waite.Interval = Eb_tim
        End If
        Exit Sub
L0:
        On Error Resume Next
        Exit Sub


    End Sub

    ''' <summary>
    ''' Returns the largest LenB length among the segments, counted in half-width units, and 0 for a
    ''' single empty segment; the second argument does not affect the result.
    ''' </summary>
    Public Function moji_m(ByVal stArrayData() As String, ByVal orikaesi_n As Integer)
        '文字数をはかる(半角で計算)

        On Error GoTo L0
        Dim lnData As Integer
        moji_m = 0
        For lnCount As Integer = 0 To UBound(stArrayData)
            lnData = LenB(stArrayData(lnCount))
            If lnData > moji_m Then
                moji_m = lnData
            End If
        Next lnCount

        Exit Function
L0:
        On Error Resume Next
        Exit Function
    End Function

    ''' <summary>
    ''' Sums Int(LenB / orikaesi_n) over all segments, e.g. lengths 70 and 10 with 33 give 2 + 0 =
    ''' 2; a single-segment array returns 0 without looping.
    ''' </summary>
    Public Function ori_n(ByVal stArrayData() As String, ByVal orikaesi_n As Integer)
        'orikaesi suru kazu wo erabu
        On Error GoTo L0
        Dim lnData As Integer
        ori_n = 0

        If UBound(stArrayData) <> 0 Then

            For lnCount As Integer = 0 To UBound(stArrayData)
                lnData = Int(LenB(stArrayData(lnCount)) / orikaesi_n)
                ori_n = ori_n + lnData 'gokei kazu
            Next lnCount
        End If

        Exit Function
L0:
        On Error Resume Next
        Exit Function
    End Function
    ''' <summary>
    ''' An empty title or caption falls back to a fixed default, so each button always shows some
    ''' text.
    ''' </summary>
    Public Sub bot_neme()
        On Error GoTo L0
        '各ボタンに指定された名前の設定.
        If Etitle_n = "" Then
            Me.Text = "Exact Msgbox"
        Else
            Me.Text = Etitle_n
        End If

        If Eb_n1 = "" Then
            Button1.Text = "OK"
        Else
            Button1.Text = Eb_n1
        End If


        If Eb_n2 = "" Then
            Button2.Text = "NG"
        Else
            Button2.Text = Eb_n2
        End If

        If Eb_n3 = "" Then
            Button3.Text = "Cancel"
        Else
            Button3.Text = Eb_n3
        End If


        Exit Sub
L0:
        On Error Resume Next
        Exit Sub

    End Sub


    ''' <summary>
    ''' Counts the lines that StringReader sees: "" gives 0, "a" and "a" + CRLF give 1, and "a" +
    ''' CRLF + "b" gives 2. Commas do not count, only the line breaks already in the text.
    ''' </summary>
    Public Function txt_ent_count(ByVal txt_data As String)
        'txtno enter kazu wo kazoeru
        Dim ii As Integer
        Dim st As String
        'String クラスのインスタンスを作成
        Dim sr As New System.IO.StringReader(txt_data)
        '一行ずつ読み込む
        'sr.Peek()で次の行があるか調べる
        While sr.Peek() > -1

            st = sr.ReadLine()
            ii = ii + 1

        End While
        txt_ent_count = ii

        sr.Close()

    End Function
#End Region


#Region " zikan keika no pshp "

    Private Sub F_msgb_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The wait period starts only once the form is visible, so hover clicks cannot fire before
        ' the user has seen the box.
        T_mouse_waite.Enabled = True

    End Sub

    Private Sub T_mouse_waite_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_mouse_waite.Tick
        ' Ends the wait: it recolors the buttons, allows hover clicks and stops both timers,
        ' including T_mouse_pchk, so cursor herding also ends here.
        Button1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Button2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Button3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        button_enable = True
        Me.Cursor = Cursors.Default
        T_mouse_waite.Enabled = False
        T_mouse_pchk.Enabled = False
    End Sub
#End Region

    ''' <summary>
    ''' Checks whether the cursor is within 20 pixels of any button's screen rectangle. If so, it
    ''' moves the cursor to a fixed point below the buttons.
    ''' </summary>
    Private Sub T_mouse_pchk_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_mouse_pchk.Tick
        Dim msg_w As Integer
        Dim msg_l As Integer

        Dim en_range_1 As Boolean = False
        Dim en_range_2 As Boolean = False
        Dim en_range_3 As Boolean = False

        Dim mse_pos_area As Integer = 20

        msg_w = Cursor.Position.X
        msg_l = Cursor.Position.Y
        ''ボタンの範囲の確認

        Dim btn_1_pos As Point = Button1.PointToScreen(New Point(0, 0))
        Dim btn_1_w As Integer = btn_1_pos.X
        Dim btn_1_l As Integer = btn_1_pos.Y

        Dim btn_2_pos As Point = Button2.PointToScreen(New Point(0, 0))
        Dim btn_2_w As Integer = btn_2_pos.X
        Dim btn_2_l As Integer = btn_2_pos.Y

        Dim btn_3_pos As Point = Button3.PointToScreen(New Point(0, 0))
        Dim btn_3_w As Integer = btn_3_pos.X
        Dim btn_3_l As Integer = btn_3_pos.Y


        Dim Btn_1_size As Size = Button1.ClientSize
        Dim Btn_2_size As Size = Button2.ClientSize
        Dim Btn_3_size As Size = Button3.ClientSize

        If msg_w >= btn_1_w - mse_pos_area And msg_w <= btn_1_w + Btn_1_size.Width + mse_pos_area Then
            If msg_l >= btn_1_l - mse_pos_area And msg_l <= btn_1_l + Btn_1_size.Height + mse_pos_area Then
                en_range_1 = True
            End If
        End If

        If msg_w >= btn_2_w - mse_pos_area And msg_w <= btn_2_w + Btn_2_size.Width + mse_pos_area Then
            If msg_l >= btn_2_l - mse_pos_area And msg_l <= btn_2_l + Btn_2_size.Height + mse_pos_area Then
                en_range_2 = True
            End If
        End If


        If msg_w >= btn_3_w - mse_pos_area And msg_w <= btn_3_w + Btn_3_size.Width + mse_pos_area Then
            If msg_l >= btn_3_l - mse_pos_area And msg_l <= btn_3_l + Btn_3_size.Height + mse_pos_area Then
                en_range_3 = True
            End If
        End If


        If en_range_1 = True Or en_range_2 = True Or en_range_3 = True Then
            Dim bt_1_x As Object
            Dim bt_2_x As Object
            Dim bt_3_x As Object

            Dim bt_1_y As Object
            Dim bt_2_y As Object
            Dim bt_3_y As Object

            Dim msg_l_t As Integer
            Dim msg_w_t As Integer

            ' Target is the button's horizontal center and 20 pixels under its bottom edge.
            ' Example: a button at (400, 300) sized 120x30 gives (460, 350). If that Y reaches the
            ' screen height, the target moves to 20 pixels above the button.
            bt_1_x = btn_1_w + Btn_1_size.Width / 2
            bt_1_y = btn_1_l + Btn_1_size.Height + mse_pos_area
            If bt_1_y >= h1_size Then
                bt_1_y = btn_1_l - mse_pos_area
            End If

            bt_2_x = btn_2_w + Btn_2_size.Width / 2
            bt_2_y = btn_2_l + Btn_2_size.Height + mse_pos_area
            If bt_2_y >= h1_size Then
                bt_2_y = btn_2_l - mse_pos_area
            End If


            bt_3_x = btn_3_w + Btn_3_size.Width / 2
            bt_3_y = btn_3_l + Btn_3_size.Height + mse_pos_area
            If bt_3_y >= h1_size Then
                bt_3_y = btn_3_l - mse_pos_area
            End If

            ' One button gives a point under Button1, two give the midpoint between Button1 and
            ' Button2, and three give a point under Button2. The Y position is always taken from
            ' Button1.
            Select Case Eb_num
                Case 1
                    msg_w_t = bt_1_x
                    msg_l_t = bt_1_y
                Case 2

                    msg_w_t = (bt_1_x + bt_2_x) / 2

                    msg_l_t = bt_1_y
                Case 3
                    msg_w_t = bt_2_x
                    msg_l_t = bt_1_y
            End Select

            Cursor.Position = New System.Drawing.Point(msg_w_t, msg_l_t)
        End If

    End Sub
End Class
