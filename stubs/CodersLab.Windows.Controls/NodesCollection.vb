' Stand-in for CodersLab.Windows.Controls.NodesCollection (multi-select TreeView library, not to be had).
' The nodes selected in a TreeView, in the order they were selected. A node in the collection is shown with
' the tree's SelectionBackColor; one taken out gets its own colours back. For Each walks a copy, so a loop
' may change the selection (or rebuild the tree) as it goes.

Public Class NodesCollection
    Implements IEnumerable(Of TreeNode)

    Private ReadOnly _owner As TreeView
    Private ReadOnly _nodes As New List(Of TreeNode)
    Private ReadOnly _colors As New Dictionary(Of TreeNode, Color())

    Friend Sub New(ByVal owner As TreeView)
        _owner = owner
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return _nodes.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As TreeNode
        Get
            Return _nodes(index)
        End Get
    End Property

    Public Sub Add(ByVal node As TreeNode)
        If node Is Nothing OrElse _nodes.Contains(node) Then Return
        _nodes.Add(node)
        _colors(node) = New Color() {node.BackColor, node.ForeColor}
        Paint(node)
    End Sub

    Public Sub Remove(ByVal node As TreeNode)
        If Not _nodes.Remove(node) Then Return
        Dim original As Color() = _colors(node)
        _colors.Remove(node)
        node.BackColor = original(0)
        node.ForeColor = original(1)
    End Sub

    Public Function Contains(ByVal node As TreeNode) As Boolean
        Return _nodes.Contains(node)
    End Function

    Public Sub Clear()
        For Each node As TreeNode In _nodes.ToArray()
            Remove(node)
        Next
    End Sub

    Friend Sub Repaint()
        For Each node As TreeNode In _nodes
            Paint(node)
        Next
    End Sub

    Private Sub Paint(ByVal node As TreeNode)
        node.BackColor = _owner.SelectionBackColor
        node.ForeColor = SystemColors.HighlightText
    End Sub

    Public Function GetEnumerator() As IEnumerator(Of TreeNode) Implements IEnumerable(Of TreeNode).GetEnumerator
        Return New List(Of TreeNode)(_nodes).GetEnumerator()
    End Function

    Private Function GetEnumeratorUntyped() As IEnumerator Implements IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function

End Class
