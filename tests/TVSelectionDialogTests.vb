''' <summary>
''' Drives TVSelectionDialog on a seven-node tree as a user would, by clicking check boxes, pressing
''' its buttons and tool strip items, searching and managing presets. Helpers find the dialog's
''' single TriStateTreeView and locate nodes by text. They also turn every node's StateImageIndex
''' into a string of digits in tree order, which each test compares with expected patterns. Each
''' dialog is shown before use.
''' </summary>
Public Class TVSelectionDialogTests

    ''' <summary>
    ''' The tree order is root A a1 a2 B b1 C, which is the digit order the state strings use.
    ''' </summary>
    Private Shared Function NewTree() As TreeNode
        Dim root As New TreeNode("root")
        Dim a As TreeNode = root.Nodes.Add("A")
        a.Nodes.Add("a1")
        a.Nodes.Add("a2")
        root.Nodes.Add("B").Nodes.Add("b1")
        root.Nodes.Add("C")
        Return root
    End Function

    Private Shared Function TreeOf(Dialog As Form) As TriStateTreeView
        Return AllControls(Dialog).OfType(Of TriStateTreeView).Single()
    End Function

    Private Shared Function Node(Dialog As Form, Text As String) As TreeNode
        Return Search.AllNodes(TreeOf(Dialog).Nodes).Single(Function(n) n.Text = Text)
    End Function

    ''' <summary>Clicks the check box in front of the node, as a user would.</summary>
    Private Shared Sub ClickBox(Dialog As Form, Text As String)
        Dim target As TreeNode = Node(Dialog, Text)
        ' Eight pixels left of the label falls on the box in front of the node, so the tree's own
        ' click handling picks the new state instead of the test setting Checked.
        Dim x As Integer = target.Bounds.Left - 8
        Dim y As Integer = target.Bounds.Top + target.Bounds.Height \ 2
        ' Reflection reaches the protected handler, so the click runs the same code a mouse click
        ' would.
        Raise(TreeOf(Dialog), "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(target, MouseButtons.Left, 1, x, y))
    End Sub

    ''' <summary>0 unchecked, 1 checked, 2 mixed, for each node in the tree's order.</summary>
    Private Shared Function States(Dialog As Form) As String
        Return String.Join("", Search.AllNodes(TreeOf(Dialog).Nodes).Select(Function(n) n.StateImageIndex))
    End Function

    Private Shared Sub Click(Dialog As Form, Name As String)
        AllControls(Dialog).OfType(Of ToolStrip).Single().Items(Name).PerformClick()
    End Sub

    <Fact>
    Public Sub ClickingABox_ChecksTheSubtree_AndParentsShowAllNoneOrMixed()
        Dim dialog As New TVSelectionDialog(NewTree(), New List(Of String))
        dialog.Show()
        TreeOf(dialog).ExpandAll()
        ' root A a1 a2 B b1 C
        Assert.Equal("0000000", States(dialog))
        ClickBox(dialog, "A")
        ' A and its children are checked; root is mixed because B and C are still clear.
        Assert.Equal("2111000", States(dialog))
        ClickBox(dialog, "a1")
        ' Clearing one child turns A mixed and keeps root mixed.
        Assert.Equal("2201000", States(dialog))
        ClickBox(dialog, "a1")
        ClickBox(dialog, "B")
        ClickBox(dialog, "C")
        ' All seven are checked, so root shows checked and its Checked property agrees.
        Assert.Equal("1111111", States(dialog))
        Assert.True(Node(dialog, "root").Checked)
        ClickBox(dialog, "root")
        Assert.Equal("0000000", States(dialog))
        Assert.False(Node(dialog, "a1").Checked)
    End Sub

    <Fact>
    Public Sub ChecksGoInFromTheCallersList_AndComeOutOnOk()
        Dim chosen As New List(Of String) From {"a1", "C"}
        Dim dialog As New TVSelectionDialog(NewTree(), chosen)
        dialog.Show()
        ' a1 and C come in checked, which makes A and root mixed.
        Assert.Equal("2210001", States(dialog))
        AllControls(dialog).OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
        Assert.Equal(DialogResult.OK, dialog.DialogResult)
        ' The caller's list is written back on OK, and the mixed parents are not added.
        Assert.Equal({"a1", "C"}, chosen)

        ' The True argument starts with every node checked.
        Dim all As New TVSelectionDialog(NewTree(), True)
        all.Show()
        Assert.Equal("1111111", States(all))
        AllControls(all).OfType(Of Button).Single(Function(b) b.Text = "Remove All").PerformClick()
        Assert.Equal("0000000", States(all))
        AllControls(all).OfType(Of Button).Single(Function(b) b.Text = "Select All").PerformClick()
        AllControls(all).OfType(Of Button).Single(Function(b) b.Text = "Expand All").PerformClick()
        Assert.True(Search.AllNodes(TreeOf(all).Nodes).All(Function(n) n.IsExpanded OrElse n.Nodes.Count = 0))
        AllControls(all).OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
        ' With everything checked, the list holds all seven names in tree order, parents included.
        Assert.Equal({"root", "A", "a1", "a2", "B", "b1", "C"}, all.SelectedNodeList)
    End Sub

    <Fact>
    Public Sub SearchFindsTheFirstNode_AndSearchNextTheNextOne()
        Dim dialog As New TVSelectionDialog(NewTree(), New List(Of String))
        dialog.Show()
        ' This queues the text for the input box the search opens. A plain "a" finds A before a1,
        ' so the match ignores case.
        Answer("a")
        Click(dialog, "SearchToolStripButton")
        Assert.Equal("A", TreeOf(dialog).SelectedNode.Text)
        ' Search next asks for its text again and moves on past the current selection.
        Answer("a")
        Click(dialog, "SearchNextToolStripButton")
        Assert.Equal("a1", TreeOf(dialog).SelectedNode.Text)
    End Sub

    <Fact>
    Public Sub Presets_AreListedSavedLoadedRenamedAndDeleted()
        Dim folder As String = ScratchFolder()
        ' A preset is an XML list of node names stored as name_tvp; the text file must not be
        ' listed.
        XML.WriteXML(Path.Combine(folder, "first_tvp"), New List(Of String) From {"b1"})
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "")
        Dim dialog As New TVSelectionDialog(NewTree(), New List(Of String) From {"a1"})
        dialog.Show()
        dialog.EnablePreset(folder, "tvp")
        dialog.FillPreset()
        Dim combo As ToolStripComboBox = dialog.PresetToolStripComboBox
        Assert.Equal({"first"}, combo.Items.Cast(Of String))

        ' An empty name saves nothing, so only the first preset file remains.
        combo.Text = ""
        Click(dialog, "SavePresetToolStripButton")
        Assert.Single(Directory.GetFiles(folder, "*_tvp"))
        combo.Text = "second"
        Click(dialog, "SavePresetToolStripButton")
        ' The new preset holds the dialog's current checks.
        Assert.Equal({"a1"}, XML.ReadXML(Path.Combine(folder, "second_tvp"), GetType(List(Of String))))
        Assert.Equal({"first", "second"}, combo.Items.Cast(Of String))

        combo.SelectedItem = "first"
        ' Loading first replaces the checks: a1 is cleared and only B's branch is checked.
        Assert.Equal("2000110", States(dialog))
        combo.SelectedItem = "second"
        Assert.Equal("2210000", States(dialog))

        Answer("third")
        ' Renaming moves the file as well and replaces the item in place.
        Click(dialog, "EditPresetNameToolStripButton")
        Assert.Equal({"first", "third"}, combo.Items.Cast(Of String))
        Assert.True(File.Exists(Path.Combine(folder, "third_tvp")))
        Assert.False(File.Exists(Path.Combine(folder, "second_tvp")))

        ' No window is queued here, so deleting the selected preset goes ahead without asking.
        Click(dialog, "DeletePresetToolStripButton")
        Assert.Equal({"first"}, combo.Items.Cast(Of String))
        Assert.False(File.Exists(Path.Combine(folder, "third_tvp")))
    End Sub
End Class
