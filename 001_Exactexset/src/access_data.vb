Module access_data
    ''' <summary>
    ''' Appends one row per start to Exactexset.csv in the sys folder: computer name, program,
    ''' version and time. Nothing is written when no folder resolves.
    ''' </summary>
    Public Sub access_data_write()
        Dim server_pathv As String
        Dim sw As System.IO.StreamWriter
        server_pathv = server_path_pa()
        If server_pathv = "" Then Return
        If Not System.IO.Directory.Exists(server_pathv) Then Return
        Try
            sw = New System.IO.StreamWriter(server_pathv + "\Exactexset.csv", True, System.Text.Encoding.Default)
            sw.WriteLine(Environ("ComputerName") + ",Exactexset.exe, Ver. " + My.Application.Info.Version.ToString() + "," + Now)
            sw.Flush()
            sw.Close()
        Catch ex As Exception
            Console.WriteLine("access_data_write" + "　err!")
            Console.WriteLine(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The first line of c:\exact\server_pa.ini when it names an existing folder, else the fixed
    ''' share; "" only when the ini file is absent and the share is unreachable.
    ''' </summary>
    Public Function server_path_pa()
        Dim server_ini As String
        Dim server_path As String
        server_path_pa = ""
        server_ini = "C:\exact\server_pa.ini"
        On Error GoTo err_t
        If System.IO.File.Exists(server_ini) Then
            Dim sr As New System.IO.StreamReader(server_ini, System.Text.Encoding.Default)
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
