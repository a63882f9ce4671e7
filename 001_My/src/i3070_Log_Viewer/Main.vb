Imports PELDETEC.Wcl

Namespace i3070_Log_Viewer
''' <summary>
''' The program's main window: it loads the settings and lets them be edited and saved.
''' </summary>
Public Class Main
    Inherits Form

    ''' <summary>
    ''' The settings file, in the user's application data folder.
    ''' </summary>
    Public ReadOnly SettingsFile As String = IO.Path.Combine(Application.UserAppDataPath, "LVSettings.xml")
    Public Settings As LVSettings

    Friend WithEvents SettingsButton As New ToolStripButton("Settings", My.Resources.settings) With {.Name = "Settings"}

    Public Sub New()
        Text = Application.ProductName
        Icon = My.Resources.bar_chart3
        Size = New Size(640, 480)
        SettingsButton.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        Dim strip As New ToolStrip
        strip.Items.Add(SettingsButton)
        Controls.Add(strip)

        Settings = XML.ReadXML(SettingsFile, GetType(LVSettings))
        If Settings Is Nothing Then
            Settings = New LVSettings With {.MainSettings = New MainSettings, .LogViewer = New OA.Cs.LogViewerSettings}
        End If
    End Sub

    Private Sub SettingsButton_Click(sender As Object, e As EventArgs) Handles SettingsButton.Click
        Using dialog As New PropertyDialog(Settings.MainSettings)
            If dialog.ShowDialog(Me) = DialogResult.OK Then Settings.SaveToXML(SettingsFile)
        End Using
    End Sub
End Class
End Namespace
