' A WinForms user control for picking a comparison field from a drop-down built from the
' ComparisonDataItem enumeration and, for fields that need one, entering a key value.
' InitializeControlData fills the list, restores an earlier ValueSelection and then shows or hides
' the key textbox. Changing the selection re-runs that visibility check and raises
' SelectedFieldNameChanged with the parsed enum value. The list holds display strings, which
' GeneralHelper maps back to enum names when SelectedValue builds a fresh ValueSelection.
Imports FennoTor.Foundation.Data
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Business

Namespace UserControls
Public Class UserControlFieldValueSelector

    Public Event SelectedFieldNameChanged(ByVal NewFieldName As Enumerations.ComparisonDataItem)

#Region " ReadOnly Properties "
    Public ReadOnly Property SelectedValue() As ValueSelection
        Get
            Return GetSelectedData()
        End Get
    End Property
#End Region

#Region " Events "
    Private Sub ComboBoxFieldName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFieldName.SelectedIndexChanged
        ' Visibility is updated before raising the event, so handlers see a key textbox that
        ' matches the new field.
        ValidateKeyValueTextboxVisibility()
        RaiseEvent SelectedFieldNameChanged(GetSelectedFieldName())
    End Sub
#End Region

#Region " Public Methods "
    Public Sub InitializeControlData(ByVal Criteria As ValueSelection, ByVal ShowDefault As Boolean)
        InitializeFieldNameDropDown(Criteria, ShowDefault)
        ValidateKeyValueTextboxVisibility()
    End Sub

    Public Function IsDataValid(ByRef Message As String) As Boolean
        Dim Field As String = DataUtil.GetSafeString(ComboBoxFieldName.SelectedItem)

        If Field Is Nothing OrElse Field.Equals(String.Empty) Then
            Message = "Field Name selection required."
            Return False
        ElseIf SelectedFieldNameRequiresKeyValue(Field) AndAlso TextBoxKeyValue.Text.Trim.Equals(String.Empty) Then
            Message = "Key value is required"
            Return False
        Else
            Return True
        End If
    End Function
#End Region

#Region " Private Methods "
    Private Function GetSelectedData() As ValueSelection
        Dim SelectionCriteria As New ValueSelection()

        SelectionCriteria.ValueField = GetSelectedFieldName()
        SelectionCriteria.KeyValue = TextBoxKeyValue.Text.Trim


        Return SelectionCriteria
    End Function

    Private Function GetSelectedFieldName() As Enumerations.ComparisonDataItem
        Dim Field As String
        Dim ReturnField As Enumerations.ComparisonDataItem = Enumerations.ComparisonDataItem.Undefined

        Field = DataUtil.GetSafeString(ComboBoxFieldName.SelectedItem)

        ' With no selection the result stays Undefined; otherwise the display text goes back to an
        ' enum name, which is then parsed.
        If Not Field.Equals(String.Empty) Then
            ReturnField = CType(GeneralHelper.GetEnumValueFromString(GetType(Enumerations.ComparisonDataItem), GeneralHelper.GetEnumNameFromDisplayItem(Field)), Enumerations.ComparisonDataItem)
        End If

        Return ReturnField
    End Function

    Private Sub ValidateKeyValueTextboxVisibility()
        Dim CurrentValue As String = TextBoxKeyValue.Text

        If SelectedFieldNameRequiresKeyValue(ComboBoxFieldName.Text) Then
            TextBoxKeyValue.Text = CurrentValue
            TextBoxKeyValue.Visible = True
            LabelKeyValue.Visible = True
        Else
            ' Clearing the hidden textbox keeps a stale key out of GetSelectedData for fields that
            ' take none.
            TextBoxKeyValue.Text = String.Empty
            TextBoxKeyValue.Visible = False
            LabelKeyValue.Visible = False
        End If
    End Sub

    Private Sub InitializeFieldNameDropDown(ByVal Criteria As ValueSelection, ByVal ShowDefault As Boolean)
        ' Clearing first keeps repeated initialisation from duplicating entries.
        ComboBoxFieldName.Items.Clear()

        For Each DataItem As String In GeneralHelper.GetEnumerationNames(GetType(Enumerations.ComparisonDataItem))
            ComboBoxFieldName.Items.Add(GeneralHelper.GetDisplayItemFromEnum(DataItem))
        Next

        ' The saved field is restored only if its display form is in the list; otherwise nothing
        ' is selected and the saved key is ignored.
        If Not Criteria Is Nothing AndAlso ComboBoxFieldName.Items.Contains(GeneralHelper.GetDisplayItemFromEnum(Criteria.ValueField.ToString)) Then
            ComboBoxFieldName.SelectedItem = GeneralHelper.GetDisplayItemFromEnum(Criteria.ValueField.ToString)
            TextBoxKeyValue.Text = Criteria.KeyValue
        End If
    End Sub

    ''' <summary>
    ''' Matches on display text, so only the Cookie and URL Parameter entries ask for a key value.
    ''' </summary>
    Private Function SelectedFieldNameRequiresKeyValue(ByVal FieldName As String) As Boolean
        Select Case FieldName
            Case GeneralHelper.GetDisplayItemFromEnum(Enumerations.ComparisonDataItem.Cookie.ToString), _
                 GeneralHelper.GetDisplayItemFromEnum(Enumerations.ComparisonDataItem.URL_Parameter.ToString)
                Return True
            Case Else
                Return False
        End Select
    End Function
#End Region
End Class
End Namespace
