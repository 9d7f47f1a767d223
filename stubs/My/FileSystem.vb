' Stand-in for My.Computer.FileSystem.CopyDirectory: Mono's Microsoft.VisualBasic looks a Windows
' path up as a name in its parent folder and fails (IndexOutOfRangeException), so the parts that call
' it get this plain recursive copy through System.IO instead. Only the member the code calls.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New WinFileSystem
    End Class

    Friend Class WinFileSystem
        Public Sub CopyDirectory(ByVal source As String, ByVal destination As String, ByVal overwrite As Boolean)
            System.IO.Directory.CreateDirectory(destination)
            For Each f As String In System.IO.Directory.GetFiles(source)
                System.IO.File.Copy(f, System.IO.Path.Combine(destination, System.IO.Path.GetFileName(f)), overwrite)
            Next
            For Each d As String In System.IO.Directory.GetDirectories(source)
                CopyDirectory(d, System.IO.Path.Combine(destination, System.IO.Path.GetFileName(d)), overwrite)
            Next
        End Sub
    End Class
End Namespace
