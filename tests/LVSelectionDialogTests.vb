Imports Element = PELDETEC.Wcl.LVSelectionDialog.ElementWithDescription

Public Class LVSelectionDialogTests

    ''' <summary>
    ''' Date and Time are mandatory and Board may be chosen more than once; the dialog is shown so
    ''' its lists and buttons are live.
    ''' </summary>
    Private Shared Function NewDialog(Folder As String) As LVSelectionDialog
        Dim source As New List(Of Element) From {
            New Element With {.Name = "Date", .Description = "Day", .Mandatory = True},
            New Element With {.Name = "Time", .Description = "Hour", .Mandatory = True},
            New Element With {.Name = "Board", .Description = "Board name", .MultipleAllowed = True},
            New Element With {.Name = "Status", .Description = "Pass or fail"},
            New Element With {.Name = "Operator", .Description = "Who"}}
        Dim dialog As New LVSelectionDialog(source, Folder, ".lvp")
        dialog.Show()
        Return dialog
    End Function

    ''' <summary>
    ''' Searches every nested control; Single throws unless exactly one control of type T has that
    ''' name.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(Dialog As Form, Name As String) As T
        Return AllControls(Dialog).OfType(Of T).Single(Function(c) c.Name = Name)
    End Function

    Private Shared Sub Click(Dialog As Form, Name As String)
        ' The dialog has a single ToolStrip, whose items are looked up by name.
        AllControls(Dialog).OfType(Of ToolStrip).Single().Items(Name).PerformClick()
    End Sub

    Private Shared Function Selection(Dialog As Form) As IEnumerable(Of String)
        ' The texts of the selection list, in display order.
        Return Find(Of ListView)(Dialog, "SelectionListView").Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
    End Function

    ''' <summary>Moves the source element at Index to the selection, as a user would with -&gt;.</summary>
    Private Shared Sub Add(Dialog As Form, Index As Integer)
        Dim source As ListView = Find(Of ListView)(Dialog, "SourceListView")
        ' Clearing first makes sure only the element at Index is moved.
        source.SelectedItems.Clear()
        source.Items(Index).Selected = True
        Find(Of Button)(Dialog, "RightButton").PerformClick()
    End Sub

    Private Shared Sub SelectInSelection(Dialog As Form, Index As Integer)
        Dim selection As ListView = Find(Of ListView)(Dialog, "SelectionListView")
        selection.SelectedItems.Clear()
        selection.Items(Index).Selected = True
    End Sub

    <Fact>
    Public Sub Selection_IsBuiltInOrder_AndHandedToTheCallerOnOk()
        Dim dialog As LVSelectionDialog = NewDialog(ScratchFolder())
        Dim source As ListView = Find(Of ListView)(dialog, "SourceListView")
        ' A tooltip joins the description and the flag with " |  ", as in "Day |  Mandatory".
        Assert.Equal("Board name |  Multiple Selection Allowed", source.Items(2).ToolTipText)
        Assert.Equal("Day |  Mandatory", source.Items(0).ToolTipText)

        Add(dialog, 0)
        ' The source keeps all its items, so index 0 is still Date; Date allows no multiples, so
        ' the second add is ignored, and indexes 2 and 3 still give Board and Status.
        Add(dialog, 0)
        Add(dialog, 2)
        Add(dialog, 3)
        Assert.Equal({"Date", "Board", "Status"}, Selection(dialog))
        ' Time, the second mandatory element, is still missing.
        Assert.False(dialog.Are_Mandatory_Present())
        Add(dialog, 1)
        Assert.True(dialog.Are_Mandatory_Present())

        ' Up on the first item and Down on the last change nothing.
        SelectInSelection(dialog, 0)
        Find(Of Button)(dialog, "UpButton").PerformClick()
        SelectInSelection(dialog, 3)
        Find(Of Button)(dialog, "DownButton").PerformClick()
        Assert.Equal({"Date", "Board", "Status", "Time"}, Selection(dialog))
        ' Board moves down past Status, then Time moves up past Board, giving Date, Status, Time,
        ' Board.
        SelectInSelection(dialog, 1)
        Find(Of Button)(dialog, "DownButton").PerformClick()
        SelectInSelection(dialog, 3)
        Find(Of Button)(dialog, "UpButton").PerformClick()
        Assert.Equal({"Date", "Status", "Time", "Board"}, Selection(dialog))
        SelectInSelection(dialog, 1)
        ' Deleting Status leaves both mandatory elements in place.
        Find(Of Button)(dialog, "DeleteButton").PerformClick()
        Assert.True(dialog.Are_Mandatory_Present())

        Find(Of Button)(dialog, "OK_Button").PerformClick()
        Assert.Equal(DialogResult.OK, dialog.DialogResult)
        Assert.Equal({"Date", "Time", "Board"}, dialog.SelectedList)
    End Sub

    <Fact>
    Public Sub Presets_AreListedSavedLoadedRenamedAndDeleted()
        Dim folder As String = ScratchFolder()
        ' Presets live in Preset\FilterDialogPresets under the folder given to EnablePreset.
        Dim presets As String = Path.Combine(folder, "Preset", "FilterDialogPresets")
        Directory.CreateDirectory(presets)
        XML.WriteXML(Path.Combine(presets, "day.lvp"), New List(Of String) From {"Date", "Unknown", "Status"})
        XML.WriteXML(Path.Combine(presets, "night.lvp"), New List(Of String) From {"Time"})
        Dim dialog As LVSelectionDialog = NewDialog(folder)
        dialog.EnablePreset(folder, ".lvp")
        Dim combo As ToolStripComboBox = dialog.PresetToolStripComboBox
        ' Files are listed by name without extension; their order is not fixed, hence the sort.
        Assert.Equal({"day", "night"}, combo.Items.Cast(Of String).OrderBy(Function(n) n))

        combo.SelectedItem = "day"
        ' Loading day keeps only the names that exist in the source, so Unknown is dropped.
        Assert.Equal({"Date", "Status"}, Selection(dialog))

        Add(dialog, 4)
        Answer("shift")
        ' Saving writes the current selection under the answered name and adds that name to the
        ' combo.
        Click(dialog, "SavePresetToolStripButton")
        Assert.Equal({"Date", "Status", "Operator"}, XML.ReadXML(Path.Combine(presets, "shift.lvp"), GetType(List(Of String))))
        Assert.Contains("shift", combo.Items.Cast(Of String))

        Dim titles As New List(Of String)
        ' Answering with an existing name brings a second prompt, and the empty answer to it saves
        ' nothing, so night.lvp still holds only Time.
        Answer(titles, "night", "")
        Click(dialog, "SavePresetToolStripButton")
        Assert.Equal({"Select A Name in the Box below...", "Selection is Empty"}, titles)
        Assert.Equal({"Time"}, XML.ReadXML(Path.Combine(presets, "night.lvp"), GetType(List(Of String))))

        combo.SelectedItem = "shift"
        Answer("late")
        ' Renaming moves the preset's file and replaces its combo entry.
        Click(dialog, "EditPresetNameToolStripButton")
        Assert.False(File.Exists(Path.Combine(presets, "shift.lvp")))
        Assert.True(File.Exists(Path.Combine(presets, "late.lvp")))
        Assert.Contains("late", combo.Items.Cast(Of String))
        Assert.DoesNotContain("shift", combo.Items.Cast(Of String))

        ' Delete removes the current preset, late, from disk and from the combo.
        Click(dialog, "DeletePresetToolStripButton")
        Assert.False(File.Exists(Path.Combine(presets, "late.lvp")))
        Assert.Equal({"day", "night"}, combo.Items.Cast(Of String).OrderBy(Function(n) n))

        Dim empty As LVSelectionDialog = NewDialog(folder)
        titles.Clear()
        Answer(titles, "")
        ' With nothing selected, the save stops after one prompt and writes no file.
        Click(empty, "SavePresetToolStripButton")
        Assert.Equal({"Selection is Empty"}, titles)
        Assert.Equal(2, Directory.GetFiles(presets).Length)
    End Sub

    <Fact>
    Public Sub ACorruptPreset_ShowsTheErrorAndKeepsTheSelection()
        Dim folder As String = ScratchFolder()
        Dim presets As String = Path.Combine(folder, "Preset", "FilterDialogPresets")
        Directory.CreateDirectory(presets)
        ' The content is not XML, so reading this preset fails.
        File.WriteAllText(Path.Combine(presets, "broken.lvp"), "not xml")
        Dim dialog As LVSelectionDialog = NewDialog(folder)
        dialog.EnablePreset(folder, ".lvp")
        Add(dialog, 3)
        Dim titles As New List(Of String)
        Answer(titles, "")
        ' Choosing it shows one prompt titled Error!!!, leaves the selection unchanged and clears
        ' the combo's text.
        dialog.PresetToolStripComboBox.SelectedItem = "broken"
        Assert.Equal({"Error!!!"}, titles)
        Assert.Equal({"Status"}, Selection(dialog))
        Assert.Equal("", dialog.PresetToolStripComboBox.Text)
    End Sub

    <Fact>
    Public Sub Import_LoadsTheChosenFile()
        Dim folder As String = ScratchFolder()
        Dim file As String = Path.Combine(folder, "elsewhere.lvp")
        XML.WriteXML(file, New List(Of String) From {"Operator", "Date"})
        Dim dialog As LVSelectionDialog = NewDialog(folder)
        WhenShown(Sub(f)
                      ' The open-file dialog's name box is its editable combo; the path is typed
                      ' there and Open is pressed.
                      AllControls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                      Press(f, "Open")
                  End Sub)
        Click(dialog, "ImportPresetToolStripButton")
        ' The import keeps the file's order, with Operator before Date.
        Assert.Equal({"Operator", "Date"}, Selection(dialog))
    End Sub
End Class
