Module folder_copy
    Public cmds() As String
    Public results_t
    Public ch_cod(20) As Integer
    Public xcopy_cmd As String
    Public tim_clo As Boolean
    Public pb_datat As Double

    ''' <summary>
    ''' Runs xcopy only when both folders already exist; otherwise it does nothing. /d copies only
    ''' newer files, /e includes empty subfolders, /r overwrites read-only files, /k keeps
    ''' attributes and /y suppresses prompts.
    ''' </summary>
    Public Sub xcopy_p(ByVal moto_p As String, ByVal saki_p As String)
        System.IO.Directory.CreateDirectory("C:\sp_tool\tmp\" + "tmp\")
        System.Console.WriteLine(System.Environment.CommandLine)

        ' 環境変数を取得する 
        cmds = System.Environment.GetCommandLineArgs()
        Try
            If System.IO.Directory.Exists(moto_p) Then
            Else
                GoTo ex_t
            End If
            If System.IO.Directory.Exists(saki_p) Then
            Else
                GoTo ex_t
            End If

            ' Quotes keep paths with spaces intact through cmd.exe parsing.
            xcopy_cmd = "xcopy """ + moto_p + """ """ + saki_p + """ /d /e /r /k /y"
            exe_p()
        Catch ex As Exception
        End Try
ex_t:

    End Sub
    Public Sub exe_p()
        On Error Resume Next
        Dim p As System.Diagnostics.Process
        'プロセスの開始に必要な情報を持つインスタンスを生成する
        Dim startInfo As New System.Diagnostics.ProcessStartInfo()

        ' shell, cmd.exeのパスを取得します。
        startInfo.FileName = System.Environment.GetEnvironmentVariable("ComSpec")

        '標準入出力をリダイレクトする
        startInfo.RedirectStandardInput = True
        startInfo.RedirectStandardOutput = True

        'シェルを使うかどうか（デフォルトは使う）
        startInfo.UseShellExecute = False

        'ウィンドウを表示しない
        startInfo.CreateNoWindow = True

        'cmd.exeに渡すコマンド
        '"/c"は実行後閉じるために必要
        '"/k"なら実行後もウィンドウは消えない
        startInfo.Arguments = "/c " + xcopy_cmd
        '起動
        p = System.Diagnostics.Process.Start(startInfo)
        ' Output is read to the end before WaitForExit, because waiting first can stall once the
        ' redirected output buffer fills.
        Dim results_o As Object = p.StandardOutput.ReadToEnd()

        ' Needs at least three arguments after the program path; the output is kept only when the
        ' third is "1".
        If cmds(3) = "1" Then results_t = results_o
        ' 終了するまで待機する
        p.WaitForExit()
    End Sub

    ''' <summary>
    ''' Deletes each file under saki_p that has no counterpart under moto_p, comparing
    ''' case-insensitively. For example, with moto_p "C:\a" and saki_p "C:\b", the file "C:\b\x.txt"
    ''' is kept only if "C:\a\x.txt" exists.
    ''' </summary>
    Public Sub gut_conpfile(ByVal moto_p As String, ByVal saki_p As String)
        Dim tmp_ps() As String
        Dim tmp_pst() As String
        Dim flg_d As Boolean
        Dim i, i2 As Double
        tmp_ps = IO.Directory.GetFiles(moto_p, "*", IO.SearchOption.AllDirectories)
        tmp_pst = IO.Directory.GetFiles(saki_p, "*", IO.SearchOption.AllDirectories)
        For i2 = LBound(tmp_pst) To UBound(tmp_pst)
            flg_d = False

            For i = LBound(tmp_ps) To UBound(tmp_ps)
                'サキにモトには無いファイルがあれば削除 
                If LCase(tmp_pst(i2)) = LCase(saki_p + tmp_ps(i).Replace(moto_p, "")) Then flg_d = True
            Next
            If flg_d = False Then System.IO.File.Delete(tmp_pst(i2))
        Next
    End Sub


End Module
