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
    End Sub
#End Region

#Region "ListBox"
    Public Sub TextSearch(ILB As ListBox, ByRef SearchStr As String, SearchElementName As String, Optional StartIndex As Integer = 0)
    End Sub
#End Region

#Region "ListView"
    Public Sub TextSearch(LV As ListView, ByRef SearchStr As String, SearchElementName As String, Optional StartIndex As Integer = 0, Optional IncludeSubitems As Boolean = False)
    End Sub
    ''' <summary>
    ''' This always returns Nothing, so callers must check for Nothing before using the item.
    ''' </summary>
    Public Function FindLVItemContainingText(ByVal lv As ListView, _
 ByVal searchSubs As Boolean, ByVal StartIndex As Integer, _
 ByVal searchTarget As String) As ListViewItem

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
    ''' This returns 0 for every pair, so every node counts as equal to every other.
    ''' </summary>
    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Return 0
    End Function
End Class

 Public Module StringFunctions
#Region "Accents"
    Public Function RemoveAccents(InputString As String) As String
        ' This returns Nothing for any input, including an empty string, so check the result
        ' before use.
        Return Nothing
    End Function
#End Region

End Module 'StringFunctions
