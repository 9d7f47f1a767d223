Module M_sub
    ' 管理者名で保存ブロックを解除する
    Public adm_f As Boolean

    Public Function dara_chk(ByVal path As String, ByVal ex_n As Integer, ByRef chk_f As Boolean, ByRef chk_y As Boolean)
        Dim d_path As String
        On Error GoTo fch_err
        dara_chk = path
        If Strings.Right(path, 1) = "\" Then

            chk_y = True
            If ex_n = 1 Then
                dara_chk = Strings.Left(path, Len(path) - 1)
            End If
        Else

            chk_y = False
            If ex_n = 2 Then
                dara_chk = path & "\"
            End If
        End If
        If Strings.Right(path, 1) = "\" Then
            d_path = Strings.Left(path, Len(path) - 1)
        Else
            d_path = path
        End If

        If System.IO.Directory.Exists(d_path & "\") = True Then
            chk_f = True
        Else
            chk_f = False
        End If
        Exit Function
fch_err:
        On Error Resume Next
    End Function
End Module
