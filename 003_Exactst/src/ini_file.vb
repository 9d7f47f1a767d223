''' <summary>
''' Reads and writes ini values through the Windows ANSI profile API. GetIni passes a 255-character
''' buffer and keeps the text before the first null character, and PutIni writes one key. The
''' helpers always use section Main: geti_s and puti_s use Exact_st.ini beside the executable, while
''' geti_exact_main and puti_exact_main use C:\exact\menu\Draritec.ini. The getters default to ""
''' for a missing key, and all four helpers ignore errors.
''' </summary>
Module ini_file
    Public Declare Ansi Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" ( _
                                      ByVal lpAppName As String, _
                                      ByVal lpKeyName As String, _
                                      ByVal lpString As String, _
                                      ByVal lpFileName As String) As Integer
    Public Declare Ansi Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" ( _
                                  ByVal lpAppName As String, _
                                  ByVal lpKeyName As String, _
                                  ByVal lpDefault As String, _
                                  ByVal lpReturnedString As String, _
                                  ByVal nSize As Integer, _
                                  ByVal lpFileName As String) As Integer
    Function GetIni(ByVal ApName As String, KeyName As String, Defaults As String, Filename As String) As String
        '適当な数のスペース
        Dim buff As New String(" "c, 255)
        '要らない部分を取り除く
        GetPrivateProfileString(ApName, KeyName, Defaults, buff, Len(buff), Filename)
        ' The API ends the copied value with a null inside the 255-character buffer, so at most
        ' 254 characters come back and longer values are cut.
        GetIni = Left(buff, InStr(buff, vbNullChar) - 1)
    End Function

    Public Sub PutIni(ByVal ApName As String, KeyName As String, Param As String, Filename As String)
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub
    Sub puti_s(ByVal item As String, ByVal data As String)
        On Error Resume Next
        PutIni("Main", item, data, Application.StartupPath & "\Exact_st.ini")
    End Sub
    Function geti_s(ByVal item As String)
        On Error Resume Next
        geti_s = GetIni("Main", item, "", Application.StartupPath & "\Exact_st.ini")
    End Function
    Function geti_exact_main(ByVal item As String)
        On Error Resume Next
        geti_exact_main = GetIni("Main", item, "", "C:\exact\menu\Draritec.ini")
    End Function
    Sub puti_exact_main(ByVal item As String, ByVal data As String)
        On Error Resume Next
        PutIni("Main", item, data, "C:\exact\menu\Draritec.ini")
    End Sub
End Module
