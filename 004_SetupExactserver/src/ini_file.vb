Imports System.Runtime.InteropServices
Module ini_file
    ' 書込用
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" _
                    (ByVal lpAppName As String, ByVal lpKeyName As String, _
                    ByVal lpString As String, ByVal lpFileName As String) As Integer

    '読込用
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" _
                    (ByVal lpAppName As String, ByVal lpKeyName As String, _
                    ByVal lpDefault As String, ByVal lpReturnedString As String, _
                    ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Reads one key through the ANSI profile API into a 255-character buffer, so longer values
    ''' come back truncated.
    ''' </summary>
    Public Function GetIni(ByVal ApName As String, _
            ByVal KeyName As String, ByVal Defaults As String, _
            ByVal Filename As String) As String

        Dim result As Integer
        Dim tmp As String

        tmp = Space(255)
        result = GetPrivateProfileString(ApName, _
              KeyName, Defaults, tmp, Len(tmp), Filename)
        ' The API ends the value with a null; everything from it onward is space padding.
        GetIni = Left(tmp, InStr(tmp, vbNullChar) - 1)
    End Function

    Public Sub PutIni(ByVal ApName As String, _
         ByVal KeyName As String, ByVal Param As String, _
         ByVal Filename As String)

        Dim result As Integer
        result = WritePrivateProfileString(ApName, _
                 KeyName, Param, Filename)
    End Sub
    ''' <summary>
    ''' puti_s and geti_s always use section "Main" of c:\exact\menu\exact.ini. geti_s returns ""
    ''' for a missing key.
    ''' </summary>
    Public Sub puti_s(ByVal item As String, ByVal data As String)
        PutIni("Main", item, data, "c:\exact\menu\exact.ini")
    End Sub
    Public Function geti_s(ByVal item As String)

        geti_s = GetIni("Main", item, "", "c:\exact\menu\exact.ini")
    End Function
End Module
