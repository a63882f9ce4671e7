Imports System.ComponentModel
Imports i3070_Log_Viewer

''' <summary>
''' Checks that the settings object survives an XML round trip, that the update-frequency property
''' offers a closed list of choices, and how the main window loads and saves its settings file. The
''' main-window test uses the real per-user settings file, deleting it before and after. It closes
''' the settings window from inside its modal loop through WhenShown.
''' </summary>
Public Class ProgramTests

    Private Shared Function NewSettings(Frequency As String) As LVSettings
        Return New LVSettings With {.MainSettings = New MainSettings With {.CheckUpdateFrequency = Frequency, .TextEditor = "/usr/bin/editor"},
                                    .LogViewer = New OA.Cs.LogViewerSettings}
    End Function

    <Fact>
    Public Sub SaveToXML_WritesAFileThatReadsBack_AndFailsInAMissingFolder()
        Dim file As String = Path.Combine(ScratchFolder(), "LVSettings.xml")
        Assert.Equal(OA.Cs.Enums.Fn_Status.Success, NewSettings("Weekly").SaveToXML(file))
        Dim back As LVSettings = XML.ReadXML(file, GetType(LVSettings))
        Assert.Equal("Weekly", back.MainSettings.CheckUpdateFrequency)
        Assert.Equal("/usr/bin/editor", back.MainSettings.TextEditor)

        ' The extra folder level is never created, so saving there reports Failure rather than
        ' throwing.
        Assert.Equal(OA.Cs.Enums.Fn_Status.Failure, NewSettings("Weekly").SaveToXML(Path.Combine(ScratchFolder(), "no such folder", "LVSettings.xml")))
    End Sub

    <Fact>
    Public Sub CheckUpdateFrequency_OffersFourFixedValues()
        Dim converter As TypeConverter = TypeDescriptor.GetProperties(GetType(MainSettings))("CheckUpdateFrequency").Converter
        Assert.True(converter.GetStandardValuesSupported(Nothing))
        Assert.True(converter.GetStandardValuesExclusive(Nothing))
        Assert.Equal({"Daily", "Weekly", "Monthly", "Never"}, converter.GetStandardValues(Nothing).Cast(Of String))
    End Sub

    <Fact>
    Public Sub Main_LoadsTheSettingsFile_AndSavesOnOkOnly()
        Dim file As String = Path.Combine(Application.UserAppDataPath, "LVSettings.xml")
        ' With no file present the window starts from defaults: a log viewer settings object
        ' exists but the frequency is Nothing.
        IO.File.Delete(file)
        Using fresh As New Main()
            Assert.Equal(file, fresh.SettingsFile)
            Assert.NotNull(fresh.Settings.LogViewer)
            Assert.Null(fresh.Settings.MainSettings.CheckUpdateFrequency)
        End Using

        NewSettings("Monthly").SaveToXML(file)
        Using window As New Main()
            window.Show()
            Assert.Equal("Monthly", window.Settings.MainSettings.CheckUpdateFrequency)

            ' This change is only in memory; the saved file keeps Monthly until the settings
            ' window is accepted.
            window.Settings.MainSettings.CheckUpdateFrequency = "Never"
            ' This is armed before the click because the click returns only once the settings
            ' window has closed; Cancel must leave the file untouched.
            WhenShown(Sub(f) Press(f, "Cancel"))
            window.Controls.OfType(Of ToolStrip).Single().Items("Settings").PerformClick()
            Assert.Contains("Monthly", IO.File.ReadAllText(file))

            WhenShown(Sub(f) Press(f, "OK"))
            window.Controls.OfType(Of ToolStrip).Single().Items("Settings").PerformClick()
            Assert.Contains("Never", IO.File.ReadAllText(file))
        End Using
        IO.File.Delete(file)
    End Sub
End Class
