Imports System.Runtime.CompilerServices

Public Module commonTools

    ''' <summary>
    ''' The index of the combo item whose text equals ItemText, -1 when none.
    ''' </summary>
    Public Function CheckIfInComboItems(ByVal Combo As ToolStripComboBox, ByVal ItemText As String) As Integer
        Return Combo.Items.IndexOf(ItemText)
    End Function

    ''' <summary>
    ''' Asks for a new text for the combo's current item and puts it in the item's place. An empty
    ''' or cancelled answer changes nothing. With KeepSelected the renamed item stays chosen.
    ''' </summary>
    Public Sub EditComboItem(ByVal Combo As ToolStripComboBox, ByVal EditWidth As Integer, ByVal KeepSelected As Boolean)
        Dim index As Integer = Combo.Items.IndexOf(Combo.Text)
        If index < 0 Then Exit Sub

        Dim newText As String = InputBox("New name :", "Edit Name", Combo.Text)
        If newText.Length = 0 OrElse newText = Combo.Text Then Exit Sub

        Combo.Items(index) = newText
        If KeepSelected Then Combo.SelectedIndex = index
    End Sub

    ''' <summary>
    ''' Sends a file or a folder to the recycle bin.
    ''' </summary>
    Public Sub RecycleFileOrFolder(ByVal FileOrFolder As String)
        If IO.Directory.Exists(FileOrFolder) Then
            FileIO.FileSystem.DeleteDirectory(FileOrFolder, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
        Else
            FileIO.FileSystem.DeleteFile(FileOrFolder, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
        End If
    End Sub

    ''' <summary>
    ''' Every item from StartIndex on that ListView.FindItemWithText would match: its text (or,
    ''' with IncludeSubItems, a subitem's text) equal to SearchText ignoring case, or starting
    ''' with it when IsPrefixSearch is set.
    ''' </summary>
    <Extension()>
    Public Function FindItemsWithText(ByVal LV As ListView, ByVal SearchText As String, ByVal IncludeSubItems As Boolean, ByVal StartIndex As Integer, ByVal IsPrefixSearch As Boolean) As List(Of ListViewItem)
        Dim found As New List(Of ListViewItem)
        For i As Integer = StartIndex To LV.Items.Count - 1
            Dim texts As IEnumerable(Of String) = {LV.Items(i).Text}
            If IncludeSubItems Then texts = LV.Items(i).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)
            If texts.Any(Function(t) If(IsPrefixSearch, t.StartsWith(SearchText, StringComparison.OrdinalIgnoreCase), String.Equals(t, SearchText, StringComparison.OrdinalIgnoreCase))) Then
                found.Add(LV.Items(i))
            End If
        Next
        Return found
    End Function

End Module
