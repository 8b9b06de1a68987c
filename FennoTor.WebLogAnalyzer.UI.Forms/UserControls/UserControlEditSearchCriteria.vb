Imports System.Collections.ObjectModel
Imports FennoTor.WebLogAnalyzer.Business

Namespace UserControls
''' <summary>
''' Adds Add, Edit and Remove buttons around the view control and edits the set held in
''' SearchCriteria in place.
''' </summary>
Public Class UserControlEditSearchCriteria
	Private _searchCriteria As New Types.ConditionSet
	Private _allowSearchAcrossMultipleRequests As Boolean = True

	''' <summary>
	''' Returns or sets the potential condition set which was already present for 
	''' modification.
	''' </summary>
	Public Property SearchCriteria() As Types.ConditionSet
		Get
			Return _searchCriteria
		End Get
		Set(ByVal Value As Types.ConditionSet)
			' Nothing is replaced by an empty set, so the getter never returns Nothing;
			' AddSearchCriteria adds to it directly when no node is selected.
			If Value Is Nothing Then
				_searchCriteria = New Types.ConditionSet
			Else
				_searchCriteria = Value
			End If
		End Set
	End Property

	''' <summary>
	''' Gets and sets the title of the search criteria control.
	''' </summary>
	Public Property ControlTitle() As String
		Get
			Return UserControlViewSearchCriteria1.ControlTitle
		End Get
		Set(ByVal Value As String)
			UserControlViewSearchCriteria1.ControlTitle = Value
		End Set
	End Property

	Public Property AllowSearchAcrossMultipleRequests() As Boolean
		Get
			Return _allowSearchAcrossMultipleRequests
		End Get
		Set(ByVal Value As Boolean)
			_allowSearchAcrossMultipleRequests = Value
			' The value is kept both here and in the view control so the two agree.
			UserControlViewSearchCriteria1.AllowSearchAcrossMultipleRequests = Value
		End Set
	End Property

	''' <summary>
	''' Toggles the enabled state of the remove and edit buttons depending on whether a node has 
	''' been selected and if it is a top level node.
	''' </summary>
	Private Sub TreeViewSearchCriteria_Click(ByVal sender As Object, _
	ByVal e As System.Windows.Forms.TreeViewEventArgs)
		ToggleRemoveAndEditButtons()
	End Sub

	''' <summary>
	''' This is called when is the Add button is clicked.
	''' </summary>
	Private Sub ButtonAddSearchCriteria_Click(ByVal sender As System.Object, _
	ByVal e As System.EventArgs) Handles ButtonAddSearchCriteria.Click
		AddSearchCriteria()
		ToggleRemoveAndEditButtons()
	End Sub

	''' <summary>
	''' This is called when the Edit button is clicked.
	''' </summary>
	Private Sub ButtonEdit_Click(ByVal sender As System.Object, _
	ByVal e As System.EventArgs) Handles ButtonEdit.Click
		Dim nodeToEdit As Windows.Forms.TreeNode
		Dim selectedNodes As CodersLab.Windows.Controls.NodesCollection = UserControlViewSearchCriteria1.TreeViewSearchCriteria.SelectedNodes

		' Editing works on exactly one node; zero or several selected nodes do nothing.
		If selectedNodes Is Nothing OrElse _
		selectedNodes.Count <> 1 Then

			'No node selected or invalid nodes are selected.
		Else
			'Get first selected node for adding condition.
			nodeToEdit = selectedNodes(0)

			If Not nodeToEdit Is Nothing Then
				EditSearchCriteria(nodeToEdit)
			End If

			ToggleRemoveAndEditButtons()
		End If
	End Sub

	''' <summary>
	''' This is called when the remove button is clicked.
	''' </summary>
	Private Sub ButtonRemoveSearchCriteria_Click(ByVal sender As System.Object, _
	ByVal e As System.EventArgs) Handles ButtonRemoveSearchCriteria.Click
		Dim selectedNodes As CodersLab.Windows.Controls.NodesCollection
		Dim node As Windows.Forms.TreeNode

		selectedNodes = UserControlViewSearchCriteria1.TreeViewSearchCriteria.SelectedNodes

		If selectedNodes Is Nothing Then
			'No node selected.
		Else
			' Each selected node gets its own confirmation prompt, and answering No skips only
			' that node.
			For Each node In selectedNodes
				If Not node Is Nothing Then
					'Remove node from selected node's parent children collection and remove node from to-be-saved searchcriteria set.
					RemoveSearchCriteria(node)
				End If
			Next

			ToggleRemoveAndEditButtons()
		End If
	End Sub

	''' <summary>
	''' This is called when the remove option is selected.
	''' </summary>
	Private Sub UserControlViewSearchCriteria1_TreeViewNodeDelete(ByVal SelectedNode As Windows.Forms.TreeNode) Handles UserControlViewSearchCriteria1.TreeViewNodeDelete
		If Not SelectedNode Is Nothing Then
			'Remove node from selected node's parent children collection and remove node from to-be-saved searchcriteria set.
			RemoveSearchCriteria(SelectedNode)
		End If

		ToggleRemoveAndEditButtons()
	End Sub

	''' <summary>
	''' This is called when the edit option is selected.
	''' </summary>
	Private Sub UserControlViewSearchCriteria1_TreeViewNodeEdit(ByVal SelectedNode As Windows.Forms.TreeNode) Handles UserControlViewSearchCriteria1.TreeViewNodeEdit
		If Not SelectedNode Is Nothing Then
			EditSearchCriteria(SelectedNode)
		End If

		ToggleRemoveAndEditButtons()
	End Sub

	''' <summary>
	''' This is called when a node is selected from the Add option in the treeview.
	''' </summary>
	Private Sub UserControlViewSearchCriteria1_TreeViewNodeAdd(ByVal SelectedNode As Windows.Forms.TreeNode) Handles UserControlViewSearchCriteria1.TreeViewNodeAdd
		AddSearchCriteria()
		ToggleRemoveAndEditButtons()
	End Sub

	Private Sub UserControlViewSearchCriteria1_TreeViewNodeSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles UserControlViewSearchCriteria1.TreeViewNodeSelected
		ToggleRemoveAndEditButtons()
	End Sub

	''' <summary>
	''' This sets up the form. Refreshes the criteria which have been set.
	''' </summary>
	Public Sub SetUpFormControls()
		' Assigning SearchCriteria does not redraw the tree, so call this after setting it.
		UpdateSearchCriteriaList()
		ToggleRemoveAndEditButtons()
	End Sub

	''' <summary>
	''' Toggles the enabled state of the remove and edit buttons.
	''' </summary>
	Private Sub ToggleRemoveAndEditButtons()
		Dim selectedNode As Windows.Forms.TreeNode
		Dim selectedNodes As CodersLab.Windows.Controls.NodesCollection = UserControlViewSearchCriteria1.TreeViewSearchCriteria.SelectedNodes

		' Remove and Edit are enabled only for exactly one selected node whose Tag is exactly a
		' ConditionSpecification; a subclass does not match.
		If selectedNodes Is Nothing OrElse _
		selectedNodes.Count <> 1 Then
			'No node selected.
			ButtonRemoveSearchCriteria.Enabled = False
			ButtonEdit.Enabled = False
		Else
			selectedNode = selectedNodes(0)

			If Not selectedNode Is Nothing AndAlso _
			selectedNode.Tag.GetType Is GetType(Types.ConditionSpecification) Then

				ButtonRemoveSearchCriteria.Enabled = True
				ButtonEdit.Enabled = True
			Else
				ButtonRemoveSearchCriteria.Enabled = False
				ButtonEdit.Enabled = False
			End If
		End If
	End Sub

	''' <summary>
	''' Updates the list of search criteria in the treeview.
	''' </summary>
	Private Sub UpdateSearchCriteriaList()
		UserControlViewSearchCriteria1.SetSearchCriteria(_searchCriteria)
	End Sub

	''' <summary>
	''' Manages the adding of a condition item.
	''' </summary>
	Private Sub AddSearchCriteria()
		Dim addCriteriaForm As FormAddLogSearchCriteria
		Dim selectedNode As Windows.Forms.TreeNode = Nothing
		Dim selectedNodes As CodersLab.Windows.Controls.NodesCollection = UserControlViewSearchCriteria1.TreeViewSearchCriteria.SelectedNodes
		Dim conditionSet As Types.ConditionSet

		' With no selection the condition goes into the root set; with several selected nodes only
		' the first is used.
		If selectedNodes Is Nothing OrElse _
		selectedNodes.Count = 0 Then
			'No node is selected.
		Else
			'Get first selected node for adding condition.
			selectedNode = selectedNodes(0)
		End If

		addCriteriaForm = New FormAddLogSearchCriteria
		' Nothing opens the dialog empty for a new condition.
		addCriteriaForm.InitializeCriteria(Nothing)

		addCriteriaForm.ShowDialog(Me)

		If addCriteriaForm.DialogResult = Windows.Forms.DialogResult.OK Then
			conditionSet = Nothing

			If selectedNode Is Nothing Then
				conditionSet = SearchCriteria
			Else
				' A ConditionSet node takes the new condition directly; a specification node adds
				' it to its parent set, so it becomes a sibling. The parent's Tag must be a
				' ConditionSet.
				If selectedNode.Tag.GetType Is GetType(Types.ConditionSet) Then
					conditionSet = DirectCast(selectedNode.Tag, Types.ConditionSet)
				Else
					conditionSet = DirectCast(selectedNode.Parent.Tag, Types.ConditionSet)
				End If
			End If

			' This changes the set object inside _searchCriteria in place, and the tree is then
			' rebuilt from it.
			conditionSet.AddSearchCriteriaItem(addCriteriaForm.Criteria)
			UpdateSearchCriteriaList()
		End If

		' ShowDialog does not dispose the form when it closes, so it is disposed here on both OK
		' and cancel.
		addCriteriaForm.Dispose()
	End Sub

	Private Sub EditSearchCriteria(ByVal SelectedNode As Windows.Forms.TreeNode)
		Dim conditionList As Types.ConditionSet
		Dim editCriteriaForm As FormAddLogSearchCriteria
		Dim selectedCondition As Types.ConditionSpecification
		Dim selectedIndex As Integer

		If SelectedNode Is Nothing Then
			'No node is selected.
		Else
			' Only specification nodes can be edited; condition set nodes are ignored.
			If SelectedNode.Tag.GetType Is GetType(Types.ConditionSpecification) Then
				selectedCondition = DirectCast(SelectedNode.Tag, Types.ConditionSpecification)
				conditionList = DirectCast(SelectedNode.Parent.Tag, Types.ConditionSet)

				editCriteriaForm = New FormAddLogSearchCriteria
				editCriteriaForm.Criteria = selectedCondition
				editCriteriaForm.InitializeCriteria(selectedCondition)

				editCriteriaForm.ShowDialog(Me)

				If editCriteriaForm.DialogResult = Windows.Forms.DialogResult.OK Then
					' The edited result replaces the original at the same position, so condition
					' order is kept; the lookup needs the original object still in its parent's
					' array or an exception is thrown.
					selectedIndex = Array.IndexOf(conditionList.Specification, selectedCondition)

					If selectedIndex > -1 Then
						conditionList.Specification(selectedIndex) = editCriteriaForm.Criteria
					Else
						Throw New Exception("Old index not found.")
					End If

					UpdateSearchCriteriaList()
				End If

				editCriteriaForm.Dispose()
			End If
		End If
	End Sub

	''' <summary>
	''' Manages the removal of a condition item.
	''' </summary>
	Private Sub RemoveSearchCriteria(ByVal SelectedNode As Windows.Forms.TreeNode)
		Dim conditionList As Types.ConditionSet
		Dim selectedCondition As Types.ConditionSpecification

		If SelectedNode Is Nothing Then
			'No node is selected.
		Else
			If SelectedNode.Tag.GetType Is GetType(Types.ConditionSpecification) Then
				selectedCondition = DirectCast(SelectedNode.Tag, Types.ConditionSpecification)
				conditionList = DirectCast(SelectedNode.Parent.Tag, Types.ConditionSet)

				' A No answer leaves both the set and the tree unchanged.
				If MsgBox( _
				"Are you sure you want to remove the condition specification: " & Environment.NewLine & _
				SearchHelper.BuildSearchCriteriaDisplayText(selectedCondition), MsgBoxStyle.YesNo, "Confirm Remove") = MsgBoxResult.Yes Then

					conditionList.RemoveConditionSpecification(selectedCondition)

					UpdateSearchCriteriaList()
				End If
			End If
		End If
	End Sub
End Class
End Namespace
