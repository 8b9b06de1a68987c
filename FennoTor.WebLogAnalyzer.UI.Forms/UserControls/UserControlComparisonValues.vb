' Hosts a single values editor that matches a field and a comparison condition. InitializeControl
' picks the item type from the field and the editor class from the condition, replacing any
' earlier editor. GetValues and UpdateControlValues then read and write the values as string
' arrays, choosing the editor by its exact type. The _valuesControl field is the state that all
' three methods share.
Imports FennoTor.WebLogAnalyzer.Types.Enumerations

Namespace UserControls
Public Class UserControlComparisonValues

    ''' <summary>
    ''' This stays Nothing when the field or the condition has no editor, such as Is_Null or
    ''' Undefined.
    ''' </summary>
    Private _valuesControl As Control = Nothing

    Public Sub InitializeControl(ByVal FieldName As ComparisonDataItem, ByVal Condition As ComparisonCondition, ByVal Values() As String)

        Dim ItemType As ComparisonItemTypeEnum = ComparisonItemTypeEnum.NoType
        ' The old editor is removed and disposed first, so this control never holds more than one
        ' editor.
        If _valuesControl IsNot Nothing Then
            If Me.Controls.Contains(_valuesControl) Then Me.Controls.Remove(_valuesControl)
            _valuesControl.Dispose()
            _valuesControl = Nothing
        End If
        Select Case FieldName
            Case ComparisonDataItem.Server_Name, ComparisonDataItem.Cookie, ComparisonDataItem.URL_Parameter, ComparisonDataItem.HTTP_Request_Status, ComparisonDataItem.HTTP_Request_Method, ComparisonDataItem.URI_Stem, ComparisonDataItem.Object_Name

                ItemType = ComparisonItemTypeEnum.StringType

            Case ComparisonDataItem.Client_IP_Address, ComparisonDataItem.Server_IP_Address

                ' IP addresses are edited in the text box; the search compares them as text.
                ItemType = ComparisonItemTypeEnum.IntType

            Case ComparisonDataItem.Hit_Date, ComparisonDataItem.Hit_Date_And_Time

                ItemType = ComparisonItemTypeEnum.DateTimeType

        End Select

        ' An editor is built only for a mapped field together with a condition listed below;
        ' Cookie with Is_Null, for example, leaves _valuesControl as Nothing.
        If ItemType <> ComparisonItemTypeEnum.NoType Then
            Select Case Condition
                Case ComparisonCondition.Equals, ComparisonCondition.Contains, ComparisonCondition.Is_Greater_Than_Or_Equal, ComparisonCondition.Is_Less_Than_Or_Equal, ComparisonCondition.Does_Not_Equal, ComparisonCondition.Is_Greater_Than, ComparisonCondition.Is_Less_Than, ComparisonCondition.Does_Not_Contain

                    _valuesControl = New UserControlSingleItemEntry(ItemType)
                Case ComparisonCondition.Between

                    _valuesControl = New UserControlBetweenItemsEntry(ItemType)
                Case ComparisonCondition.In_List

                    _valuesControl = New UserControlListEntry(ItemType)
            End Select

        End If

        If _valuesControl IsNot Nothing Then
            ' The editor fills this control and is anchored on all four sides, so it resizes along
            ' with it.
            _valuesControl.Location = New Point(0, 0)
            _valuesControl.Size = Me.Size
            _valuesControl.Anchor = AnchorStyles.Bottom Or _
                                    AnchorStyles.Left Or _
                                    AnchorStyles.Right Or _
                                    AnchorStyles.Top
            Me.Controls.Add(_valuesControl)
        End If

        ' The caller's values are applied only after the new editor exists, and they are ignored
        ' when there is no editor.
        Me.UpdateControlValues(Values)

    End Sub

    Public Function GetValues() As String()
        Dim Results() As String = Nothing

        If _valuesControl IsNot Nothing Then
            ' Types are compared exactly, so only these three editor classes are recognised; with
            ' no editor, the result is Nothing.
            If _valuesControl.GetType() Is GetType(UserControlSingleItemEntry) Then

                ReDim Results(0)
                Results(0) = DirectCast(_valuesControl, UserControlSingleItemEntry).Value
            ElseIf _valuesControl.GetType() Is GetType(UserControlListEntry) Then

                Results = DirectCast(_valuesControl, UserControlListEntry).Value
            ElseIf _valuesControl.GetType() Is GetType(UserControlBetweenItemsEntry) Then

                Results = DirectCast(_valuesControl, UserControlBetweenItemsEntry).Value
            End If
        End If


        Return Results

    End Function

    Public Sub UpdateControlValues(ByVal Values() As String)
        If _valuesControl IsNot Nothing AndAlso Values IsNot Nothing Then
            If _valuesControl.GetType() Is GetType(UserControlSingleItemEntry) Then

                ' A single-item editor takes only the first value, and an empty array leaves it
                ' unchanged.
                If Values.GetLength(0) >= 1 Then
                    DirectCast(_valuesControl, UserControlSingleItemEntry).Value = Values(0)
                End If
            ElseIf _valuesControl.GetType() Is GetType(UserControlListEntry) Then

                DirectCast(_valuesControl, UserControlListEntry).Value = Values

            ElseIf _valuesControl.GetType() Is GetType(UserControlBetweenItemsEntry) Then

                DirectCast(_valuesControl, UserControlBetweenItemsEntry).Value = Values

            End If
        End If

    End Sub

End Class
End Namespace
