Module ini_file
    ' 書込用
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" _
                    (ByVal lpAppName As String, ByVal lpKeyName As String, _
                    ByVal lpString As String, ByVal lpFileName As String) As Integer

    ' 管理No.（コマンドのセクション名）
    Public set_name As String

    ''' <summary>
    ''' Writes item = data into section [set_name] of Exact_ex.txt on the desktop.
    ''' </summary>
    Public Sub puti_ex(ByVal item As String, ByVal data As String)
        On Error Resume Next
        WritePrivateProfileString(set_name, item, data, Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\Exact_ex.txt")
    End Sub
End Module
