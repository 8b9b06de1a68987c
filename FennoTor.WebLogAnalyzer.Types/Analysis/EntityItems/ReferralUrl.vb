' Holds tallies of hits and visitors for one referring URL, keyed by the full Url text.
' AnalysisEntitySet's ReferralUrls set folds keys to upper case, so URLs that differ only in
' letter case, path included, merge into one item there. GetFieldValue maps the three properties
' by case-insensitive name for DataItemSorter.
Imports System

Namespace Analysis.EntityItems
    Public Class ReferralUrl
        Inherits DataEntityItem

        Private _url As String
        Private _numberOfHits As ULong
        Private _numberOfVisitors As ULong

        Public Property Url As String
            Get
                Return _url
            End Get
            Set(ByVal Value As String)
                _url = Value
            End Set
        End Property

        Public Property NumberOfHits As ULong
            Get
                Return _numberOfHits
            End Get
            Set(ByVal Value As ULong)
                _numberOfHits = Value
            End Set
        End Property

        Public Property NumberOfVisitors As ULong
            Get
                Return _numberOfVisitors
            End Get
            Set(ByVal Value As ULong)
                _numberOfVisitors = Value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing URL makes DataEntity.AddDataItem fail when it upper-cases the key.
        ''' </summary>
        Public Overrides Function GetKeyValue() As String
            Return _url
        End Function

        Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object
            If Not FieldName Is Nothing Then
                ' Url sorts as a case-sensitive string; the counters take the ULong branch.
                If String.Compare(FieldName, "Url", True) = 0 Then
                    Return Url
                ElseIf String.Compare(FieldName, "NumberOfHits", True) = 0 Then
                    Return NumberOfHits
                ElseIf String.Compare(FieldName, "NumberOfVisitors", True) = 0 Then
                    Return NumberOfVisitors
                End If
            End If
            Return Nothing
        End Function

    End Class

End Namespace
