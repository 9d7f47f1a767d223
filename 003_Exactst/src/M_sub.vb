' Deletes a file if it exists, first clearing a read-only attribute that would make Delete throw;
' a path with no file is silently ignored.
Imports System.IO
Module M_sub
    Public Sub DeleteFile(ByVal stFilePath As String)
        Dim fi As System.IO.FileInfo = _
            New System.IO.FileInfo(stFilePath)

        If fi.Exists = True Then
            '読み取り専用属性がある時は、読み取り専用属性を解除する
            If (fi.Attributes And System.IO.FileAttributes.ReadOnly) = _
                System.IO.FileAttributes.ReadOnly Then
                fi.Attributes = System.IO.FileAttributes.Normal
            End If

            '削除する
            fi.Delete()
        End If
    End Sub
End Module
