Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports System.Text

Public Class SearchHelper

    Public Const DEFAULT_VISITOR_ID As String = "Unknown Visitor"

    ''' <summary>
    ''' Output has the form: field display name, key in parentheses, condition display name,
    ''' then the value or values in quotes.
    ''' </summary>
    Public Shared Function BuildSearchCriteriaDisplayText(ByVal Criteria As ConditionSpecification) As String
        'build the visual element of comparison
        'need to change this to summary information not the
        'mechanics of the query
        Dim SearchCriteriaText As New StringBuilder
        SearchCriteriaText.Append(GeneralHelper.GetDisplayItemFromEnum(Criteria.FieldValue.ValueField.ToString))
        ' A blank or whitespace key is left out, together with its parentheses.
        If Not Criteria.FieldValue.KeyValue Is Nothing AndAlso Not Criteria.FieldValue.KeyValue.Trim.Equals(String.Empty) Then
            SearchCriteriaText.Append(String.Format("({0})", Criteria.FieldValue.KeyValue))
        End If

        SearchCriteriaText.Append(" " & GeneralHelper.GetDisplayItemFromEnum(Criteria.ConditionType.ToString))

        Select Case Criteria.ConditionType
            Case ComparisonCondition.Starts_With
                ' Single-value conditions show only the first comparison value. An empty list
                ' leaves a trailing space.
                SearchCriteriaText.Append(" " & BuildQuotedStringFromArrayListStringItem(Criteria.ComparisonValues, 0))
            Case ComparisonCondition.In_List, ComparisonCondition.Not_In_List
                ' Any-of conditions list every value, for example ("a","b").
                SearchCriteriaText.Append(" " & BuildCommaDelimitedListFromStringArraylist(Criteria.ComparisonValues))
            Case Else
                SearchCriteriaText.Append(" " & BuildQuotedStringFromArrayListStringItem(Criteria.ComparisonValues, 0))
        End Select

        Return SearchCriteriaText.ToString

    End Function

    ''' <summary>
    ''' Client IP for CLIENTIPADDRESS, "IP-UserAgent" for NONE, and otherwise the configured
    ''' field value. With no VisitorId set, the default is used.
    ''' </summary>
    Public Shared Function GetVisitorID(ByVal rec As WebLogEntry, ByVal Prj As Project) As String
        Dim VisitorId As String = Nothing
        If Not Prj.VisitorId Is Nothing Then
            If Prj.VisitorId.ValueField = ComparisonDataItem.Client_IP_Address Then
                VisitorId = rec.ClientIPAddress.Address
            ElseIf Prj.VisitorId.ValueField = ComparisonDataItem.[Default] Then
                VisitorId = rec.ClientIPAddress.Address & "-" & rec.UserAgent
            Else
                VisitorId = rec.GetFieldValue(Prj.VisitorId, True)
            End If
            'when visitor identification is based on a custom field, leave the default fieldvalue for null values                
        End If
        ' Blank ids all fall into one DEFAULT_VISITOR_ID visitor.
        If VisitorId Is Nothing OrElse VisitorId.Trim.Length = 0 Then
            VisitorId = DEFAULT_VISITOR_ID
        End If

        Return VisitorId

    End Function

    Private Shared Function BuildQuotedStringFromArrayListStringItem(ByVal List As String(), ByVal ItemIndex As Integer) As String
        Dim Result As String = String.Empty
        ' An out-of-range index gives an empty string instead of an exception.
        If List Is Nothing OrElse List.GetLength(0) <= ItemIndex Then
            'nothing to build
        Else
            Result = """" & List(ItemIndex) & """"
        End If
        Return Result

    End Function
    Private Shared Function BuildCommaDelimitedListFromStringArraylist(ByVal List As String()) As String
        'build a comma delimited list from an array of strings. When building a list of defined items, include
        'the quotes and commands desiplay the condition to the user. When the list is empty, return 
        'nothing (string.empty) to the calling application
        Dim ResultString As New StringBuilder
        ' A Nothing or empty list gives an empty string, not "()".
        If Not List Is Nothing AndAlso List.GetLength(0) > 0 Then
            ResultString.Append("(")
            For Z As Integer = 0 To List.GetLength(0) - 1
                If Z > 0 Then
                    ResultString.Append(",")
                End If
                ResultString.Append(BuildQuotedStringFromArrayListStringItem(List, Z))
            Next
            ResultString.Append(")")
        End If
        Return ResultString.ToString
    End Function

End Class
