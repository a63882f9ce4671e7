Imports System.Windows.Forms.VisualStyles

''' <summary>
''' A TreeView whose nodes carry a three-state check box (StateImageIndex 0 unchecked, 1 checked,
''' 2 mixed). Clicking a box checks or unchecks the node with its whole subtree; each parent shows
''' checked when all its children are, unchecked when none is, mixed otherwise. TreeNode.Checked is
''' True for fully checked nodes.
''' </summary>
Public Class TriStateTreeView
    Inherits TreeView

    Public Sub New()
        StateImageList = New ImageList()
        For Each state As CheckBoxState In {CheckBoxState.UncheckedNormal, CheckBoxState.CheckedNormal, CheckBoxState.MixedNormal}
            Dim glyph As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(glyph)
                CheckBoxRenderer.DrawCheckBox(g, New Point(1, 1), state)
            End Using
            StateImageList.Images.Add(glyph)
        Next
    End Sub

    ''' <summary>
    ''' Checks or unchecks the node with its whole subtree, then updates its parents.
    ''' </summary>
    Public Sub CheckNode(ByVal Node As TreeNode, ByVal Checked As Boolean)
        SetState(Node, If(Checked, 1, 0))
        Dim parent As TreeNode = Node.Parent
        While parent IsNot Nothing
            Dim states = parent.Nodes.Cast(Of TreeNode).Select(Function(n) n.StateImageIndex).Distinct().ToList()
            SetStateOnly(parent, If(states.Count = 1 AndAlso states(0) <> 2, states(0), 2))
            parent = parent.Parent
        End While
    End Sub

    Private Sub SetState(ByVal Node As TreeNode, ByVal State As Integer)
        SetStateOnly(Node, State)
        For Each child As TreeNode In Node.Nodes
            SetState(child, State)
        Next
    End Sub

    Private Sub SetStateOnly(ByVal Node As TreeNode, ByVal State As Integer)
        Node.StateImageIndex = State
        Node.Checked = (State = 1)
    End Sub

    Protected Overrides Sub OnNodeMouseClick(ByVal e As TreeNodeMouseClickEventArgs)
        MyBase.OnNodeMouseClick(e)
        If HitTest(e.Location).Location = TreeViewHitTestLocations.StateImage Then
            CheckNode(e.Node, e.Node.StateImageIndex <> 1)
        End If
    End Sub

End Class
