' Stand-ins for the COM classes that Exact Menu creates by ProgId (WScript.Shell and
' Scripting.FileSystemObject). There is no COM here: CreateObject finds a class of the program by its
' ProgId attribute. Only the members the code calls.
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell")>
Public Class WScriptShell
    ''' <summary>
    ''' Starts the command as the Windows shell does; a quoted first word is the program.
    ''' </summary>
    Public Function Run(ByVal command As String) As Integer
        Dim file As String = command
        Dim args As String = ""
        If command.StartsWith("""") Then
            Dim q As Integer = command.IndexOf(""""c, 1)
            file = command.Substring(1, q - 1)
            args = command.Substring(q + 1).Trim()
        End If
        Process.Start(file, args)
        Return 0
    End Function
End Class

<ProgId("Scripting.FileSystemObject")>
Public Class ScriptingFileSystemObject
    ''' <summary>
    ''' Copies the folder tree of source to destination.
    ''' </summary>
    Public Sub CopyFolder(ByVal source As String, ByVal destination As String, Optional ByVal overwrite As Boolean = True)
        Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(source, destination, overwrite)
    End Sub
End Class
