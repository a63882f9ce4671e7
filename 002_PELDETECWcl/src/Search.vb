#Region "Imports"

Imports System.Collections
Imports System.Windows
Imports System.Windows.Forms
#End Region

Public Module Search
#Region "TreeView"
    ''' <summary>
    ''' SearchStr and LastIndex are ByRef, so the sub can write new values back into the caller's
    ''' variables.
    ''' </summary>
    Public Sub TextSearch(TV As TreeView, ByRef SearchStr As String, SearchLabel As String, ByRef LastIndex As UInteger)
        Dim answer As String = InputBox(SearchLabel, "Search", SearchStr)
        If answer.Length = 0 Then Exit Sub
        ' A changed text starts again from the top.
        If answer <> SearchStr Then LastIndex = 0
        SearchStr = answer

        Dim nodes As List(Of TreeNode) = AllNodes(TV.Nodes)
        ' From LastIndex to the end, then round from the top.
        For k As Integer = 0 To nodes.Count - 1
            Dim i As Integer = CInt((LastIndex + k) Mod nodes.Count)
            If Contains(nodes(i).Text, SearchStr) Then
                TV.SelectedNode = nodes(i)
                nodes(i).EnsureVisible()
                TV.Focus()
                LastIndex = CUInt(i + 1)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every node below Nodes, in the tree's order.
    ''' </summary>
    Friend Function AllNodes(Nodes As TreeNodeCollection) As List(Of TreeNode)
        Dim list As New List(Of TreeNode)
        For Each node As TreeNode In Nodes
            list.Add(node)
            list.AddRange(AllNodes(node.Nodes))
        Next
        Return list
    End Function

    Private Function Contains(Text As String, SearchStr As String) As Boolean
        Return Text.IndexOf(SearchStr, StringComparison.OrdinalIgnoreCase) >= 0
    End Function
#End Region

#Region "ListBox"
    Public Sub TextSearch(ILB As ListBox, ByRef SearchStr As String, SearchElementName As String, Optional StartIndex As Integer = 0)
        Dim answer As String = InputBox("Search " & SearchElementName & " :", "Search", SearchStr)
        If answer.Length = 0 Then Exit Sub
        SearchStr = answer

        For i As Integer = StartIndex To ILB.Items.Count - 1
            If Contains(ILB.GetItemText(ILB.Items(i)), SearchStr) Then
                ILB.ClearSelected()
                ILB.SelectedIndex = i
                ILB.TopIndex = i
                Exit Sub
            End If
        Next
    End Sub
#End Region

#Region "ListView"
    Public Sub TextSearch(LV As ListView, ByRef SearchStr As String, SearchElementName As String, Optional StartIndex As Integer = 0, Optional IncludeSubitems As Boolean = False)
        Dim answer As String = InputBox("Search " & SearchElementName & " :", "Search", SearchStr)
        If answer.Length = 0 Then Exit Sub
        SearchStr = answer

        Dim item As ListViewItem = FindLVItemContainingText(LV, IncludeSubitems, StartIndex, SearchStr)
        If item IsNot Nothing Then
            LV.SelectedItems.Clear()
            item.Selected = True
            item.EnsureVisible()
            LV.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The first item at or after StartIndex whose text (or, with searchSubs, a subitem's text)
    ''' contains searchTarget, ignoring case; Nothing when none.
    ''' </summary>
    Public Function FindLVItemContainingText(ByVal lv As ListView, _
 ByVal searchSubs As Boolean, ByVal StartIndex As Integer, _
 ByVal searchTarget As String) As ListViewItem

        For i As Integer = StartIndex To lv.Items.Count - 1
            Dim item As ListViewItem = lv.Items(i)
            If Contains(item.Text, searchTarget) Then Return item
            If searchSubs AndAlso item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(s) Contains(s.Text, searchTarget)) Then Return item
        Next
        Return Nothing
    End Function
#End Region

End Module 'Search

Public Class NodeSorter
    Implements IComparer

    Private SortNode As TreeNode
    Private m_SortType As String

    Public Sub New(node As TreeNode, ByVal sortType As String)
        SortNode = node
        Me.m_SortType = sortType
    End Sub

    ''' <summary>
    ''' Orders the children of SortNode by their text, descending when the sort type is "DESC";
    ''' other nodes compare as equal, so they keep their order.
    ''' </summary>
    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Dim nx As TreeNode = CType(x, TreeNode)
        Dim ny As TreeNode = CType(y, TreeNode)
        If nx.Parent IsNot SortNode OrElse ny.Parent IsNot SortNode Then Return 0
        Dim result As Integer = String.Compare(nx.Text, ny.Text)
        If String.Equals(m_SortType, "DESC", StringComparison.OrdinalIgnoreCase) Then Return -result
        Return result
    End Function
End Class

 Public Module StringFunctions
#Region "Accents"
    Public Function RemoveAccents(InputString As String) As String
        ' Decomposing splits each accented letter into its letter and its accent marks, which are
        ' then left out.
        Dim letters = InputString.Normalize(System.Text.NormalizationForm.FormD).Where(Function(c) Globalization.CharUnicodeInfo.GetUnicodeCategory(c) <> Globalization.UnicodeCategory.NonSpacingMark)
        Return New String(letters.ToArray()).Normalize(System.Text.NormalizationForm.FormC)
    End Function
#End Region

End Module 'StringFunctions
