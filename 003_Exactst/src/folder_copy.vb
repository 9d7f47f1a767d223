' Mirrors one folder tree into another with xcopy, run through the command interpreter with no
' window. xcopy_p checks that both folders exist, builds the command in the shared xcopy_cmd, and
' exe_p runs it. exe_p keeps xcopy's output in results_t only when command-line argument index 3
' is "1". gut_conpfile deletes destination files that have no matching source file.
Imports System.IO
Module folder_copy
    Public cmds() As String
    Public results_t
    Public xcopy_cmd As String
    Public tim_clo As Boolean
    Public pb_datat As Double
    Public ch_cod(20) As Integer

    Public Sub xcopy_p(ByVal moto_p As String, ByVal saki_p As String)
        Dim st_path As String
        st_path = "C:\sp_tool\tmp\tmp\"
        System.IO.Directory.CreateDirectory(st_path)
        Console.WriteLine(System.Environment.CommandLine)
        cmds = System.Environment.GetCommandLineArgs
        Try
            If System.IO.Directory.Exists(moto_p) = True Then
            Else
                Exit Sub
            End If
            If System.IO.Directory.Exists(saki_p) = True Then
            Else
                Exit Sub
            End If
            Select Case False  'ファイル消去スキップ
                Case True
                    gut_conpfile(moto_p, saki_p)
            End Select
            ' Switches: /d copies only files newer than the destination copy, /e includes
            ' subfolders even when empty, /r overwrites read-only files, /k keeps attributes, /y
            ' suppresses overwrite prompts.
            xcopy_cmd = "xcopy """ & moto_p & """ """ & saki_p & """ /d /e /r /k /y"
            exe_p()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub exe_p()
        On Error GoTo Error_L1
        Dim proc As Process
        Dim pi As ProcessStartInfo = New ProcessStartInfo()

        pi.FileName = Environment.GetEnvironmentVariable("ComSpec")

        pi.RedirectStandardInput = True
        pi.RedirectStandardOutput = True
        pi.UseShellExecute = False
        pi.CreateNoWindow = True
        pi.Arguments = "/c " & xcopy_cmd
        proc = Process.Start(pi)
        ' Output is read to the end before WaitForExit, so a full redirected pipe cannot stall
        ' xcopy.
        Dim outStr = proc.StandardOutput.ReadToEnd()
        ' With fewer than three arguments after the program name, this index throws and control
        ' jumps to Error_L1, skipping WaitForExit.
        If cmds(3) = "1" Then
            results_t = outStr
        End If
        proc.WaitForExit()
        Exit Sub
Error_L1:
        On Error Resume Next
        Debug.Print("Error! exe_p")
    End Sub
    Sub gut_conpfile(ByVal moto_p As String, ByVal saki_p As String)
        On Error GoTo Error_L1
        Dim moto_path() As String
        Dim saki_path() As String
        Dim i As Double
        Dim ii As Double
        Dim flg As Boolean
        moto_path = IO.Directory.GetFiles(moto_p, "*", IO.SearchOption.AllDirectories)
        saki_path = IO.Directory.GetFiles(saki_p, "*", IO.SearchOption.AllDirectories)
        For ii = LBound(saki_path) To UBound(saki_path)
            flg = False
            For i = LBound(moto_path) To UBound(moto_path)
                ' A destination file is kept if its lowercased path equals saki_p plus the source
                ' path with moto_p removed; e.g. moto_p C:\a, saki_p D:\b, source C:\a\x\f.txt
                ' gives D:\b\x\f.txt.
                If LCase(saki_path(ii)) = LCase(saki_p & moto_path(i).Replace(moto_p, "")) Then flg = True
            Next
            If flg = False Then
                ' A delete that fails jumps to Error_L1 and ends the whole scan.
                IO.File.Delete(saki_path(ii))
            End If
        Next
        Exit Sub
Error_L1:
        On Error Resume Next
        Debug.Print("Error! gut_conpfile")
    End Sub
End Module
