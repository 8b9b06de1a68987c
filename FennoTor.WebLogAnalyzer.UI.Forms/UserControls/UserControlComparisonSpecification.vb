' Lets the user build one ConditionSpecification from a field, a comparison condition and its
' values. InitializeControlData pushes an existing specification into the field selector, the
' condition combo box and the values editor, and GetCriteria reads those three back into a new
' specification. Changing the field refills the combo box with only the conditions
' IsConditionValidForSelectedDataItem allows for that field. Changing the condition rebuilds the
' values editor and carries over the values already entered. The current condition is kept only as
' the combo box's selected display text.
Imports FennoTor.Foundation.Data
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations

Namespace UserControls
Public Class UserControlComparisonSpecification

    Public Sub InitializeControlData(ByVal Criteria As ConditionSpecification, ByVal ShowDefaultAsOption As Boolean)

        ' With no criteria, only the field selector is set up, and the condition and values keep
        ' whatever they already held.
        If Criteria Is Nothing Then
            UserControlFieldValueSelector1.InitializeControlData(Nothing, ShowDefaultAsOption)
        Else
            UserControlFieldValueSelector1.InitializeControlData(Criteria.FieldValue, ShowDefaultAsOption)


            ' SetCurrentComparisonCondition selects a condition only if it is already in the combo
            ' box, so this relies on the list having been filled for the field; otherwise the
            ' selection stays unchanged.
            SetCurrentComparisonCondition(Criteria.ConditionType)

            ' The values go into the editor built for the currently selected condition, and they
            ' are dropped if no editor exists.
            UserControlComparisonValues1.UpdateControlValues(Criteria.ComparisonValues)


        End If
    End Sub

    ''' <summary>
    ''' ComparisonValues is Nothing when no values editor exists, for example for Is_Null, and
    ''' ConditionType is Undefined when nothing is selected.
    ''' </summary>
    Public Function GetCriteria() As ConditionSpecification
        Dim Results As New ConditionSpecification

        Results.FieldValue = UserControlFieldValueSelector1.SelectedValue
        Results.ComparisonValues = UserControlComparisonValues1.GetValues()
        Results.ConditionType = Me.GetCurrentComparisonCondition()

        Return Results

    End Function

    Private Sub ValidateComparisonTypes()

        ' The condition is read before the list is cleared, because clearing loses the selection
        ' and this value is needed to restore it.
        Dim CurCondition As ComparisonCondition = GetCurrentComparisonCondition()
        Dim ConditionDescriptions() As String
        Dim DataItem As ComparisonDataItem
        Dim ConditionDescription As String
        DataItem = UserControlFieldValueSelector1.SelectedValue.ValueField

        ComboBoxCondition.Items.Clear()
        ' -1 is the value GetCurrentComparisonCondition returns for no condition.
        ConditionDescriptions = GeneralHelper.GetEnumerationNames(GetType(ComparisonCondition), New Integer() {ComparisonCondition.Undefined})

        If ConditionDescriptions IsNot Nothing Then
            ' Sort the items so that the list can be properly displayed
            Array.Sort(ConditionDescriptions)
            For Each ConditionDescription In ConditionDescriptions
                ' Names are tested in sorted order, so the display items are added alphabetically;
                ' for Hit_Date, for example, only Between, Is_Greater_Than and Is_Less_Than pass.
                If IsConditionValidForSelectedDataItem(DataItem, ConditionDescription) Then
                    ComboBoxCondition.Items.Add(GeneralHelper.GetDisplayItemFromEnum(ConditionDescription))
                End If
            Next
        End If
        ' If the earlier condition is not valid for the new field, nothing is selected, so
        ' GetCurrentComparisonCondition yields Undefined and the editor rebuilt below has no
        ' values control.
        If ComboBoxCondition.Items.Contains(GeneralHelper.GetDisplayItemFromEnum(CurCondition.ToString)) Then
            ComboBoxCondition.SelectedItem = GeneralHelper.GetDisplayItemFromEnum(CurCondition.ToString)
        End If

        ' The editor is rebuilt even when the condition is unchanged, because the editor's item
        ' type depends on the field.
        ValidateComparisonValues()
    End Sub

    Private Sub ValidateComparisonValues()

        ' The values are read before InitializeControl disposes the old editor, so entries survive
        ' a change of condition wherever the new editor accepts them.
        Dim CurValues() As String = UserControlComparisonValues1.GetValues()
        UserControlComparisonValues1.InitializeControl(UserControlFieldValueSelector1.SelectedValue.ValueField, Me.GetCurrentComparisonCondition(), CurValues)
    End Sub

    ''' <summary>
    ''' Builds the list of allowed condition names for the field and matches the description against
    ''' it without regard to case. A field outside these cases gets an empty list, so every
    ''' condition is rejected and the combo box stays empty.
    ''' </summary>
    Private Function IsConditionValidForSelectedDataItem(ByVal SelectedValuefield As ComparisonDataItem, ByVal ConditionDescription As String) As Boolean

        Dim ValidConditions As New ArrayList

        Select Case SelectedValuefield
            Case ComparisonDataItem.Server_Name
                ValidConditions.Add(ComparisonCondition.Between.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Less_Than_Or_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Greater_Than_Or_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Equals.ToString)
                ValidConditions.Add(ComparisonCondition.In_List.ToString)
                ValidConditions.Add(ComparisonCondition.Contains.ToString)
                ValidConditions.Add(ComparisonCondition.Does_Not_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Greater_Than.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Less_Than.ToString)
                ValidConditions.Add(ComparisonCondition.Does_Not_Contain.ToString)
            Case ComparisonDataItem.Cookie, ComparisonDataItem.URL_Parameter
                ValidConditions.Add(ComparisonCondition.Between.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Less_Than_Or_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Greater_Than_Or_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Equals.ToString)
                ValidConditions.Add(ComparisonCondition.In_List.ToString)
                ValidConditions.Add(ComparisonCondition.Contains.ToString)
                ' IsNull is offered only for cookies and URL parameters. It has no values editor, so its
                ' criteria carry no values.
                ValidConditions.Add(ComparisonCondition.Is_Null.ToString)
                ValidConditions.Add(ComparisonCondition.Does_Not_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Greater_Than.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Less_Than.ToString)
                ValidConditions.Add(ComparisonCondition.Does_Not_Contain.ToString)
            Case ComparisonDataItem.Client_IP_Address, ComparisonDataItem.Server_IP_Address
                ValidConditions.Add(ComparisonCondition.Between.ToString)
                ValidConditions.Add(ComparisonCondition.Equals.ToString)
                ValidConditions.Add(ComparisonCondition.In_List.ToString)
                ValidConditions.Add(ComparisonCondition.Does_Not_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Greater_Than.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Less_Than.ToString)
            Case ComparisonDataItem.Hit_Date, ComparisonDataItem.Hit_Date_And_Time
                ValidConditions.Add(ComparisonCondition.Between.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Greater_Than.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Less_Than.ToString)
            Case ComparisonDataItem.HTTP_Request_Status, ComparisonDataItem.HTTP_Request_Method
                ValidConditions.Add(ComparisonCondition.Equals.ToString)
                ValidConditions.Add(ComparisonCondition.In_List.ToString)
                ValidConditions.Add(ComparisonCondition.Does_Not_Equal.ToString)
            Case ComparisonDataItem.URI_Stem, ComparisonDataItem.Object_Name
                ValidConditions.Add(ComparisonCondition.Is_Less_Than_Or_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Greater_Than_Or_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Equals.ToString)
                ValidConditions.Add(ComparisonCondition.In_List.ToString)
                ValidConditions.Add(ComparisonCondition.Contains.ToString)
                ValidConditions.Add(ComparisonCondition.Does_Not_Contain.ToString)
                ValidConditions.Add(ComparisonCondition.Does_Not_Equal.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Greater_Than.ToString)
                ValidConditions.Add(ComparisonCondition.Is_Less_Than.ToString)

        End Select

        ValidConditions.Sort()

        For Each CurString As String In ValidConditions
            If String.Compare(ConditionDescription, CurString, True) = 0 Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Function GetCurrentComparisonCondition() As ComparisonCondition
        Dim Results As ComparisonCondition = ComparisonCondition.Undefined
        Dim CurValue As String

        ' The combo box holds display text, so the text is mapped back to an enum name before it
        ' is parsed; an empty selection means Undefined.
        CurValue = DataUtil.GetSafeString(ComboBoxCondition.SelectedItem)
        If Not CurValue.Equals(String.Empty) Then
            Results = GeneralHelper.GetEnumValueFromString(GetType(ComparisonCondition), GeneralHelper.GetEnumNameFromDisplayItem(CurValue))
        End If

        Return Results
    End Function

    Private Sub SetCurrentComparisonCondition(ByVal Condition As ComparisonCondition)
        Dim DisplayItem As String = GeneralHelper.GetDisplayItemFromEnum(Condition.ToString)

        If ComboBoxCondition.Items.Contains(DisplayItem) Then
            ComboBoxCondition.SelectedItem = DisplayItem
        End If
    End Sub

    Private Sub UserControlFieldValueSelector1_SelectedFieldNameChanged(ByVal NewFieldName As FennoTor.WebLogAnalyzer.Types.Enumerations.ComparisonDataItem) Handles UserControlFieldValueSelector1.SelectedFieldNameChanged
        ValidateComparisonTypes()
    End Sub

    ''' <summary>
    ''' This also fires when SelectedItem is set in code, so the values editor is rebuilt for every
    ''' change of condition.
    ''' </summary>
    Private Sub ComboBoxCondition_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCondition.SelectedIndexChanged
        ValidateComparisonValues()
    End Sub
End Class
End Namespace
