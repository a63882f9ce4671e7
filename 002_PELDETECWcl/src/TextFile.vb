Public Class TextFile

    ''' <summary>
    ''' The names of the folder's files that end in Extension, joined by tabs ("" when none).
    ''' </summary>
    Public Function DirectoryGetFiles(ByVal FilePath As String, ByVal Extension As String) As String
        Return String.Join(vbTab, IO.Directory.GetFiles(FilePath, "*" & Extension).Select(Function(f) IO.Path.GetFileName(f)))
    End Function

End Class
