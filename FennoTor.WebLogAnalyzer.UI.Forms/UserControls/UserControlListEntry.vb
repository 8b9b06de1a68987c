' A user control that collects a list of distinct string values for one comparison type chosen at
' construction. Values are entered either as trimmed text or, for Date and DateTime, through a
' date picker that takes the masked text box's place. The stored type later decides which input
' ButtonAdd_Click reads and clears. The Value property round-trips the list box: setting it clears
' and refills the list, and getting it copies the current items into a string array.
Imports FennoTor.WebLogAnalyzer.Types.Enumerations.ComparisonItemTypeEnum

Namespace UserControls
Public Class UserControlListEntry

#Region "Member Declarations"

    ''' <summary>
    ''' Set once by SetComparisonType during construction; both the add handler and its reset step
    ''' branch on it.
    ''' </summary>
    Dim _comparisonItemType As Types.Enumerations.ComparisonItemTypeEnum

    ''' <summary>
    ''' Stays Nothing for Text, and is assigned for Date and DateTime, so the add handler
    ''' dereferences it only on the date branches.
    ''' </summary>
    Dim _dateTimePicker As DateTimePicker

#End Region

#Region "Properties"

    Public Property Value() As String()
        Get
            ' Builds a new array on each read, so changing the returned array leaves the list box
            ' unchanged.
            Return GetTextValuesFromListBox()
        End Get
        Set(ByVal value As String())
            InitializeControlValue(value)
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New(ByVal ComparisonItemType As Types.Enumerations.ComparisonItemTypeEnum)
        MyBase.New()
        InitializeComponent()
        SetComparisonType(ComparisonItemType)
    End Sub

#End Region

#Region "Control Population Methods"

    ''' <summary>
    ''' Date and DateTime run the same replacement; only the Text case changes the label.
    ''' </summary>
    Private Sub SetComparisonType(ByVal ComparisonItemType As Types.Enumerations.ComparisonItemTypeEnum)
        _comparisonItemType = ComparisonItemType
        Select Case ComparisonItemType
            Case Types.Enumerations.ComparisonItemTypeEnum.Text
                Me.LabelEnterItem.Text = "Enter Text"
            Case Types.Enumerations.ComparisonItemTypeEnum.Date
                _dateTimePicker = UIHelper.ReplaceTextBoxWithDatePickerControl(Me.MaskedTextBoxValue, False, Me.Controls)
            Case Types.Enumerations.ComparisonItemTypeEnum.DateTime
                _dateTimePicker = UIHelper.ReplaceTextBoxWithDatePickerControl(Me.MaskedTextBoxValue, False, Me.Controls)
        End Select
    End Sub

    Private Sub InitializeControlValue(ByVal Value As String())
        'Add all values to the list box.
        ListBoxValueList.Items.Clear()
        ' Value must not be Nothing, since For Each over Nothing throws; duplicates are not
        ' filtered here, unlike in ButtonAdd_Click.
        For Each ValueEntry As String In Value
            ListBoxValueList.Items.Add(ValueEntry)
        Next
        'Deselect all items in the list.
        ListBoxValueList.SelectedItems.Clear()
    End Sub

#End Region

#Region "Get Values Methods"

    Private Function GetTextValuesFromListBox() As String()
        Dim FinalArrayList As New ArrayList
        Dim ListBoxItemText As String

        'Create array of values from listbox and add them to the arraylist.
        For Each ListBoxItemText In Me.ListBoxValueList.Items
            FinalArrayList.Add(ListBoxItemText)
        Next

        'Return the finalized arraylist as an array.
        Return FinalArrayList.ToArray(GetType(String))
    End Function

#End Region

#Region "General Methods"

    Private Sub EnableDisableRemoveButton()
        'If the selection item list is empty disable the remove button...else enable it.
        If (Me.ListBoxValueList.SelectedItems Is Nothing) OrElse (Me.ListBoxValueList.SelectedItems.Count = 0) Then
            Me.ButtonRemove.Enabled = False
        Else
            Me.ButtonRemove.Enabled = True
        End If
    End Sub

#End Region

#Region "Event Handlers"

#Region "Add Item Button Click"

    Private Sub ButtonAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonAdd.Click
        Dim ItemToAdd As String = String.Empty

        Select Case _comparisonItemType
            Case Types.Enumerations.ComparisonItemTypeEnum.Date, Types.Enumerations.ComparisonItemTypeEnum.DateTime
                ' Formats as full month name, day without a leading zero, and four-digit year, so
                ' the time part is dropped and two picks on the same day count as duplicates.
                ItemToAdd = Me._dateTimePicker.Value.ToString("MMMM d, yyyy")
            Case Types.Enumerations.ComparisonItemTypeEnum.Text
                ItemToAdd = Me.MaskedTextBoxValue.Text.Trim
        End Select

        ' ItemToAdd starts empty, so a type matching none of the cases also ends up here.
        If ItemToAdd Is Nothing OrElse ItemToAdd.Equals(String.Empty) Then
            ' Message to inform the user they must add a value 
            ' returns control to form
            MsgBox("No Value Provided")
            Exit Sub
        End If
        ' Contains uses string equality, which is case-sensitive, so "abc" and "ABC" can both be
        ' added.
        If Not Me.ListBoxValueList.Items.Contains(ItemToAdd) Then
            Me.ListBoxValueList.Items.Add(ItemToAdd)
            Select Case _comparisonItemType
                Case Types.Enumerations.ComparisonItemTypeEnum.Date, Types.Enumerations.ComparisonItemTypeEnum.DateTime
                    ' The input is cleared only after a successful add; on a duplicate it is kept
                    ' so the user can edit it.
                    Me._dateTimePicker.ResetText()
                Case Types.Enumerations.ComparisonItemTypeEnum.Text
                    Me.MaskedTextBoxValue.Text = String.Empty
            End Select
        Else
            MsgBox("Item already in list.")
        End If

    End Sub

#End Region

#Region "Remove Item Button Click"

    Private Sub ButtonRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonRemove.Click

        Dim SelectedItems As ListBox.SelectedObjectCollection = Me.ListBoxValueList.SelectedItems
        Dim ItemsToRemoveArray As New ArrayList
        Dim ItemToRemoveString As String

        'Load a array list of the items to remove to work around "list has changed
        'while enumerating issues".
        For Each ItemToRemove As String In SelectedItems
            ItemsToRemoveArray.Add(ItemToRemove)
        Next

        'Remove the item from the list box.
        For Each ItemToRemoveString In ItemsToRemoveArray
            ' Remove deletes the first matching entry; Add never inserts a duplicate, but the
            ' Value setter can.
            Me.ListBoxValueList.Items.Remove(ItemToRemoveString)
        Next
    End Sub

#End Region

#Region "List Box Click"

    Private Sub ListBoxValueList_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles ListBoxValueList.Click
        ' Selection is checked on click, so the Remove button is not refreshed here after a
        ' removal.
        EnableDisableRemoveButton()
    End Sub

#End Region

#End Region

End Class
End Namespace
