Module access_data
    ''' <summary>
    ''' Appends one row per start to Draritec.csv in the sys folder, as Exact_st does to
    ''' Exact_st.csv: computer name, exe name, version, mode, server_p, start time. 001's pason_get
    ''' lists PC names from the first column.
    ''' </summary>
    Public Sub access_data_write()
        Dim data_p As String
        Dim mode_msg As String
        data_p = server_path_pa()
        If data_p <> "" Then
            If System.IO.Directory.Exists(data_p) = True Then
                Try
                    If local_mode Then mode_msg = "Menu Local Mode" Else mode_msg = "Menu Remote Mode"
                    With New System.IO.StreamWriter(data_p & "\Draritec.csv", True, System.Text.Encoding.Default)
                        .WriteLine(Environ("ComputerName") & _
                            ",Draritec.exe, Ver. " & My.Application.Info.Version.ToString & "," & _
                            mode_msg & "," & server_p & "," & _
                            Now)
                        .Close()
                    End With
                Catch ex As Exception
                    Console.WriteLine("access_data_write　err!")
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends one row per launch to Draritec_log.csv in the sys folder: computer name, time, ff,
    ''' bun_n, kou_n, item caption (column 0) and link (column 3), from the table link_exe uses.
    ''' Every error is ignored so that link_exe goes on.
    ''' </summary>
    Public Sub menu_log(ByVal ff As Integer, ByVal bun_n As Integer, ByVal kou_n As Integer)
        On Error Resume Next
        Dim data_p As String = server_path_pa()
        If data_p = "" Then Exit Sub
        Dim ucd(,,) As String
        Select Case ff
            Case 1
                If local_mode Then ucd = koumoku_dl Else ucd = koumoku_d
            Case 2
                If local_mode Then ucd = Fkoumoku_dl Else ucd = Fkoumoku_d
            Case Else
                ucd = koumokut_d
        End Select
        Dim sw As New System.IO.StreamWriter(data_p & "\Draritec_log.csv", True, System.Text.Encoding.Default)
        sw.WriteLine(Environ("ComputerName") & "," & Now & "," & ff & "," & bun_n & "," & kou_n & "," & _
                     ucd(bun_n, kou_n, 0) & "," & ucd(bun_n, kou_n, 3))
        sw.Close()
    End Sub
End Module
