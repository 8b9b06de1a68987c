' Shows a search as a tree in a multi-select TreeView and lets the user reshape it from a context
' menu. SetSearchCriteria stores a ConditionSet and rebuilds the tree from it. Group nodes carry a
' ConditionSet in Tag and leaf nodes a ConditionSpecification, and every menu action casts those
' tags back to edit the model directly. Grouping and ungrouping then call
' SetSearchCriteria(_searchCriteria) again so the tree matches the edited model, while an operator
' switch only relabels its node. Adding, editing and deleting criteria only raise events, so
' subscribers do that work. The node under the cursor is captured when the menu opens or on
' double-click, and the later menu clicks reuse it.
Imports CodersLab.Windows.Controls
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.Business


Namespace UserControls
Public Class UserControlViewSearchCriteria

#Region "Events"

    ''' <summary>
    ''' Passes on the TreeView's own sender and AfterSelect arguments unchanged.
    ''' </summary>
    Public Delegate Sub TreeViewNodeSelectedEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
    Public Event TreeViewNodeSelected As TreeViewNodeSelectedEventHandler

    ''' <summary>
    ''' The control changes neither the tree nor the model when it raises Delete, Edit or Add; any
    ''' handling lies with subscribers.
    ''' </summary>
    Public Delegate Sub TreeViewNodeDeleteEventHandler(ByVal SelectedNode As TreeNode)
    Public Event TreeViewNodeDelete As TreeViewNodeDeleteEventHandler

    Public Delegate Sub TreeViewNodeEditEventHandler(ByVal SelectedNode As TreeNode)
    Public Event TreeViewNodeEdit As TreeViewNodeEditEventHandler

    Public Delegate Sub TreeViewNodeAddEventHandler(ByVal SelectedNode As TreeNode)
    Public Event TreeViewNodeAdd As TreeViewNodeAddEventHandler

#End Region

#Region "Properties"

    ''' <summary>
    ''' Only the context menu checks this flag, so double-clicking a criterion still raises
    ''' TreeViewNodeEdit when read-only.
    ''' </summary>
    Private _isReadOnly As Boolean = False

    Public Property IsReadOnly() As Boolean
        Get
            Return _isReadOnly
        End Get

        Set(ByVal Value As Boolean)
            _isReadOnly = Value
        End Set
    End Property

    Public Property ControlTitle() As String
        Get
            Return LabelControlTitle.Text
        End Get

        Set(ByVal Value As String)
            LabelControlTitle.Text = Value
        End Set
    End Property


    ''' <summary>
    ''' When False, both "Any Request" items stay hidden, so no any-request group can be made from
    ''' the menu, though such groups in a given set still display.
    ''' </summary>
    Private _allowSearchAcrossMultipleRequests As Boolean = True

    Public Property AllowSearchAcrossMultipleRequests() As Boolean
        Get
            Return _allowSearchAcrossMultipleRequests
        End Get
        Set(ByVal Value As Boolean)
            _allowSearchAcrossMultipleRequests = Value
        End Set
    End Property


#End Region

#Region "Member Variables"


    ''' <summary>
    ''' Kept because, by the time a menu item is clicked, the cursor is over the menu rather than
    ''' the tree, so the click handlers cannot look the node up again.
    ''' </summary>
    Private _clickedNode As TreeNode
    ''' <summary>
    ''' The set last passed to SetSearchCriteria; grouping and ungrouping edit it and then rebuild
    ''' the tree from it.
    ''' </summary>
    Private _searchCriteria As FennoTor.WebLogAnalyzer.Types.ConditionSet
#End Region

#Region "Methods Available"

    ''' <summary>
    ''' Clearing SelectedNodes as well keeps nodes of the old tree out of the selection that the
    ''' menu handlers read. Passing Nothing leaves an empty tree.
    ''' </summary>
    Public Sub SetSearchCriteria(ByVal Criteria As FennoTor.WebLogAnalyzer.Types.ConditionSet)
        _searchCriteria = Criteria

        TreeViewSearchCriteria.Nodes.Clear()
        TreeViewSearchCriteria.SelectedNodes.Clear()

        If Criteria IsNot Nothing Then
            Dim searchNode As TreeNode = BuildTreeNodeFromConditionSet(Nothing, Criteria)
            ' A root set with neither specifications nor subsets yields no node, which leaves the
            ' tree empty.
            If searchNode IsNot Nothing Then
                TreeViewSearchCriteria.Nodes.Add(searchNode)
            End If

            TreeViewSearchCriteria.ExpandAll()
        End If
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns Nothing only when the set is Nothing or both of its arrays are Nothing; empty arrays
    ''' still give a group node with no children.
    ''' </summary>
    Private Function BuildTreeNodeFromConditionSet(ByVal ParentNode As TreeNode, ByVal CurrentConditionSet As FennoTor.WebLogAnalyzer.Types.ConditionSet) As TreeNode
        If CurrentConditionSet Is Nothing OrElse (CurrentConditionSet.Specification Is Nothing AndAlso CurrentConditionSet.SubConditionSet Is Nothing) Then
            Return Nothing
        End If

        Dim currentNode As New TreeNode()
        currentNode.Text = FormatConditionSetOperator(CurrentConditionSet.Operator)
        ' Later code casts Tag back to ConditionSet to change the operator or regroup.
        currentNode.Tag = CurrentConditionSet

        ' The root call passes Nothing, so the caller adds the returned node; nested calls attach
        ' themselves and their return value is ignored, which also drops empty child sets.
        If Not ParentNode Is Nothing Then
            ParentNode.Nodes.Add(currentNode)
        End If

        ' Criteria are added before subgroup nodes, so each group lists its criteria first, then
        ' its subgroups.
        If Not CurrentConditionSet.Specification Is Nothing Then
            For Each cs As FennoTor.WebLogAnalyzer.Types.ConditionSpecification In CurrentConditionSet.Specification
                Dim csNode As New TreeNode
                csNode.Text = FennoTor.WebLogAnalyzer.Business.SearchHelper.BuildSearchCriteriaDisplayText(cs)
                csNode.Tag = cs
                currentNode.Nodes.Add(csNode)
            Next
        End If

        ' Example: root AndGroup with specs A, B and one OrGroup subset holding C gives "AND
        ' (Single Request Matches)" with children A, B and "OR (Single Request Matches)", the last
        ' holding C.
        If Not CurrentConditionSet.SubConditionSet Is Nothing Then
            For Each cset As FennoTor.WebLogAnalyzer.Types.ConditionSet In CurrentConditionSet.SubConditionSet
                BuildTreeNodeFromConditionSet(currentNode, cset)
            Next
        End If

        Return currentNode
    End Function

    ''' <summary>
    ''' The exact type check makes this act only on group nodes. It returns True only when the
    ''' operator actually changed, and updates the node text in place without a rebuild, so
    ''' expansion and selection survive.
    ''' </summary>
    Private Function SwitchConditionSetOperator(ByVal ClickedNode As TreeNode, ByVal NewOperator As Enumerations.ConditionGroupOperator) As Boolean
        If ClickedNode IsNot Nothing AndAlso Not ClickedNode.Tag Is Nothing AndAlso ClickedNode.Tag.GetType() Is GetType(FennoTor.WebLogAnalyzer.Types.ConditionSet) Then
            Dim cset As FennoTor.WebLogAnalyzer.Types.ConditionSet = DirectCast(ClickedNode.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSet)
            If cset.Operator <> NewOperator Then
                cset.Operator = NewOperator
                ClickedNode.Text = FormatConditionSetOperator(NewOperator)
                Return True
            End If
        End If
        Return False
    End Function

    Private Function FormatConditionSetOperator(ByVal [Operator] As Enumerations.ConditionGroupOperator) As String
        Select Case [Operator]
            Case Enumerations.ConditionGroupOperator.AndGroup
                Return "AND (Single Request Matches)"
            Case Enumerations.ConditionGroupOperator.AndGroupAnyRequest
                Return "AND (Any Request Matches)"
            Case Enumerations.ConditionGroupOperator.OrGroup
                Return "OR (Single Request Matches)"
            Case Enumerations.ConditionGroupOperator.OrGroupAnyRequest
                Return "OR (Any Request Matches)"
            Case Else
                ' Falls back to the enum member name for any operator without a label.
                Return [Operator].ToString
        End Select
    End Function

    ''' <summary>
    ''' Moves the selected group's specifications into its parent, appended after the parent's own,
    ''' and its subgroups into the parent's subsets, from which the group is removed. The menu shows
    ''' Ungroup only on group nodes below the root, so selectedNode.Parent exists.
    ''' </summary>
    Private Sub UngroupSelectedItem()
        Dim selectedNode As TreeNode = TreeViewSearchCriteria.SelectedNode
        Dim currentCsetNode As FennoTor.WebLogAnalyzer.Types.ConditionSet = CType(selectedNode.Parent.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSet)

        Dim newSpecList As New ArrayList()
        If Not currentCsetNode.Specification Is Nothing Then
            For Each spec As FennoTor.WebLogAnalyzer.Types.ConditionSpecification In currentCsetNode.Specification
                newSpecList.Add(spec)
            Next
        End If

        ' Takes the group's criteria from the tree node's children, which mirror the model because
        ' the tree was built from it.
        For Each n As TreeNode In TreeViewSearchCriteria.SelectedNode.Nodes
            If n.Tag.GetType() Is GetType(FennoTor.WebLogAnalyzer.Types.ConditionSpecification) Then
                newSpecList.Add(CType(n.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSpecification))
            End If
        Next

        Dim newSubCondSetList As New ArrayList
        ' The parent's other subsets keep their order, and the group's own subsets go on the end.
        ' Example: parent specs [A], subsets [G, S], with G holding [B] and subset [T], becomes
        ' specs [A, B], subsets [S, T].
        For Each cset As FennoTor.WebLogAnalyzer.Types.ConditionSet In currentCsetNode.SubConditionSet
            If Not cset.Equals(CType(selectedNode.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSet)) Then
                newSubCondSetList.Add(cset)
            End If
        Next

        Dim selectedCset As FennoTor.WebLogAnalyzer.Types.ConditionSet = CType(selectedNode.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSet)
        If Not selectedCset.SubConditionSet Is Nothing Then
            newSubCondSetList.AddRange(selectedCset.SubConditionSet)
        End If

        currentCsetNode.SubConditionSet = DirectCast(newSubCondSetList.ToArray(GetType(FennoTor.WebLogAnalyzer.Types.ConditionSet)), FennoTor.WebLogAnalyzer.Types.ConditionSet())

        currentCsetNode.Specification = DirectCast(newSpecList.ToArray(GetType(FennoTor.WebLogAnalyzer.Types.ConditionSpecification)), FennoTor.WebLogAnalyzer.Types.ConditionSpecification())


        ' A full rebuild also clears the selection and expands every node.
        SetSearchCriteria(_searchCriteria)
    End Sub

    ''' <summary>
    ''' Moves the selected criteria out of their parent group into a new group with the given
    ''' operator, appended as the parent's last subset. Example: parent specs [A, B, C] with subsets
    ''' [S1]; selecting A and C and choosing OR leaves specs [B] and subsets [S1, OR{A, C}].
    ''' </summary>
    Private Sub AddConditionSetGroupingForSelectedNodes(ByVal NewSetOperator As Enumerations.ConditionGroupOperator)
        If TreeViewSearchCriteria.SelectedNodes.Count > 0 Then
            Dim newCondSet As New ConditionSet
            newCondSet.Operator = NewSetOperator

            ' The menu offers grouping on a multi-selection only when a criterion was clicked, so
            ' this parent is a group node.
            Dim currentSelectedNode As TreeNode = TreeViewSearchCriteria.SelectedNode.Parent
            Dim currentCsetNode As FennoTor.WebLogAnalyzer.Types.ConditionSet = CType(currentSelectedNode.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSet)

            Dim newSpecList As New ArrayList()
            Dim existingSpecList As New ArrayList()

            ' The new group's criteria follow the order of SelectedNodes.
            For Each n As TreeNode In TreeViewSearchCriteria.SelectedNodes
                newSpecList.Add(CType(n.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSpecification))
            Next

            ' Criteria left behind keep their original order in the parent.
            For Each n As TreeNode In currentSelectedNode.Nodes
                If n.Tag.GetType() Is GetType(FennoTor.WebLogAnalyzer.Types.ConditionSpecification) Then
                    Dim cspec As FennoTor.WebLogAnalyzer.Types.ConditionSpecification = DirectCast(n.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSpecification)
                    If Not newSpecList.Contains(cspec) Then
                        existingSpecList.Add(cspec)
                    End If
                End If
            Next

            newCondSet.Specification = DirectCast(newSpecList.ToArray(GetType(FennoTor.WebLogAnalyzer.Types.ConditionSpecification)), FennoTor.WebLogAnalyzer.Types.ConditionSpecification())
            currentCsetNode.Specification = DirectCast(existingSpecList.ToArray(GetType(FennoTor.WebLogAnalyzer.Types.ConditionSpecification)), FennoTor.WebLogAnalyzer.Types.ConditionSpecification())

            Dim cnt As Integer = 0

            ' cnt is the current subset count; ReDim Preserve with upper bound cnt adds one slot
            ' at index cnt. Example: two subsets give cnt 2 and three slots, with the new group at
            ' index 2; a Nothing array becomes one slot.
            If currentCsetNode.SubConditionSet Is Nothing OrElse currentCsetNode.SubConditionSet.GetLength(0) = 0 Then
                cnt = 0
            Else
                cnt = currentCsetNode.SubConditionSet.GetLength(0)
            End If


            ReDim Preserve currentCsetNode.SubConditionSet(cnt)
            currentCsetNode.SubConditionSet(cnt) = newCondSet

            SetSearchCriteria(_searchCriteria)

        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the cursor is not over a node.
    ''' </summary>
    Private Function GetClickedNode() As TreeNode
        'GetNodeAt uses client coordinates, so convert the screen position of the cursor
        'to client coordinates of the TreeView.
        Dim clientPos As Point = Me.TreeViewSearchCriteria.PointToClient(System.Windows.Forms.Cursor.Position)
        Return TreeViewSearchCriteria.GetNodeAt(clientPos)
    End Function

#End Region

#Region "Events"

    Private Sub TreeViewSearchCriteria_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewSearchCriteria.AfterSelect
        RaiseEvent TreeViewNodeSelected(sender, e)
    End Sub

    ''' <summary>
    ''' Only criteria open for editing; double-clicking a group node does nothing.
    ''' </summary>
    Private Sub TreeViewSearchCriteria_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeViewSearchCriteria.DoubleClick
        _clickedNode = GetClickedNode()
        If _clickedNode IsNot Nothing AndAlso _clickedNode.Tag IsNot Nothing Then
            If _clickedNode.Tag.GetType() Is GetType(FennoTor.WebLogAnalyzer.Types.ConditionSpecification) Then
                RaiseEvent TreeViewNodeEdit(_clickedNode)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decides which items to show from the clicked node's type, the selection size and the
    ''' parent's operator.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        _clickedNode = GetClickedNode()

        ' No menu in read-only mode, on an empty tree or off any node.
        If _isReadOnly OrElse TreeViewSearchCriteria.Nodes.Count = 0 Then
            e.Cancel = True
            Return
        ElseIf _clickedNode Is Nothing Then
            e.Cancel = True
            Return
        End If


        Dim isClickedNodeAlreadySelected As Boolean = False
        For Each n As TreeNode In TreeViewSearchCriteria.SelectedNodes
            If n.Equals(_clickedNode) Then
                isClickedNodeAlreadySelected = True
                Exit For
            End If
        Next

        If Not isClickedNodeAlreadySelected Then
            TreeViewSearchCriteria.SelectedNode = _clickedNode  'If clicked node is not part of the current selected node set, then reset selected nodes to the current clicked node. 
        End If
        ' True when the clicked node has a parent whose operator is a single-request AndGroup or
        ' OrGroup; the root has no parent and gets False. The cast holds because only group nodes
        ' have children.
        Dim isParentAMultiRequestSpanSet As Boolean = _clickedNode.Parent IsNot Nothing AndAlso (CType(_clickedNode.Parent.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSet).Operator = Enumerations.ConditionGroupOperator.AndGroup OrElse CType(_clickedNode.Parent.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSet).Operator = Enumerations.ConditionGroupOperator.OrGroup)

        ' Single-request items are hidden when any descendant subset is any-request, and
        ' any-request items under a single-request parent; so no offered operator change puts an
        ' any-request group below a single-request one.
        If _clickedNode.Tag.GetType Is GetType(FennoTor.WebLogAnalyzer.Types.ConditionSet) Then
            Dim doChildrenContainMultipleRequestGroup As Boolean = Me.DoChildrenContainMultipleRequestGroup(CType(_clickedNode.Tag, FennoTor.WebLogAnalyzer.Types.ConditionSet))

            ToolStripMenuItemAddCriteria.Visible = True
            ToolStripMenuItemDeleteCriteria.Visible = False
            ToolStripMenuItemEditCriteria.Visible = False
            ToolStripMenuItemOR.Visible = Not doChildrenContainMultipleRequestGroup
            ToolStripMenuItemAND.Visible = Not doChildrenContainMultipleRequestGroup
            ToolStripMenuItemOrAnyRequest.Visible = Not isParentAMultiRequestSpanSet AndAlso _allowSearchAcrossMultipleRequests
            ToolStripMenuItemAndAnyRequest.Visible = Not isParentAMultiRequestSpanSet AndAlso _allowSearchAcrossMultipleRequests
            ' Level 0 is the root, which has no parent to ungroup into.
            ToolStripMenuItemUngroup.Visible = _clickedNode.Level <> 0
        ElseIf _clickedNode.Tag.GetType Is GetType(FennoTor.WebLogAnalyzer.Types.ConditionSpecification) Then
            ' Grouping needs more than one selected criterion, Edit needs exactly one, and Ungroup
            ' never applies to a criterion.
            If TreeViewSearchCriteria.SelectedNodes.Count > 1 Then
                ToolStripMenuItemOR.Visible = True
                ToolStripMenuItemAND.Visible = True
                ToolStripMenuItemOrAnyRequest.Visible = Not isParentAMultiRequestSpanSet AndAlso _allowSearchAcrossMultipleRequests
                ToolStripMenuItemAndAnyRequest.Visible = Not isParentAMultiRequestSpanSet AndAlso _allowSearchAcrossMultipleRequests
            Else
                ToolStripMenuItemOR.Visible = False
                ToolStripMenuItemAND.Visible = False
                ToolStripMenuItemOrAnyRequest.Visible = False
                ToolStripMenuItemAndAnyRequest.Visible = False
            End If

            ToolStripMenuItemAddCriteria.Visible = True
            ToolStripMenuItemDeleteCriteria.Visible = True
            ToolStripMenuItemEditCriteria.Visible = TreeViewSearchCriteria.SelectedNodes.Count = 1
            ToolStripMenuItemUngroup.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checks descendants only, not CSet's own operator, depth-first, stopping at the first match.
    ''' Example: AndGroup &gt; OrGroup &gt; OrGroupAnyRequest returns True from the second recursion
    ''' level.
    ''' </summary>
    Private Function DoChildrenContainMultipleRequestGroup(ByVal CSet As FennoTor.WebLogAnalyzer.Types.ConditionSet) As Boolean
        If Not CSet Is Nothing AndAlso Not CSet.SubConditionSet Is Nothing Then
            For Each c As FennoTor.WebLogAnalyzer.Types.ConditionSet In CSet.SubConditionSet
                If c.Operator = Enumerations.ConditionGroupOperator.AndGroupAnyRequest OrElse c.Operator = Enumerations.ConditionGroupOperator.OrGroupAnyRequest Then
                    Return True
                ElseIf DoChildrenContainMultipleRequestGroup(c) Then
                    Return True
                End If
            Next
        End If


        Return False
    End Function

    ''' <summary>
    ''' Raises one event per selected node, in selection order.
    ''' </summary>
    Private Sub ToolStripMenuItemDeleteCriteria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemDeleteCriteria.Click
        For Each n As TreeNode In TreeViewSearchCriteria.SelectedNodes
            RaiseEvent TreeViewNodeDelete(n)
        Next
    End Sub

    Private Sub ToolStripMenuItemEditCriteria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemEditCriteria.Click
        For Each n As TreeNode In TreeViewSearchCriteria.SelectedNodes
            RaiseEvent TreeViewNodeEdit(n)
        Next
    End Sub

    Private Sub ToolStripMenuItemAddCriteria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAddCriteria.Click
        ' Passes the node captured when the menu opened, which may be a group or a criterion.
        RaiseEvent TreeViewNodeAdd(_clickedNode)
    End Sub

    Private Sub ToolStripMenuItemAND_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAND.Click
        ' With one node selected this switches the clicked group's operator; with several it wraps
        ' the selected criteria in a new group. The other three operator handlers follow the same
        ' rule.
        If TreeViewSearchCriteria.SelectedNodes.Count = 1 Then
            SwitchConditionSetOperator(_clickedNode, Enumerations.ConditionGroupOperator.AndGroup)
        ElseIf TreeViewSearchCriteria.SelectedNodes.Count > 1 Then
            AddConditionSetGroupingForSelectedNodes(Enumerations.ConditionGroupOperator.AndGroup)
        End If
    End Sub

    Private Sub ToolStripMenuItemOR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemOR.Click
        If TreeViewSearchCriteria.SelectedNodes.Count = 1 Then
            SwitchConditionSetOperator(_clickedNode, Enumerations.ConditionGroupOperator.OrGroup)
        ElseIf TreeViewSearchCriteria.SelectedNodes.Count > 1 Then
            AddConditionSetGroupingForSelectedNodes(Enumerations.ConditionGroupOperator.OrGroup)
        End If
    End Sub

    Private Sub ToolStripMenuItemAndAnyRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAndAnyRequest.Click
        If TreeViewSearchCriteria.SelectedNodes.Count = 1 Then
            SwitchConditionSetOperator(_clickedNode, Enumerations.ConditionGroupOperator.AndGroupAnyRequest)
        ElseIf TreeViewSearchCriteria.SelectedNodes.Count > 1 Then
            AddConditionSetGroupingForSelectedNodes(Enumerations.ConditionGroupOperator.AndGroupAnyRequest)
        End If
    End Sub

    Private Sub ToolStripMenuItemOrAnyRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemOrAnyRequest.Click
        If TreeViewSearchCriteria.SelectedNodes.Count = 1 Then
            SwitchConditionSetOperator(_clickedNode, Enumerations.ConditionGroupOperator.OrGroupAnyRequest)
        ElseIf TreeViewSearchCriteria.SelectedNodes.Count > 1 Then
            AddConditionSetGroupingForSelectedNodes(Enumerations.ConditionGroupOperator.OrGroupAnyRequest)
        End If
    End Sub

    Private Sub ToolStripMenuItemUngroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUngroup.Click
        UngroupSelectedItem()
    End Sub

#End Region

End Class
End Namespace
