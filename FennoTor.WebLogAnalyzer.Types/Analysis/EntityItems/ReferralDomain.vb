' Holds tallies of hits and visitors for one referring domain, keyed by Domain.
' AnalysisEntitySet's ReferralDomains set is built without PreserveCase, so domains that differ
' only in case share one item there. GetFieldValue maps the three properties by case-insensitive
' name for DataItemSorter.
Imports System

Namespace Analysis.EntityItems
    Public Class ReferralDomain
        Inherits DataEntityItem

        Private _domain As String
        Private _numberOfHits As ULong
        Private _numberOfVisitors As ULong

        Public Property Domain As String
            Get
                Return _domain
            End Get
            Set(ByVal Value As String)
                _domain = Value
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

        Public Overrides Function GetKeyValue() As String
            Return _domain
        End Function

        Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object
            If Not FieldName Is Nothing Then
                ' Unmapped names return Nothing, which DataItemSorter treats as equal on both
                ' sides.
                If String.Compare(FieldName, "Domain", True) = 0 Then
                    Return Domain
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
