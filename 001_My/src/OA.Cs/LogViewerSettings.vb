Namespace OA.Cs
    ''' <summary>
    ''' The log viewer's own settings, kept in LVSettings.LogViewer.
    ''' </summary>
    Public Class LogViewerSettings
    End Class
End Namespace
