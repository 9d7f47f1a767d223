''' <summary>
''' The Windows folders under the stand-ins' root (WINROOT): Reset empties the drives and shares, so
''' that each test starts from a PC with nothing installed; Put writes a Shift-JIS text file.
''' </summary>
Public Module Windows
    Public ReadOnly Root As String = Environment.GetEnvironmentVariable("WINROOT")
    Public ReadOnly Desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

    Public Sub Reset()
        ' A host stand-in that the last test started may still be writing C:\host.log.
        Threading.Thread.Sleep(300)
        For Each d In {"c", "unc"}
            Dim p = Path.Combine(Root, d)
            If Directory.Exists(p) Then Directory.Delete(p, True)
        Next
        Directory.CreateDirectory(Path.Combine(Root, "c"))
    End Sub

    ''' <summary>The Linux path of a drive path such as C:\setup.</summary>
    Public Function Linux(winPath As String) As String
        Return Path.Combine(Root, Char.ToLower(winPath(0)) & winPath.Substring(2).Replace("\", "/"))
    End Function

    Public Sub Put(winPath As String, ParamArray lines() As String)
        Directory.CreateDirectory(winPath.Substring(0, winPath.LastIndexOf("\")))
        File.WriteAllLines(winPath, lines, Text.Encoding.GetEncoding("shift_jis"))
    End Sub
End Module
