Public NotInheritable Class F_SplashScreen1
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors are skipped, so any failing step leaves its label unchanged and loading
        ' continues.
        On Error Resume Next

        ' アプリケーション情報をダイアログにセットする
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' The designer text "Version {0}.{1:00}" is the format, so 4.5 shows "Version 4.05". A
        ' second run would find no placeholders.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright

        'iniファイル読込
        Call M_sub.ini_fread()

        Copyright.Text = CStr(M_sub.m_place_s(False))

        Opacity = 0.85

    End Sub

    Private Sub Copyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copyright.Click

    End Sub
End Class
