' Stand-in for CodersLab.Windows.Controls.TreeView (multi-select TreeView library, not to be had).
' A TreeView whose SelectedNodes may hold more than one node: a plain click (or setting SelectedNode) selects
' that node alone; a Ctrl-click adds a node to the selection, or takes it out when it is selected already,
' as far as SelectionMode allows (MultiSelectSameLevel: only nodes of the level of the nodes selected so far;
' a node that doesn't fit starts a new selection). Selected nodes are shown with SelectionBackColor.

Public Class TreeView
    Inherits System.Windows.Forms.TreeView

    Private ReadOnly _selectedNodes As NodesCollection
    Private _selectionMode As TreeViewSelectionMode = TreeViewSelectionMode.SingleSelect
    Private _selectionBackColor As Color = SystemColors.Highlight
    Private _ctrlDown As Boolean

    Public Sub New()
        _selectedNodes = New NodesCollection(Me)
    End Sub

    Public ReadOnly Property SelectedNodes() As NodesCollection
        Get
            Return _selectedNodes
        End Get
    End Property

    Public Property SelectionMode() As TreeViewSelectionMode
        Get
            Return _selectionMode
        End Get
        Set(ByVal value As TreeViewSelectionMode)
            _selectionMode = value
        End Set
    End Property

    Public Property SelectionBackColor() As Color
        Get
            Return _selectionBackColor
        End Get
        Set(ByVal value As Color)
            _selectionBackColor = value
            _selectedNodes.Repaint()
        End Set
    End Property

    ' The tree raises no select events for a click on its current node, so that case is handled here: a
    ' Ctrl-click takes the node out of the selection (the last one stays), a plain click selects it alone.
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        Dim node As TreeNode = GetNodeAt(e.Location)
        If node IsNot Nothing AndAlso node Is MyBase.SelectedNode AndAlso e.Button = MouseButtons.Left Then
            If Not IsMultiSelectClick() Then
                _selectedNodes.Clear()
                _selectedNodes.Add(node)
            ElseIf _selectedNodes.Contains(node) Then
                If _selectedNodes.Count > 1 Then _selectedNodes.Remove(node)
            ElseIf FitsSelection(node) Then
                _selectedNodes.Add(node)
            Else
                _selectedNodes.Clear()
                _selectedNodes.Add(node)
            End If
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnBeforeSelect(ByVal e As TreeViewCancelEventArgs)
        If e.Node IsNot Nothing AndAlso IsMultiSelectClick() AndAlso _selectedNodes.Contains(e.Node) _
            AndAlso _selectedNodes.Count > 1 Then
            _selectedNodes.Remove(e.Node)
            e.Cancel = True
        End If
        MyBase.OnBeforeSelect(e)
    End Sub

    Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
        If e.Node IsNot Nothing Then
            If Not (IsMultiSelectClick() AndAlso FitsSelection(e.Node)) Then
                _selectedNodes.Clear()
            End If
            _selectedNodes.Add(e.Node)
        End If
        MyBase.OnAfterSelect(e)
    End Sub

    ' Mono forgets Control.ModifierKeys when a mouse button goes down, so the tree also follows the Ctrl key.
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        _ctrlDown = e.Control
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
        _ctrlDown = e.Control AndAlso e.KeyCode <> Keys.ControlKey
        MyBase.OnKeyUp(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        _ctrlDown = False
        MyBase.OnLostFocus(e)
    End Sub

    Private Function IsMultiSelectClick() As Boolean
        Return _selectionMode <> TreeViewSelectionMode.SingleSelect AndAlso (_ctrlDown OrElse (Control.ModifierKeys And Keys.Control) = Keys.Control)
    End Function

    Private Function FitsSelection(ByVal node As TreeNode) As Boolean
        If _selectedNodes.Count = 0 Then Return True
        Dim first As TreeNode = _selectedNodes(0)
        Select Case _selectionMode
            Case TreeViewSelectionMode.MultiSelectSameLevel
                Return node.Level = first.Level
            Case TreeViewSelectionMode.MultiSelectSameParent
                Return node.Parent Is first.Parent
            Case Else
                Return True
        End Select
    End Function

End Class
