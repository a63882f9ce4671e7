''' <summary>
''' Tests the prompted text searches over ListView, ListBox and TreeView, NodeSorter, accent removal
''' and the network check. Each search test sets the prompt's answer with Answer and then checks
''' which item ends up selected and what is left in the text variable passed by reference. The tree
''' search also carries a UInteger position from call to call. Together the tests show that repeated
''' searches move on to the next match, that a new text starts the search again, and that an empty
''' answer changes nothing.
''' </summary>
Public Class LibraryModuleTests

    Private Shared Function NewTree() As TreeView
        Dim tree As New TreeView
        Dim root As TreeNode = tree.Nodes.Add("root")
        ' In depth-first order the nodes are root, beta, alpha one, alpha, gamma.
        root.Nodes.Add("beta").Nodes.Add("alpha one")
        root.Nodes.Add("alpha")
        root.Nodes.Add("gamma")
        Return tree
    End Function

    <Fact>
    Public Sub ListViewAndListBoxSearch_FindFirstThenNext_AndEmptyAnswerDoesNothing()
        Dim lv As New ListView
        lv.Items.Add("one").SubItems.Add("red")
        lv.Items.Add("two").SubItems.Add("Red")
        lv.Items.Add("three")
        Dim host As New Form
        host.Controls.Add(lv)
        host.Show()
        Dim text As String = ""
        Answer("RED")
        ' Searching subitems from index 0 finds red on item 0 regardless of case, and the answer
        ' is written back into text.
        Search.TextSearch(lv, text, "Element", 0, True)
        Assert.Equal("RED", text)
        Assert.True(lv.Items(0).Selected)
        Answer("red")
        ' From index 1 only item 1 is selected, through its subitem Red.
        Search.TextSearch(lv, text, "Element", 1, True)
        Assert.Equal({False, True, False}, lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Selected))
        ' With the flag False nothing is found from index 0, and with True nothing from index 2,
        ' where only three is left.
        Assert.Null(Search.FindLVItemContainingText(lv, False, 0, "red"))
        Assert.Null(Search.FindLVItemContainingText(lv, True, 2, "red"))

        Dim lb As New ListBox
        lb.Items.AddRange({"apple", "Pear", "pearl"})
        Answer("pear")
        ' pear first selects Pear at index 1; the search from index 2 then selects pearl.
        Search.TextSearch(lb, text, "Fruit")
        Assert.Equal(1, lb.SelectedIndex)
        Answer("pear")
        Search.TextSearch(lb, text, "Fruit", 2)
        Assert.Equal(2, lb.SelectedIndex)
        ' An empty answer keeps the previous text and the previous selection.
        Answer("")
        Search.TextSearch(lb, text, "Fruit")
        Assert.Equal("pear", text)
        Assert.Equal(2, lb.SelectedIndex)
        host.Close()
    End Sub

    <Fact>
    Public Sub TreeSearch_FindsNextMatches_WrapsToTheTop_AndRestartsOnANewText()
        Dim tree As TreeView = NewTree()
        Dim text As String = ""
        Dim position As UInteger = 0
        Dim found As New List(Of String)
        For i As Integer = 1 To 3
            Answer("alpha")
            ' position carries over from call to call, so the third search wraps past gamma back
            ' to alpha one.
            Search.TextSearch(tree, text, "Node", position)
            found.Add(tree.SelectedNode.Text)
        Next
        Assert.Equal({"alpha one", "alpha", "alpha one"}, found)

        Answer("GAMMA")
        Search.TextSearch(tree, text, "Node", position)
        Assert.Equal("gamma", tree.SelectedNode.Text)
        ' A new text restarts the search; gamma is the fifth node in depth-first order, hence 5.
        Assert.Equal(5UI, position)
    End Sub

    <Fact>
    Public Sub NodeSorter_SortsTheGivenNodesChildrenBothWays_AndLeavesOthers()
        Dim tree As TreeView = NewTree()
        Dim root As TreeNode = tree.Nodes(0)
        root.Nodes(0).Nodes.Add("aardvark")
        tree.TreeViewNodeSorter = New NodeSorter(root, "asc")
        tree.Sort()
        Assert.Equal({"alpha", "beta", "gamma"}, root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' Only the given node's children are sorted; beta's children keep the order they were
        ' added in.
        Assert.Equal({"alpha one", "aardvark"}, root.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))

        tree.TreeViewNodeSorter = New NodeSorter(root, "desc")
        tree.Sort()
        Assert.Equal({"gamma", "beta", "alpha"}, root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub

    <Fact>
    Public Sub RemoveAccents_TakesAccentsOffLetters()
        Assert.Equal("Creme brulee", StringFunctions.RemoveAccents("Crème brûlée"))
        Assert.Equal("", StringFunctions.RemoveAccents(""))
    End Sub

    <Fact>
    Public Sub WWW_Connected_AnswersWhetherANetworkOtherThanLoopbackIsUp()
        Dim up As Boolean = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().Any(
            Function(n) n.NetworkInterfaceType <> System.Net.NetworkInformation.NetworkInterfaceType.Loopback AndAlso
                        n.OperationalStatus = System.Net.NetworkInformation.OperationalStatus.Up)
        Assert.Equal(up, WWW.WWW_Connected())
    End Sub
End Class
