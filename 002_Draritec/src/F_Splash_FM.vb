''' <summary>
''' Fades in, holds until Timer1 fires at 12 s, fades out, then Timer3 closes it 3 s later.
''' </summary>
Public Class F_Splash_FM
    Public toumei_c As Double
    Public dow_f As Boolean

    Private Sub Splash_FM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Me.ShowInTaskbar = False

        Me.Opacity = 0
        '↓↓---プロダクト名↓↓------------

        If My.Application.Info.Title <> "" Then
            Label1.Text = My.Application.Info.Title
        Else
            Label1.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        'バージョン情報を表示する
        Label2.Text = "Ver. " & _
            System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()

        'iniファイル読込
        Call M_sub.ini_fread()

        Label4.Text = CStr(M_sub.m_place_s(False))
        Label3.Text = My.Application.Info.Copyright

        If M_main.local_mode Then
            L_sv_mode.Text = "メニューローカルモード"
            L_sv_mode.BackColor = Color.FromArgb(173, 255, 45)
        Else
            L_sv_mode.Text = "メニューリモートモード"
            L_sv_mode.BackColor = Color.DeepPink
        End If

        Me.Timer1.Enabled = True
        Me.Timer2.Enabled = True
        ' Fade-in starts at 0.3. Ticks run on the UI thread after Load returns, so this is set
        ' before the first one.
        toumei_c = 0.3
        Me.TopMost = True

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        On Error Resume Next

        Me.Close()

    End Sub

    ''' <summary>
    ''' Merely hovering over the picture closes the splash.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        On Error Resume Next

        Me.Close()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        dow_f = True

        Timer3.Enabled = True

    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next

        ' Timer2 keeps the default 100 ms interval. Fade-in takes 18 ticks (0.3 + 18 × 0.04 =
        ' 1.02); fade-out at 0.1 per tick ends in about 1.1 s.
        If dow_f = True Then

            If toumei_c > 0 Then
                toumei_c = toumei_c - 0.1
                Me.Opacity = toumei_c
            End If

        Else
            If toumei_c <= 1 Then
                toumei_c = toumei_c + 0.04
                Me.Opacity = toumei_c
            End If
        End If

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next

        Me.Location = New Point(0, 50000)

        Me.Close()
    End Sub
End Class
