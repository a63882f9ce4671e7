Imports System.ComponentModel
Imports System.IO


Public Class TVSelectionDialog

    Dim _PresetAvailable As Boolean
    Dim _PresetPath, _PresetExtension As String
    Dim _CurrentNodeName As String
    Dim _DragThreshold As UInteger

    Public SelectedNodeList As System.Collections.Generic.List(Of String)


    Public Sub New(ByVal Tn As TreeNode, ByVal SelectedItemList As System.Collections.Generic.List(Of String), Optional ByVal SortTreeview As Boolean = False)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' add the passed node to the treeview '
        If Tn IsNot Nothing Then
            ' The subtree is cloned because a TreeNode can belong to only one TreeView, and
            ' ticking here must not change the caller's nodes.
            FilterSourceTreeView.Nodes.Add(DirectCast(Tn.Clone(), TreeNode))
        End If
        If SortTreeview Then FilterSourceTreeView.Sort()

        Call TreeViewCheck_Update(SelectedItemList)
    End Sub

    Public Sub New(ByVal Tn As TreeNode, ByVal SelectAll As Boolean, Optional ByVal SortTreeview As Boolean = False)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' add the passed node to the treeview '
        If Tn IsNot Nothing Then
            FilterSourceTreeView.Nodes.Add(DirectCast(Tn.Clone(), TreeNode))
        End If
        If SortTreeview Then FilterSourceTreeView.Sort()

        ' force the call of resetting the TN check status  '
        Call UpdateAllTn(SelectAll)
    End Sub


    Public Sub TreeViewCheck_Update(ByVal SelectedItemList As System.Collections.Generic.List(Of String))
        ' start by unchecking all the parent nodes of the Treeview 
        Call UpdateAllTn(False)
        ' This keeps the caller's list reference, not a copy, so changes through SelectedNodeList
        ' are visible to the caller.
        SelectedNodeList = SelectedItemList
        For Each node As TreeNode In Search.AllNodes(FilterSourceTreeView.Nodes)
            If SelectedItemList.Contains(node.Text) Then FilterSourceTreeView.CheckNode(node, True)
        Next
    End Sub

    Private Sub SelectAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllButton.Click
        Call UpdateAllTn(True)
    End Sub

    Private Sub RemoveAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAllButton.Click
        Call UpdateAllTn(False)
    End Sub

    Private Sub ExpandAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandAllButton.Click
        FilterSourceTreeView.ExpandAll()
    End Sub

    Private Sub SearchToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchToolStripButton.Click
        Call SearchTV()
    End Sub

    Private Sub SearchNextToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchNextToolStripButton.Click
        Call SearchTV()
    End Sub

    Private Sub SavePresetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavePresetToolStripButton.Click
        Call SaveSelectionToPreset()
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' make sure we update the list '

        Call UpdateSelectedNodeList()

        ' This is set before Close so the caller's ShowDialog returns OK.
        Dialogresult = System.Windows.Forms.DialogResult.OK
        Call Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

#Region " some functions to do/perform work "

    Public Sub UpdateAllTn(ByVal Checked As Boolean)
        FilterSourceTreeView.Refresh()
        If FilterSourceTreeView.Nodes.Count > 0 Then
            ' The constructors add at most one root node, so Nodes(0) covers the whole tree. With
            ' no node passed, nothing happens.
            Call UpdateTn(FilterSourceTreeView.Nodes(0), Checked)
        End If
    End Sub

    ''' <summary>
    ''' Sets the node and all its descendants to Checked, and updates its parents.
    ''' </summary>
    Public Sub UpdateTn(ByVal Tn As TreeNode, ByVal Checked As Boolean)
        FilterSourceTreeView.CheckNode(Tn, Checked)
    End Sub

    Public Sub EnablePreset(ByVal PreSetPath_ As String, ByVal PreSetExtension_ As String)
        Dim PathValid As Boolean = False
        Dim ExtensionValid As Boolean = False
        ' Reset first, so a failed check or an exception leaves the preset controls hidden.
        _PresetAvailable = False
        Try
            If Directory.Exists(PreSetPath_) Then
                PathValid = True
            End If
            ' Nothing is treated as an empty extension, so the length test does not throw.
            If PreSetExtension_ Is Nothing Then PreSetExtension_ = ""
            If PreSetExtension_.Length > 0 Then
                ExtensionValid = True
            End If

            _PresetAvailable = ExtensionValid And PathValid

            ' only if we have a valid search path and extension  '
            If _PresetAvailable Then
                _PresetPath = PreSetPath_
                _PresetExtension = PreSetExtension_
            End If

            PresetToolStripComboBox.Visible = _PresetAvailable
            SavePresetToolStripButton.Visible = _PresetAvailable
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Saves the checked nodes' texts under the name typed in the preset box and lists the name.
    ''' An empty name saves nothing.
    ''' </summary>
    Public Sub SaveSelectionToPreset()
        Dim PresetName As String = GetPreset()
        If PresetName.Length = 0 Then Exit Sub
        XML.WriteXML(PresetFile(PresetName), CheckedNodeTexts())
        If Not PresetToolStripComboBox.Items.Contains(PresetName) Then PresetToolStripComboBox.Items.Add(PresetName)
    End Sub

    ' A preset file is named <name>_<extension> in the preset folder, as FillPreset expects. '
    Private Function PresetFile(ByVal PresetName As String) As String
        Return Path.Combine(_PresetPath, PresetName & "_" & _PresetExtension)
    End Function


    ' It looks for the presets in the preset folder and lists their names '
    Public Sub FillPreset()
        ' The list is filled only once. Later calls keep the existing names even if the folder
        ' content changed.
        If PresetToolStripComboBox.Items.Count = 0 Then
            PresetToolStripComboBox.Items.Clear()
            Dim Tf As TextFile
            Dim FilePath As String
            Dim ColNames As String
            Dim ColArray() As String
            Dim I As Integer

            Tf = New TextFile()
            FilePath = _PresetPath
            ColNames = Tf.DirectoryGetFiles(FilePath, _PresetExtension)
            ' from here on the names of the preset should be in a string to '
            If ColNames.Length > 0 Then
                ' DirectoryGetFiles returns the file names joined by tabs.
                ColArray = ColNames.Split(vbTab)
                For I = 0 To ColArray.Length - 1
                    Dim ItemName As String = ColArray(I)
                    ' The preset name is the text before the first "_" plus extension, e.g.
                    ' "Daily_xml" with extension "xml" gives "Daily". Names without it, or
                    ' starting with it, are skipped.
                    Dim index As Integer = ItemName.IndexOf("_" & _PresetExtension)
                    If index > 0 Then
                        PresetToolStripComboBox.Items.Add(ItemName.Substring(0, index))
                    End If
                Next
            End If
        End If
    End Sub

    Public Function GetPreset() As String
        ' The combo box accepts typed text, so this may be a name not in the list.
        Return PresetToolStripComboBox.Text
    End Function

    Public Sub UpdateSelectedNodeList()
        ' The dialog made with SelectAll has no list of its own yet.
        If SelectedNodeList Is Nothing Then SelectedNodeList = New System.Collections.Generic.List(Of String)
        SelectedNodeList.Clear()
        SelectedNodeList.AddRange(CheckedNodeTexts())
    End Sub

    ' The text of every checked node, in the tree's order. '
    Private Function CheckedNodeTexts() As System.Collections.Generic.List(Of String)
        Return Search.AllNodes(FilterSourceTreeView.Nodes).Where(Function(n) n.Checked).Select(Function(n) n.Text).ToList()
    End Function

    Private Sub DeletePresetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeletePresetToolStripButton.Click
        Dim PresetName As String = GetPreset()
        If File.Exists(PresetFile(PresetName)) Then commonTools.RecycleFileOrFolder(PresetFile(PresetName))
        PresetToolStripComboBox.Items.Remove(PresetName)
        PresetToolStripComboBox.Text = ""
    End Sub

    Private Sub EditPresetNameToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditPresetNameToolStripButton.Click
        Dim OldPresetName As String = GetPreset()
        If OldPresetName.Length = 0 Then Exit Sub
        commonTools.EditComboItem(PresetToolStripComboBox, 178, True)
        If GetPreset() <> OldPresetName Then File.Move(PresetFile(OldPresetName), PresetFile(GetPreset()))
    End Sub


#End Region

#Region " Treeview node and QuickSearch functionality"

    Private Sub PresetToolStripComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetToolStripComboBox.SelectedIndexChanged
        Dim PresetList As System.Collections.Generic.List(Of String) = XML.ReadXML(PresetFile(GetPreset()), GetType(System.Collections.Generic.List(Of String)))
        If PresetList IsNot Nothing Then Call TreeViewCheck_Update(PresetList)
    End Sub

    Private _SearchText As String = ""
    Private _SearchIndex As UInteger

    ' Search and Search Next keep the text and the position between calls. '
    Private Sub SearchTV()
        Search.TextSearch(FilterSourceTreeView, _SearchText, "Search node :", _SearchIndex)
    End Sub


    Private Sub FilterSourceTreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FilterSourceTreeView.AfterSelect
        ' save the selected itemname here '
        _CurrentNodeName = e.Node.Text
    End Sub

    Private Sub FilterSourceTreeView_BeforeCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles FilterSourceTreeView.BeforeCheck
    End Sub


#End Region


    ' show the tooltip for the node if requested
    Public Property ShowTreeViewNodeToolTips As Boolean = True


End Class
