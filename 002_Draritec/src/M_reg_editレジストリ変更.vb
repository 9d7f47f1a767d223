' Writes a small VBScript beside the program and runs it through the shell, then deletes it. The
' script sets the current user's Local intranet zone (zone 1) Flags value to 219 as a DWORD.
Option Explicit On
Option Strict Off

Module M_reg_editレジストリ変更

    'レジストリを編集する

    Public Sub reg_edit1()

        'Flagsをオムニア２　用に変更

        Dim fsauto As System.IO.StreamWriter
        Dim FILENAME As String

        On Error GoTo XXXERR

        FILENAME = Application.StartupPath & "\" & "reg.vbs"

        ' The file is deleted first because the writer below appends. Without this, a leftover
        ' script would end up holding its lines twice.
        If System.IO.File.Exists(FILENAME) = True Then
            Call System.IO.File.Delete(FILENAME)
        End If

        fsauto = New System.IO.StreamWriter(FILENAME, True, System.Text.Encoding.Default)

        fsauto.WriteLine("Dim objWshShell")
        fsauto.WriteLine("Set objWshShell = WScript.CreateObject(""WScript.Shell"")")
        fsauto.WriteLine("If Err.Number = 0 Then")
        fsauto.WriteLine("objWshShell.RegWrite ""HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings\Zones\1\Flags"", 219, ""REG_DWORD""")
        fsauto.WriteLine("Else")
        fsauto.WriteLine("WScript.Echo ""エラー: "" & Err.Description")
        fsauto.WriteLine("End If")
        fsauto.WriteLine("Set objWshShell = Nothing")

        fsauto.Close()

        MsgBox("実行します。")

        ' Process.Start opens the .vbs by file association and does not wait for it. The following
        ' message box holds the deletion until the user dismisses it.
        System.Diagnostics.Process.Start(FILENAME)

        MsgBox("実行しました。")

        If System.IO.File.Exists(FILENAME) = True Then
            Call System.IO.File.Delete(FILENAME)
        End If

        Exit Sub

XXXERR:
        On Error Resume Next

        MsgBox("実行エラーしました。")

    End Sub


End Module
