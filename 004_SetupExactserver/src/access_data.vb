Module access_data
    ''' <summary>
    ''' Appends one CSV row per call to Exact_Setup.csv in the server folder: computer name, program
    ''' name, version, current time and status_n. Nothing is written when no folder resolves.
    ''' </summary>
    Public Sub access_data_write()
        Dim server_pathv As String
        Dim sw As System.IO.StreamWriter
        server_pathv = server_path_pa()
        If server_pathv = "" Then Return
        If Not System.IO.Directory.Exists(server_pathv) Then Return
        Try
            ' True opens in append mode, so each run adds a row instead of replacing the file.
            sw = New System.IO.StreamWriter(server_pathv + "\Exact_Setup.csv", True, System.Text.Encoding.Default)
            Using sw
                sw.WriteLine(Environ("ComputerName") + ",Setup_Exact.exe, Ver. " + My.Application.Info.Version.ToString() + "," + Now + "," + status_n)
                sw.Flush()
            End Using
        Catch ex As Exception
            Console.WriteLine("access_data_write" + "　err!")
            Console.WriteLine(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Prefers the first line of c:\exact\server_pa.ini when it names an existing folder; otherwise
    ''' it falls back to the fixed share path. It returns "" only when the ini file is absent and
    ''' the share is unreachable.
    ''' </summary>
    Public Function server_path_pa()
        Dim server_ini As String
        Dim server_path As String
        server_path_pa = ""
        server_ini = "C:\exact\server_pa.ini"
        On Error GoTo err_t
        If System.IO.File.Exists(server_ini) Then
            Dim sr As New System.IO.StreamReader(server_ini, System.Text.Encoding.Default)
            Dim line As String = String.Empty
            server_path = sr.ReadLine()
            sr.Close()
            If System.IO.Directory.Exists(server_path) Then
                server_path_pa = server_path
            Else
                server_path_pa = "\\fileserver.example\Exact\sys"
            End If
        Else
            If System.IO.Directory.Exists("\\fileserver.example\Exact\sys") Then
                server_path_pa = "\\fileserver.example\Exact\sys"
            Else
                server_path_pa = ""
            End If
        End If
        Exit Function
err_t:
        On Error Resume Next
    End Function
End Module
