' Stand-in for one member of Visual Basic's run-time library, FileSystem.Rename: under Mono it
' throws "File already exists" when the new name is the old one, where Windows leaves the file as
' it is. Form1's Rename binds to this Module, which does the same as Windows and hands every other
' rename on to the run-time library.
Module FileSystem

    Public Sub Rename(ByVal OldPath As String, ByVal NewPath As String)
        If OldPath <> NewPath Then
            Microsoft.VisualBasic.FileSystem.Rename(OldPath, NewPath)
        End If
    End Sub

End Module
