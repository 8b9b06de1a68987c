' Lets the user edit a set of transaction definitions: add, remove, rename and reorder them, and
' pick one whose entry-page and additional criteria are shown in two child criteria controls. The
' list box shows transaction names in the same order as the set's Definitions array. Each selected
' name is looked up in the set by name, so names act as keys, and add and rename both avoid
' creating a duplicate. A caller assigns TransactionDefinitions, calls SetUpFormControls to fill
' the list, and reads the property back to get the edited set.
Namespace UserControls
Public Class UserControlTransactionIdentification

#Region "Private Variables"

    ''' <summary>
    ''' Working set that every edit changes. It is Nothing until the property is assigned, or until
    ''' the first add creates an empty set.
    ''' </summary>
    Private _transactionDefinitions As Types.TransactionDefinitionSet

#End Region

#Region "Exposed Properties"

    Public Property TransactionDefinitions() As Types.TransactionDefinitionSet
        Get
            Return _transactionDefinitions
        End Get
        Set(ByVal value As Types.TransactionDefinitionSet)
            If value IsNot Nothing Then
                ' Keeps what Duplicate returns, not the caller's instance, so edits made here go
                ' to that result and the caller gets them back through the getter.
                _transactionDefinitions = value.Duplicate
            Else
                _transactionDefinitions = Nothing
            End If
        End Set
    End Property

#End Region

#Region "Exposed Methods"

    ''' <summary>
    ''' Must run after TransactionDefinitions is assigned. It rebuilds the list, then refreshes
    ''' buttons and criteria panels for whatever is selected, which right after a rebuild is
    ''' nothing.
    ''' </summary>
    Public Sub SetUpFormControls()
        UpdateTransactionsListBox()
        HandleChangeInSelectedTransaction()
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Each button and selection event only forwards to a private method, so the behaviour lives in
    ''' the Private Methods region.
    ''' </summary>
    Private Sub ButtonAddTransaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddTransaction.Click
        AddNewTransactionType()
    End Sub

    Private Sub ButtonRemoveTransaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRemoveTransaction.Click
        RemoveSelectedTransactionType()
    End Sub

    Private Sub ListBoxDefinedTransactions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxDefinedTransactions.SelectedIndexChanged
        HandleChangeInSelectedTransaction()
    End Sub

    Private Sub ButtonRenameTransaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRenameTransaction.Click
        RenameSelectedTransaction()
    End Sub

    Private Sub ButtonMoveTransactionUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMoveTransactionUp.Click
        MoveSelectedTransactionsUp()
    End Sub

    Private Sub ButtonMoveTransactionDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMoveTransactionDown.Click
        MoveSelectedTransactionsDown()
    End Sub

#End Region

#Region "Private Methods"

    Private Sub MoveSelectedTransactionsUp()
        Dim _selectedIndex As Integer

        _selectedIndex = ListBoxDefinedTransactions.SelectedIndex

        ' Index 0 has no row above it and -1 means nothing is selected, so both are skipped. With
        ' index 2 selected, the set swaps entries 2 and 1, the list is rebuilt, and row 1 is
        ' reselected.
        If _selectedIndex > 0 AndAlso _selectedIndex < ListBoxDefinedTransactions.Items.Count Then
            _transactionDefinitions.SwitchTransactionsAtIndexes(_selectedIndex, _selectedIndex - 1)
            UpdateTransactionsListBox()
            ' The rebuild clears the list, so the moved row is selected again here. This raises
            ' SelectedIndexChanged, which refreshes the detail panels and the move buttons.
            ListBoxDefinedTransactions.SelectedIndex = _selectedIndex - 1
        End If

    End Sub

    Private Sub MoveSelectedTransactionsDown()
        Dim _selectedIndex As Integer

        _selectedIndex = ListBoxDefinedTransactions.SelectedIndex

        ' The last row cannot move down. With 3 items, index 2 fails the test because 2 < 2 is
        ' false, while index 1 swaps with index 2.
        If _selectedIndex >= 0 AndAlso _selectedIndex < ListBoxDefinedTransactions.Items.Count - 1 Then
            _transactionDefinitions.SwitchTransactionsAtIndexes(_selectedIndex, _selectedIndex + 1)
            UpdateTransactionsListBox()
            ListBoxDefinedTransactions.SelectedIndex = _selectedIndex + 1
        End If
    End Sub

    Private Sub RenameSelectedTransaction()
        Dim _selectedTransactionName As String
        Dim _renameTransactionForm As FormAddTextItem
        Dim _newTransactionName As String
        Dim _transactionDefinition As Types.TransactionDefinition

        If ListBoxDefinedTransactions.SelectedItem IsNot Nothing Then

            _selectedTransactionName = CStr(ListBoxDefinedTransactions.SelectedItem)

            If _selectedTransactionName IsNot Nothing Then
                _renameTransactionForm = New FormAddTextItem
                _renameTransactionForm.Text = "Rename Transaction"
                _renameTransactionForm.LabelPrompt.Text = "Please enter new transaction name"
                _renameTransactionForm.TextBoxTextItem.Text = _selectedTransactionName
                _renameTransactionForm.ShowDialog(ParentForm)
                _newTransactionName = _renameTransactionForm.TextBoxTextItem.Text.Trim

                ' The comparison is case sensitive, so a change only in letter case still counts
                ' as a rename. Cancel, or an unchanged name, does nothing.
                If _renameTransactionForm.DialogResult = Windows.Forms.DialogResult.OK AndAlso String.Compare(_selectedTransactionName, _newTransactionName, False) <> 0 Then
                    If _transactionDefinitions.GetDefinitionByName(_newTransactionName) IsNot Nothing Then
                        MsgBox("Transaction Name already exists.", MsgBoxStyle.Exclamation, "Error")
                    Else
                        _transactionDefinition = _transactionDefinitions.GetDefinitionByName(_selectedTransactionName)
                        _transactionDefinition.TransactionName = _newTransactionName
                        ' The definition is changed in place and only the matching list entry is
                        ' replaced, so the list is not rebuilt and the order stays the same.
                        ListBoxDefinedTransactions.Items(ListBoxDefinedTransactions.Items.IndexOf(_selectedTransactionName)) = _newTransactionName
                    End If

                End If
            End If

        End If

    End Sub

    Private Sub HandleChangeInSelectedTransaction()
        Dim _selectedTransactionIndex As Integer
        Dim _selectedTransactionName As String
        Dim _selectedTransactionDefinition As Types.TransactionDefinition

        ' Criteria are cleared first so the child controls show nothing when no row is selected.
        ClearTransactionDetails()

        If ListBoxDefinedTransactions.SelectedItem IsNot Nothing Then
            _selectedTransactionIndex = ListBoxDefinedTransactions.SelectedIndex
            _selectedTransactionName = CStr(ListBoxDefinedTransactions.SelectedItem)

            ' The definition is found by its displayed name, which relies on names being unique
            ' within the set.
            _selectedTransactionDefinition = _transactionDefinitions.GetDefinitionByName(_selectedTransactionName)

            UserControlEntryPageCriteria.SearchCriteria = _
                _selectedTransactionDefinition.EntryPageCriteriaDefinition
            UserControlAdditionalCriteria.SearchCriteria = _
                _selectedTransactionDefinition.AdditionalCriteriaDefinition

            ' These conditions match the guards in the two move methods, so a button is only
            ' enabled when its move would take effect.
            ButtonMoveTransactionUp.Enabled = _selectedTransactionIndex > 0 AndAlso _selectedTransactionIndex < ListBoxDefinedTransactions.Items.Count
            ButtonMoveTransactionDown.Enabled = _selectedTransactionIndex >= 0 AndAlso _selectedTransactionIndex < ListBoxDefinedTransactions.Items.Count - 1

            ButtonRenameTransaction.Enabled = True
            ButtonRemoveTransaction.Enabled = True
            UserControlEntryPageCriteria.Enabled = True
            UserControlAdditionalCriteria.Enabled = True
        Else
            ButtonMoveTransactionDown.Enabled = False
            ButtonMoveTransactionUp.Enabled = False
            ButtonRenameTransaction.Enabled = False
            ButtonRemoveTransaction.Enabled = False
            UserControlEntryPageCriteria.Enabled = False
            UserControlAdditionalCriteria.Enabled = False
        End If
        ' Runs in both branches so the child controls redraw with either the new criteria or the
        ' cleared ones.
        UserControlEntryPageCriteria.SetUpFormControls()
        UserControlAdditionalCriteria.SetUpFormControls()

    End Sub

    Private Sub ClearTransactionDetails()

        UserControlAdditionalCriteria.SearchCriteria = Nothing
        UserControlEntryPageCriteria.SearchCriteria = Nothing

    End Sub


    ''' <summary>
    ''' Items are added in Definitions order, which keeps list positions equal to the indexes used
    ''' by SwitchTransactionsAtIndexes. A missing set, or a Nothing array, leaves the list empty.
    ''' </summary>
    Private Sub UpdateTransactionsListBox()
        Dim _definedTransactions() As Types.TransactionDefinition

        ListBoxDefinedTransactions.Items.Clear()
        If _transactionDefinitions IsNot Nothing Then
            _definedTransactions = _transactionDefinitions.Definitions
            If _definedTransactions IsNot Nothing Then
                For Each _transaction As Types.TransactionDefinition In _definedTransactions
                    ListBoxDefinedTransactions.Items.Add(_transaction.TransactionName)
                Next
            End If
        End If

    End Sub

    Private Sub SelectTransaction(ByVal TransactionName As String)
        Dim _transactionFound As Boolean

        ListBoxDefinedTransactions.SelectedItems.Clear()

        _transactionFound = True
        For Each _item As String In ListBoxDefinedTransactions.Items
            If String.Compare(TransactionName, _item, True) = 0 Then
                _transactionFound = True
            End If
        Next

        ' Selection is made by assigning the name as the SelectedItem, so the list box selects the
        ' item equal to that name.
        ListBoxDefinedTransactions.SelectedItem = TransactionName
    End Sub

    Private Sub AddNewTransactionType()
        Dim _iteration As Integer
        Dim _newTransactionName As String
        Dim _newTransactionDefinition As Types.TransactionDefinition

        _iteration = 1
        _newTransactionName = String.Empty

        ' Tries NewTransaction1, NewTransaction2 and so on, and adds the first name not already in
        ' the set. If NewTransaction1 and NewTransaction2 exist, NewTransaction3 is added.
        Do
            If _transactionDefinitions Is Nothing Then
                _transactionDefinitions = New Types.TransactionDefinitionSet
            End If

            _newTransactionName = "NewTransaction" + _iteration.ToString

            If _transactionDefinitions.GetDefinitionByName(_newTransactionName) Is Nothing Then
                _newTransactionDefinition = New Types.TransactionDefinition
                _newTransactionDefinition.TransactionName = _newTransactionName
                _transactionDefinitions.Add(_newTransactionDefinition, False)
                Exit Do
            End If

            _iteration += 1
        Loop

        ' The list is rebuilt so the new entry appears, then it is selected and the details are
        ' refreshed to show it.
        UpdateTransactionsListBox()
        SelectTransaction(_newTransactionName)
        HandleChangeInSelectedTransaction()

    End Sub

    Private Sub RemoveSelectedTransactionType()
        Dim _selectedTransactionName As String

        If ListBoxDefinedTransactions.SelectedItems.Count > 0 Then
            ' Only the set changes inside this loop. The list is rebuilt afterwards, so the
            ' SelectedItems collection being enumerated is not altered during the loop.
            For Each _selectedTransactionName In ListBoxDefinedTransactions.SelectedItems
                _transactionDefinitions.Remove(_selectedTransactionName)
            Next

            UpdateTransactionsListBox()
            ' After the rebuild nothing is selected, so this clears the criteria panels and
            ' disables the per-transaction buttons.
            HandleChangeInSelectedTransaction()
        End If
    End Sub

#End Region

End Class
End Namespace
