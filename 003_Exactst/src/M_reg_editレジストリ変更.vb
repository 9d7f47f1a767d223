' Writes reg.vbs next to the executable, a WScript script that sets the current user's zone 1
' Internet Settings Flags value to the DWORD 219. The ini key ini_vbs_make records that the script
' was written, so it is produced only once; it is not run here.
Imports System.IO
Module M_reg_editレジストリ変更
    Public Sub reg_edit1()
        On Error GoTo Error_L1
        ' geti_s gives "" when the key is absent, so the script is written on the first call and
        ' skipped afterwards.
        If geti_s("ini_vbs_make") = "True" Then
            Exit Sub
        End If
        Dim scr_file As String
        Dim sw1 As StreamWriter
        scr_file = Application.StartupPath & "\reg.vbs"

        If System.IO.File.Exists(scr_file) = True Then
            System.IO.File.Delete(scr_file)
        End If
        sw1 = New StreamWriter(scr_file, True, System.Text.Encoding.Default)

        sw1.WriteLine("Dim objWshShell")
        sw1.WriteLine("Set objWshShell = WScript.CreateObject(""WScript.Shell"")")
        sw1.WriteLine("If Err.Number = 0 Then")
        sw1.WriteLine("objWshShell.RegWrite ""HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings\Zones\1\Flags"", 219, ""REG_DWORD""")
        sw1.WriteLine("Else")
        sw1.WriteLine("WScript.Echo ""エラー: "" & Err.Description")
        sw1.WriteLine("End If")
        sw1.WriteLine("Set objWshShell = Nothing")
        sw1.Close()
        ' The flag is saved only after the writer closes without error, so a failure that jumps to
        ' Error_L1 leaves it unset and the next call tries again.
        puti_s("ini_vbs_make", "True")
        Exit Sub
'---------------------------------------------
Error_L1:
        On Error Resume Next
        Debug.Print("Error! ")
    End Sub
End Module
