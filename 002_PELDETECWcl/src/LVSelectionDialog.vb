' Lets the user build an ordered list of names picked from a fixed list of available entries, and
' hands it back through SelectedList. The constructor fills SourceListView from
' ElementWithDescription values. RightButton copies an entry into SelectionListView, and the Up,
' Down and Delete buttons reorder or remove entries there. Presets are XML-serialized List(Of
' String) files kept under UserDataFilePath in "\Preset\FilterDialogPresets\" with
' ExportPresetFileExt; EnablePreset fills the preset combo box from that folder. Loading a preset
' goes through SelectionListView_Update, while saving and OK first rebuild SelectedList from
' SelectionListView through PresetToolStripComboBox_Enter.
Imports System.ComponentModel
Imports System.IO
Imports PELDETEC.Wcl.commonTools

Public Class LVSelectionDialog


    ''' <summary>
    ''' Filled from SelectionListView on OK, on Save Preset and when the preset combo box is
    ''' entered.
    ''' </summary>
    Public SelectedList As New List(Of String)


    ''' <summary>
    ''' Every preset path is built by appending "\Preset\FilterDialogPresets\" to this value with
    ''' plain string concatenation.
    ''' </summary>
    Public UserDataFilePath As String
    ''' <summary>
    ''' Appended verbatim to a preset name to form its file name, and cut off again when listing, so
    ''' it must carry its own leading dot if one is wanted.
    ''' </summary>
    Public ExportPresetFileExt As String


    Private _CurrentDownLiText As String

    Private _selectionStartColor As Color
    Private _selectionStartIndex As Integer


#Region "ListView Selection Update"

    ''' <summary>
    ''' One available entry: Name is the first column and the text matched against presets,
    ''' Description starts the tooltip, and the two flags decide the text of the second and third
    ''' columns.
    ''' </summary>
    Public Structure ElementWithDescription
        Public Name As String
        Public Description As String
        Public MultipleAllowed As Boolean
        Public Mandatory As Boolean
    End Structure



    Public Sub New(ByVal SourceList As List(Of PELDETEC.Wcl.LVSelectionDialog.ElementWithDescription), _
                   ByVal _UserDataFilePath As String, _
                   ByVal _ExportPresetFileExt As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        UserDataFilePath = _UserDataFilePath
        ExportPresetFileExt = _ExportPresetFileExt

        ' Each source entry becomes a three-column row: name, "Mandatory" or empty, "Multiple
        ' Selection Allowed" or empty. For Description "Width" with both flags set, the tooltip
        ' becomes "Width |  Multiple Selection Allowed |  Mandatory".
        For Each E In SourceList

            Dim _mandatorytex As String = ""
            Dim _multipletext As String = ""
            Dim _texttip As String = E.Description

            ' The colon puts two statements on the single-line If, so the tooltip is only extended
            ' when the flag is set.
            If E.MultipleAllowed Then _multipletext = "Multiple Selection Allowed" : _texttip += " |  " + _multipletext
            If E.Mandatory Then _mandatorytex = "Mandatory" : _texttip += " |  " + _mandatorytex


            Dim _LVI As New System.Windows.Forms.ListViewItem(New String() {E.Name, _mandatorytex, _multipletext}, -1)
            _LVI.ToolTipText = _texttip
            SourceListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {_LVI})


        Next


    End Sub


    ''' <summary>
    ''' Replaces the whole selection with the given names in their given order, skipping any name
    ''' not found in SourceListView. Duplicates in the input are kept, and colour and tooltip come
    ''' from the first source row with that text; for example, input A, Z, A against source rows A
    ''' and B gives A, A.
    ''' </summary>
    Public Sub SelectionListView_Update(ByVal SelectedItemList As List(Of String))

        SelectionListView.Items.Clear()

        ' Built in the same order as SourceListView.Items, so an index in this list is also a
        ' valid index into the source rows.
        Dim _textlist As List(Of String) = SourceListView.Items.Cast(Of ListViewItem)().Select(Function(p) p.Text).ToList


        For Each _sell In SelectedItemList

            If _textlist.Contains(_sell) Then

                Dim _LVI As New System.Windows.Forms.ListViewItem _
                    (New String() {_sell}, _
                        -1, _
                        SourceListView.Items(_textlist.IndexOf(_sell)).ForeColor, Nothing, Nothing)

                _LVI.ToolTipText = SourceListView.Items(_textlist.IndexOf(_sell)).ToolTipText

                SelectionListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {_LVI})
            End If

        Next

    End Sub



    ''' <summary>
    ''' Stays True unless one of the rows returned by FindItemsWithText for "mandatory" has a text
    ''' missing from SelectionListView; with no such rows the result is True.
    ''' </summary>
    Public Function Are_Mandatory_Present() As Boolean
        ' Assigning to the function name sets the value returned when the loop ends without
        ' finding a missing row.
        Are_Mandatory_Present = True

        For Each mandal In SourceListView.FindItemsWithText("mandatory", True, 0, False)

            If Not CheckIfInSelectionList(mandal.Text) Then
                Return False

            End If

        Next

    End Function


    ''' <summary>
    ''' SelectedList is refreshed from SelectionListView before closing so the caller reads the
    ''' final order. Mandatory entries are not checked here.
    ''' </summary>
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click

        PresetToolStripComboBox_Enter(sender, e)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' SelectedList is left as it was, holding whatever an earlier save or combo entry put there.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies only the first selected source row, leaving it in the source list. A name already in
    ''' SelectionListView is refused, so this button never adds a duplicate, though a loaded preset
    ''' can.
    ''' </summary>
    Private Sub RightButton_Click(sender As System.Object, e As System.EventArgs) Handles RightButton.Click


        If SourceListView.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim optext As String = SourceListView.SelectedItems(0).Text


        ' move the selected list view item and subitem in selection listview
        If SelectionListView.Items.Count = 0 Then


            Dim _LVI As New System.Windows.Forms.ListViewItem(New String() {optext}, -1, SourceListView.SelectedItems(0).ForeColor, Nothing, Nothing)
            _LVI.ToolTipText = SourceListView.SelectedItems(0).ToolTipText
            SelectionListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {_LVI})


        Else


            ' Both branches add the same item; the empty-list branch only skips the duplicate
            ' search.
            If CheckIfInSelectionList(optext) Then

                Exit Sub

            Else

                Dim _LVI As New System.Windows.Forms.ListViewItem(New String() {optext}, -1, SourceListView.SelectedItems(0).ForeColor, Nothing, Nothing)
                _LVI.ToolTipText = SourceListView.SelectedItems(0).ToolTipText
                SelectionListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {_LVI})


            End If

        End If


    End Sub



    ''' <summary>
    ''' Moves the first selected item up one place by removing it and inserting a new item with the
    ''' same text, colour and tooltip. With A, B, C and C selected at index 2, C is removed and
    ''' inserted at 1, giving A, C, B. Nothing happens at the top or when the item above has the
    ''' same text.
    ''' </summary>
    Private Sub up_Click(sender As System.Object, e As System.EventArgs) Handles UpButton.Click
        If SelectionListView.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim optext As String = SelectionListView.SelectedItems(0).Text


        If CheckIfInUpPosition(optext) Then Exit Sub

        Dim position As Integer = SelectionListView.SelectedItems(0).Index

        Dim col_ForeColor As Color = SelectionListView.SelectedItems(0).ForeColor
        Dim item_tool_tip As String = SelectionListView.SelectedItems(0).ToolTipText

        ' Removing the item drops its selection, which is why its colour and tooltip were read
        ' first.
        SelectionListView.Items.RemoveAt(position)

        position = position - 1


        Dim _LVI As New System.Windows.Forms.ListViewItem(New String() {optext}, -1, col_ForeColor, Nothing, Nothing)
        _LVI.ToolTipText = item_tool_tip
        SelectionListView.Items.Insert(position, _LVI)


        ' Reselecting the new item lets repeated clicks keep moving the same entry.
        SelectionListView.Items(position).Selected = True

    End Sub

    ''' <summary>
    ''' Mirror of up_Click. With A, B, C and A selected at index 0, A is removed, leaving B, C, and
    ''' is inserted at 1, giving B, A, C.
    ''' </summary>
    Private Sub down_Click(sender As System.Object, e As System.EventArgs) Handles DownButton.Click
        If SelectionListView.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim optext As String = SelectionListView.SelectedItems(0).Text


        If CheckIfInDownPosition(optext) Then Exit Sub

        Dim position As Integer = SelectionListView.SelectedItems(0).Index

        Dim col_ForeColor As Color = SelectionListView.SelectedItems(0).ForeColor
        Dim item_tool_tip As String = SelectionListView.SelectedItems(0).ToolTipText

        SelectionListView.Items.RemoveAt(position)

        ' Index position+1 in the shortened list lands the item just after the neighbour that
        ' shifted up.
        position = position + 1


        Dim _LVI As New System.Windows.Forms.ListViewItem(New String() {optext}, -1, col_ForeColor, Nothing, Nothing)
        _LVI.ToolTipText = item_tool_tip
        SelectionListView.Items.Insert(position, _LVI)


        SelectionListView.Items(position).Selected = True

    End Sub

    ''' <summary>
    ''' Removes only the first selected item; its source row stays, so it can be added again.
    ''' </summary>
    Private Sub delete_Click(sender As System.Object, e As System.EventArgs) Handles DeleteButton.Click

        If SelectionListView.SelectedItems.Count = 0 Then
            Exit Sub
        End If


        Dim position As Integer = SelectionListView.SelectedItems(0).Index

        SelectionListView.Items.RemoveAt(position)


    End Sub


#End Region


#Region "Presets"

    ''' <summary>
    ''' Overwrites both path fields, then adds one combo entry per file matching "*" plus the
    ''' extension, with the extension cut off. Items are appended, so callers that refresh clear the
    ''' combo first. DirectoryInfo.GetFiles throws if the preset folder does not exist.
    ''' </summary>
    Public Sub EnablePreset(ByVal PreSetPath_ As String, ByVal PreSetExtension_ As String)

        Dim filterdlgpreset As String

        UserDataFilePath = PreSetPath_
        ExportPresetFileExt = PreSetExtension_

        ' populate lv selection by preset extension
        Dim di As DirectoryInfo = New DirectoryInfo(UserDataFilePath & "\Preset\FilterDialogPresets\")
        Dim diar1 As FileInfo() = di.GetFiles("*" & PreSetExtension_)

        Dim dra As FileInfo
        For Each dra In diar1

            ' LastIndexOf removes only the final occurrence of the extension, so "Mine.flt" with
            ' ".flt" becomes "Mine".
            filterdlgpreset = dra.Name.Remove(dra.Name.LastIndexOf(PreSetExtension_))
            PresetToolStripComboBox.Items.AddRange(New Object() {filterdlgpreset})

        Next


    End Sub


    ''' <summary>
    ''' Needs at least one selected entry. It then asks for a name, refuses names already on disk or
    ''' in the combo, writes the current selection as XML and relists the presets.
    ''' </summary>
    Private Sub SaveasPresetToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SavePresetToolStripButton.Click

        If SelectionListView.Items.Count < 1 Then

            MessageBox.Show("Preset cannot be saved if the selected list is empty." & Space(10), "Selection is Empty", MessageBoxButtons.OK, _
                                                     MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, _
                                                    MessageBoxOptions.DefaultDesktopOnly)
            Exit Sub

        End If


        ' GetFileNameWithoutExtension returns "SelectionProperties" unchanged, so that is the
        ' default name offered.
        Dim presetitle As String = _
    InputBox("Filter Dialog Preset :", "Select A Name in the Box below...", System.IO.Path.GetFileNameWithoutExtension("SelectionProperties"))


        Dim presetitleExtension As String = presetitle & ExportPresetFileExt


        ' The name must be non-empty, and the name plus extension must contain no invalid
        ' file-name characters. And evaluates both sides, which is harmless here.
        If (presetitle.Length <> 0) And presetitleExtension.IndexOfAny(System.IO.Path.GetInvalidFileNameChars) = -1 Then

            ' A result above -1 is treated as an existing combo entry with the same name.
            Dim presetindex As Integer = commonTools.CheckIfInComboItems(PresetToolStripComboBox, presetitle)

            If System.IO.File.Exists(UserDataFilePath & "\Preset\FilterDialogPresets\" & presetitleExtension) OrElse presetindex > -1 Then

                MessageBox.Show("The Preset Name Already Exists" & vbCrLf & _
                                "Please Select a New Name for the preset :" & Space(10), "Selection is Empty", MessageBoxButtons.OK, _
                                                     MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, _
                                                    MessageBoxOptions.DefaultDesktopOnly)
                Exit Sub

            Else

                'SAVE PRESET
                PresetToolStripComboBox_Enter(sender, e)
                Dim _Serializer As System.Xml.Serialization.XmlSerializer
                Dim _textwriter As System.IO.TextWriter


                ' The serializer is built for List(Of String), the same type PreSetLoad
                ' deserializes, so saved files load back.
                _Serializer = New System.Xml.Serialization.XmlSerializer(SelectedList.GetType)
                ' False means overwrite, but an existing file of that name was already refused
                ' above.
                _textwriter = New System.IO.StreamWriter(UserDataFilePath & "\Preset\FilterDialogPresets\" & presetitle & ExportPresetFileExt, False)
                _Serializer.Serialize(_textwriter, SelectedList)
                _textwriter.Close()

                ' repopulate the presets
                PresetToolStripComboBox.Items.Clear()
                ' Clearing the items and text before EnablePreset avoids duplicate entries, since
                ' EnablePreset only appends.
                PresetToolStripComboBox.Text = ""

                ' populate lv selection by preset extension
                EnablePreset(UserDataFilePath, ExportPresetFileExt)

            End If
        Else

            MessageBox.Show("The following characters : " & vbCrLf & _
                            System.IO.Path.GetInvalidFileNameChars & vbCrLf & _
                             "are not allowed in file or Preset names. " & vbCrLf & _
                                                        "Please Remove them from the Preset name." & Space(10), "Selection is Empty", MessageBoxButtons.OK, _
                                                             MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, _
                                                            MessageBoxOptions.DefaultDesktopOnly)


        End If

    End Sub

    Private Sub QuestionToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles QuestionToolStripButton.Click

        MessageBox.Show("To Save A Preset :" & vbCrLf & vbCrLf & _
                        "Select one or more items in the ""Available Properties"" Listview..." & vbCrLf & _
                        "Then Right-Click on the selected item and from the menu choose ""Save"" " & vbCrLf & _
                        "or Click on Left-Top Most Icon in the toolbar." & vbCrLf & _
                        "When prompted, press on the ""Ok"" button." & vbCrLf & _
                        "Lastly, input a unique name for the preset you wish to save," & vbCrLf & _
                        "the press the Ok button..." & vbCrLf & _
                        "Good luck." & Space(30) _
                        , "Preset Help.", MessageBoxButtons.OK, _
                                                 MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
                                                MessageBoxOptions.DefaultDesktopOnly)

    End Sub

    ''' <summary>
    ''' Any file can be chosen through "All files". It is loaded into the selection through
    ''' PreSetLoad but not added to the combo unless it lies in the preset folder with the right
    ''' extension.
    ''' </summary>
    Private Sub ImportPresetToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImportPresetToolStripButton.Click

        Dim ImportFilter As String
        ImportFilter = "Filter Dialog Preset Files (" & ExportPresetFileExt & ")|" & "*" & ExportPresetFileExt & "|All files |*.*"

        Dim openfileasDialog1 As New OpenFileDialog
        With openfileasDialog1
            .Filter = ImportFilter
            .InitialDirectory = UserDataFilePath & "\Preset\FilterDialogPresets\"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                PreSetLoad(.FileName)
            End If

        End With

    End Sub


    ''' <summary>
    ''' The file path is rebuilt from the folder, the combo text and the extension, matching how
    ''' EnablePreset stripped it.
    ''' </summary>
    Private Sub PresetToolStripComboBox_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles PresetToolStripComboBox.SelectedIndexChanged

        PreSetLoad(UserDataFilePath & "\Preset\FilterDialogPresets\" & PresetToolStripComboBox.Text & ExportPresetFileExt)

    End Sub

    ''' <summary>
    ''' A missing file is silently ignored. On any read or deserialize failure, the stream is
    ''' closed, a message is shown and the combo text is cleared. On success the selection is
    ''' replaced through SelectionListView_Update, which drops names not in the source list;
    ''' SelectedList itself is not touched.
    ''' </summary>
    Private Sub PreSetLoad(ByVal FileWithPath As String)

        If Not System.IO.File.Exists(FileWithPath) Then
            Exit Sub
        End If


        Dim fs As System.IO.FileStream = Nothing
        Try

            ' Create an instance of the XmlSerializer specifying type and namespace.
            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(List(Of String)))

            ' A FileStream is needed to read the XML document.
            fs = New System.IO.FileStream(FileWithPath, _
            System.IO.FileMode.Open)
            Dim reader As System.Xml.XmlReader = _
            System.Xml.XmlReader.Create(fs)

            ' Use the Deserialize method to restore the object's state.
            Dim _selectedLIST As List(Of String) = DirectCast(serializer.Deserialize(reader), List(Of String))
            ' The stream is closed before the list is updated, so the file is released even if
            ' updating the view fails.
            fs.Close()


            SelectionListView_Update(_selectedLIST)

        Catch
            If fs IsNot Nothing Then fs.Close()

            MessageBox.Show("Unable to Load Preset '" & System.IO.Path.GetFileName(FileWithPath) & "' ." & vbCrLf & _
                            "The preset file might be corrupted" & vbCrLf & vbCrLf & _
            "Please Check the Preset Folder and Remove it if necessary...", "Error!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)

            PresetToolStripComboBox.Text = ""

            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Besides handling focus on the combo, this is the routine that copies SelectionListView texts
    ''' into SelectedList in display order; OK and Save call it directly for that.
    ''' </summary>
    Private Sub PresetToolStripComboBox_Enter(sender As System.Object, e As System.EventArgs) Handles PresetToolStripComboBox.Enter

        SelectedList.Clear()


        For Each LVSI As ListViewItem In SelectionListView.Items

            SelectedList.Add(LVSI.Text)

        Next


    End Sub

    ''' <summary>
    ''' Keeps the name from before editing, so the rename can compare against it and build the old
    ''' file path.
    ''' </summary>
    Private _preset_Text As String
    ''' <summary>
    ''' Does nothing with an empty combo text. If editing changes the text, the preset file is moved
    ''' to the new name; File.Move throws if the old file is missing or the new one already exists.
    ''' </summary>
    Private Sub EditPresetNameToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles EditPresetNameToolStripButton.Click

        If Me.PresetToolStripComboBox.Text.Length = 0 Then
            Exit Sub
        End If

        Dim OldPresetname As String = PresetToolStripComboBox.Text

        _preset_Text = OldPresetname

        ' EDIT PRESET NAME
        commonTools.EditComboItem(PresetToolStripComboBox, 178, True)

        ' The preset file follows the new name.
        If PresetToolStripComboBox.Text <> _preset_Text Then
            IO.File.Move(UserDataFilePath & "\Preset\FilterDialogPresets\" & _preset_Text & ExportPresetFileExt, _
                         UserDataFilePath & "\Preset\FilterDialogPresets\" & PresetToolStripComboBox.Text & ExportPresetFileExt)
        End If


    End Sub


    ''' <summary>
    ''' Recycles the file for the current combo text only when it exists, then always clears and
    ''' relists the presets from disk.
    ''' </summary>
    Private Sub DeletePresetToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles DeletePresetToolStripButton.Click


        If IO.File.Exists(UserDataFilePath & "\Preset\FilterDialogPresets\" & PresetToolStripComboBox.Text & ExportPresetFileExt) Then

            commonTools.RecycleFileOrFolder(UserDataFilePath & "\Preset\FilterDialogPresets\" & PresetToolStripComboBox.Text & ExportPresetFileExt)

        End If


        ' repopulate the presets
        PresetToolStripComboBox.Items.Clear()
        PresetToolStripComboBox.Text = ""

        ' populate lv selection by preset extension
        EnablePreset(UserDataFilePath, ExportPresetFileExt)


    End Sub

#End Region

    ''' <summary>
    ''' Linear scan comparing each item's Text with the given name; the empty-list check only
    ''' short-cuts that scan.
    ''' </summary>
    Private Function CheckIfInSelectionList(ByVal selecteditem As String) As Boolean


        If SelectionListView.Items.Count = 0 Then
            Return False
        End If

        For Each LVSI As ListViewItem In SelectionListView.Items
            If LVSI.Text = selecteditem Then
                Return True
            End If

        Next

        Return False

    End Function


    ''' <summary>
    ''' True means the selected item should not move up: it is already at index 0, or the item above
    ''' has the same text, so swapping would change nothing visible. Returns False when nothing is
    ''' selected.
    ''' </summary>
    Private Function CheckIfInUpPosition(ByVal selecteditem As String) As Boolean

        If SelectionListView.SelectedItems.Count = 0 Then
            Return False
        End If

        Dim position As Integer = SelectionListView.SelectedItems(0).Index

        If position = 0 Then
            Return True
        End If

        If selecteditem = SelectionListView.Items(position - 1).Text Then
            Return True
        End If

        Return False

    End Function


    ''' <summary>
    ''' Mirror of CheckIfInUpPosition for the last index and the item below.
    ''' </summary>
    Private Function CheckIfInDownPosition(ByVal selecteditem As String) As Boolean

        If SelectionListView.SelectedItems.Count = 0 Then
            Return False
        End If

        Dim position As Integer = SelectionListView.SelectedItems(0).Index

        If position = (SelectionListView.Items.Count - 1) Then
            Return True
        End If

        If selecteditem = SelectionListView.Items(position + 1).Text Then
            Return True
        End If

        Return False

    End Function

End Class
