''' <summary>
''' Reads and writes INI keys through the ANSI Win32 profile functions. GetIni and PutIni are the
''' raw wrappers, and the other members fix the section and the file. These are the Main and Edit
''' sections of an ini named after the assembly under sys_path, plus _ex files whose keys are
''' written with the value True. geti and puti also refresh local_mode for the MLocal_ModeSW key and
''' then call path_sel, so every read or write of a Main key through them re-runs path selection.
''' </summary>
Module M_ini_file
    'iniのデータをで読み込みます。iniファイルのコードページは一緒で。

    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        Dim RetStr As String
        Dim Buf As String

        ' The API fills this 255-character buffer and null-terminates the value, so cutting at the
        ' first vbNullChar drops the padding. Example: the value abc becomes abc plus a null,
        ' InStr returns 4 and Left keeps 3 characters. Longer values are cut to fit the buffer.
        Buf = Space(255)
        GetPrivateProfileString(ApName, KeyName, Defaults, Buf, Len(Buf), Filename)
        RetStr = Left(Buf, InStr(Buf, vbNullChar) - 1)
        Return RetStr
    End Function

    Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub
    Sub puti(ByVal item As String, ByVal data As String)
        On Error Resume Next
        'パス名を書き込む
        PutIni("Main", item, data, sys_path & "\" & My.Application.Info.AssemblyName & ".ini")
        ' local_mode is Boolean, so data must convert from a string such as True or False. A
        ' failed conversion is skipped by On Error Resume Next.
        If item = "MLocal_ModeSW" Then
            local_mode = data
        End If
        path_sel()
    End Sub

    Function geti(ByVal item As String)
        On Error Resume Next
        geti = GetIni("Main", item, "", sys_path & "\" & My.Application.Info.AssemblyName & ".ini")
        If item = "MLocal_ModeSW" Then
            ' An absent key or an empty value sets the mode to True.
            If geti = "" Then
                local_mode = "True"
            Else
                local_mode = geti
            End If
        End If
        path_sel()
    End Function

    Sub puti_e(ByVal item As String, ByVal data As String)
        On Error Resume Next
        'パス名を書き込む
        PutIni("Edit", item, data, sys_path & "\" & My.Application.Info.AssemblyName & ".ini")
    End Sub

    Function geti_e(ByVal item As String)
        On Error Resume Next
        geti_e = GetIni("Edit", item, "", sys_path & "\" & My.Application.Info.AssemblyName & ".ini")
    End Function 'システム

    Sub puti_ex(ByVal data As String)
        On Error Resume Next
        'パス名を書き込む
        PutIni("Main", data, "True", "C:\EXACT\" & My.Application.Info.AssemblyName & "_ex" & ".ini")

    End Sub

    ''' <summary>
    ''' One file per machine in the folder returned by server_path_pa, named with the ComputerName
    ''' environment variable.
    ''' </summary>
    Sub puti_exs(ByVal data As String)
        On Error Resume Next
        'パス名を書き込む
        PutIni("Main", data, "True", server_path_pa() & "\" & My.Application.Info.AssemblyName & "_ex_" & Environ("ComputerName") & ".ini")

    End Sub

    Function geti_ex(ByVal item As String)
        On Error Resume Next
        geti_ex = GetIni("Main", item, "", "C:\EXACT\" & My.Application.Info.AssemblyName & "_ex" & ".ini")
    End Function 'システム
End Module
