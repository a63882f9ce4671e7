Imports Element = PELDETEC.Wcl.LVSelectionDialog.ElementWithDescription

''' <summary>
''' One window that hosts PELDETEC.Wcl's controls and opens each of its dialogs.
''' </summary>
Public Class ExampleForm
    Inherits Form

    ' Presets live in a folder of the user's documents, which the example creates.
    Private ReadOnly PresetFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "PELDETEC.Wcl example")
    ''' <summary>
    ''' Colour picker at the top left; it and the two panels beside it sit above the button row at y
    ''' 180.
    ''' </summary>
    Private ReadOnly Colors As New ColorCombo With {.Location = New Point(12, 12), .Width = 160}
    ''' <summary>
    ''' Starts at 220 by 120; its header button collapses it to a 16-pixel header and brings it
    ''' back.
    ''' </summary>
    Private ReadOnly Group As New ExpandableGroupbox With {.Location = New Point(12, 48), .Size = New Size(220, 120), .Caption = "Group"}
    ''' <summary>
    ''' The Flat style draws a 2-pixel Navy border around the SteelBlue-to-White gradient; the
    ''' Properties button edits this same instance.
    ''' </summary>
    Private ReadOnly Gradient As New NewPanel.AdvPanel With {.Location = New Point(250, 48), .Size = New Size(220, 120), .StartColor = Color.SteelBlue,
        .EndColor = Color.White, .Style = NewPanel.AdvPanel.BevelStyle.Flat, .EdgeWidth = 2, .FlatBorderColor = Color.Navy}
    ''' <summary>
    ''' Docked inside the dark Dashboard panel rather than the form, so Fill covers only the panel's
    ''' 600 by 200 area.
    ''' </summary>
    Private ReadOnly Chart As New MonitorChartCartesian With {.Dock = DockStyle.Fill, .Title = "Pressure", .Label_Value = "42 bar"}
    ' The tile's white texts are made for a dark dashboard.
    Private ReadOnly Dashboard As New Panel With {.Location = New Point(12, 260), .Size = New Size(600, 200), .BackColor = Color.FromArgb(45, 45, 48)}
    ''' <summary>
    ''' Sits between the button row and the Dashboard, from y 215 to 255, and shows the outcome of
    ''' each dialog.
    ''' </summary>
    Private ReadOnly Result As New Label With {.Location = New Point(12, 215), .Size = New Size(600, 40)}

    Public Sub New()
        Text = "PELDETEC.Wcl example"
        ClientSize = New Size(624, 472)
        Dashboard.Controls.Add(Chart)
        Controls.AddRange({Colors, Group, Gradient, Dashboard, Result})
        Dim x As Integer = 12
        ' Each key is a button caption and each value its click handler; x steps by 120 from 12
        ' (12, 132, 252, 372, 492), so the fifth 110-pixel button ends at 602, inside the
        ' 624-pixel client width.
        For Each action As KeyValuePair(Of String, EventHandler) In New Dictionary(Of String, EventHandler) From {
                {"Dialog", AddressOf ShowInputDialog}, {"Download", AddressOf ShowDownloadDialog},
                {"List selection", AddressOf ShowListSelection}, {"Tree selection", AddressOf ShowTreeSelection},
                {"Properties", AddressOf ShowProperties}}
            Dim button As New Button With {.Text = action.Key, .Location = New Point(x, 180), .Width = 110}
            AddHandler button.Click, action.Value
            Controls.Add(button)
            x += 120
        Next
        ' The tests show LVSelectionDialog reading its presets from Preset\FilterDialogPresets
        ' under the folder it is given; CreateDirectory does nothing when the folder already
        ' exists.
        Directory.CreateDirectory(Path.Combine(PresetFolder, "Preset", "FilterDialogPresets"))
        ' Tree presets get their own folder, which ShowTreeSelection passes to EnablePreset.
        Directory.CreateDirectory(Path.Combine(PresetFolder, "TreePresets"))
    End Sub

    Private Sub ShowInputDialog(sender As Object, e As EventArgs)
        ' With 8, OK closes the dialog only once the second text box holds at least 8 characters.
        Using input As New PELDETEC.Wcl.Dialog(8)
            input.Text = "Change password"
            input.Label1.Text = "Old password"
            input.Label2.Text = "New (8 or more)"
            input.Label3.Text = "Repeat"
            ' ShowDialog blocks until the dialog closes, so the label shows the final result.
            Result.Text = "Dialog: " & input.ShowDialog(Me).ToString()
        End Using
    End Sub

    Private Sub ShowDownloadDialog(sender As Object, e As EventArgs)
        Using download As New PELDETEC.Wcl.Dialog()
            download.Text = "Download"
            download.Label1.Text = "URL"
            ' Blanking the second and third captions leaves only the URL field labelled; Label2
            ' later shows the download percentage.
            download.Label2.Text = ""
            download.Label3.Text = ""
            download.OptionalButton1.Text = "Download"
            download.OptionalButton1.Visible = True
            ' The saved name is the last segment of the URL's path, so a path ending /a/file.bin
            ' gives file.bin; New Uri throws when the text is not an absolute URI.
            AddHandler download.OptionalButton1_clicked, Sub() download.DownloadFileStart(download.TextBox1.Text, Path.GetFileName(New Uri(download.TextBox1.Text).LocalPath))
            ' The dialog saves into the user's Documents folder, so the message names that folder
            ' rather than the file.
            AddHandler download.FileDownloadDone, Sub() Result.Text = "Downloaded into " & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            download.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ShowListSelection(sender As Object, e As EventArgs)
        ' Date and Board are mandatory, and only Status may be chosen more than once.
        Dim source As New List(Of Element) From {
            New Element With {.Name = "Date", .Description = "Test date", .Mandatory = True},
            New Element With {.Name = "Board", .Description = "Board name", .Mandatory = True},
            New Element With {.Name = "Status", .Description = "Pass or fail", .MultipleAllowed = True},
            New Element With {.Name = "Fixture", .Description = "Fixture id"},
            New Element With {.Name = "Operator", .Description = "Who ran it"}}
        Using selection As New LVSelectionDialog(source, PresetFolder, ".lvp")
            selection.EnablePreset(PresetFolder, ".lvp")
            ' SelectedList holds the chosen names in the order they have in the selection list.
            If selection.ShowDialog(Me) = DialogResult.OK Then Result.Text = "List selection: " & String.Join(", ", selection.SelectedList)
        End Using
    End Sub

    Private Sub ShowTreeSelection(sender As Object, e As EventArgs)
        ' The tree is Tests with three branches: Analog with two leaves, Digital with one, and
        ' Power with none.
        Dim root As New TreeNode("Tests")
        root.Nodes.Add("Analog").Nodes.AddRange({New TreeNode("Resistors"), New TreeNode("Capacitors")})
        root.Nodes.Add("Digital").Nodes.Add("Boundary scan")
        root.Nodes.Add("Power")
        Using selection As New TVSelectionDialog(root, New List(Of String))
            selection.EnablePreset(Path.Combine(PresetFolder, "TreePresets"), "tvp")
            ' FillPreset comes after EnablePreset, so the presets are read from the folder just
            ' set.
            selection.FillPreset()
            ' Wide enough that Mono lays out every toolbar button in the strip rather than in its overflow.
            selection.Width = 720
            If selection.ShowDialog(Me) = DialogResult.OK Then Result.Text = "Tree selection: " & String.Join(", ", selection.SelectedNodeList)
        End Using
    End Sub

    Private Sub ShowProperties(sender As Object, e As EventArgs)
        ' Works on the live Gradient panel, so changes show on the form itself.
        Using properties As New PropertyDialog(Gradient)
            properties.Text = "Panel properties"
            properties.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Visual styles have to be enabled before the first window is created for the controls to use
    ''' them.
    ''' </summary>
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New ExampleForm())
    End Sub
End Class
