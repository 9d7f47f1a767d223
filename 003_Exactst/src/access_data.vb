''' <summary>
''' Appends one usage line to Exact_st.csv in a folder from server_path_pa: computer name, program
''' version, mode_msg, server_p and the current time, comma-separated. The folder is the first line
''' of C:\exact\server_pa.ini if that directory exists, otherwise the fixed share. Without the ini
''' file, the share is used only if it is reachable, and "" means nothing is written. Write errors
''' go to the console and are otherwise dropped.
''' </summary>
Module access_data
     Public Sub access_data_write()
        Dim data_p As String
        Dim path1 As String
        data_p = server_path_pa()
        If data_p <> "" Then
            If System.IO.Directory.Exists(data_p) = True Then
                Try
                    path1 = data_p & "\Exact_st.csv"
                    ' The append argument is True, so this adds to an existing log or creates the
                    ' file.
                    With New System.IO.StreamWriter(path1, _
                            True, System.Text.Encoding.Default)
                        .WriteLine(Environ("ComputerName") & _
                            ",Exact_st.exe, Ver. " & My.Application.Info.Version.ToString & "," & _
                            mode_msg & "," & server_p & "," & _
                            Now)
                        .Flush()
                        'ストリームを閉じる
                        .Close()
                    End With
                Catch ex As Exception
                    Console.WriteLine("access_data_write　err!")
                    Console.WriteLine(ex.Message)
                End Try
            End If
        End If
    End Sub
    Public Function server_path_pa()
        On Error GoTo Error_L1
        server_path_pa = ""
        Dim ini_path As String
        ini_path = "C:\exact\server_pa.ini"
        If System.IO.File.Exists(ini_path) = True Then
            Dim sr1 As New System.IO.StreamReader(ini_path, System.Text.Encoding.Default)
            Dim ini_tex As String
            ini_tex = sr1.ReadLine()
            sr1.Close()
            ' An empty ini file gives Nothing from ReadLine, which fails this test too, so the
            ' share path is returned without checking that it exists.
            If System.IO.Directory.Exists(ini_tex) = True Then
                server_path_pa = ini_tex
            Else
                server_path_pa = "\\host01.example\Exact\sys"
            End If
            Exit Function
        End If
' Reached by falling through when the ini file is absent; here the share path is returned only if
' it exists.
Error_S:
        If System.IO.Directory.Exists("\\host01.example\Exact\sys") = True Then
            server_path_pa = "\\host01.example\Exact\sys"
        Else
            server_path_pa = ""
        End If
        Exit Function
Error_L1:
        ' After an error the function returns whatever it already holds, which is "" unless a path
        ' was assigned.
        On Error Resume Next
        Debug.Print("Error! server_path_l")
    End Function
End Module
