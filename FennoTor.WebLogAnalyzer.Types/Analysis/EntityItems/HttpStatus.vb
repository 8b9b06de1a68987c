' Holds the hit count for one HTTP status, keyed by the StatusId text as given, so a DataEntity
' keeps one item per distinct status string. GetFieldValue maps StatusId and NumberOfHits by
' case-insensitive name for DataItemSorter.
Imports System

Namespace Analysis.EntityItems
    Public Class HttpStatus
        Inherits DataEntityItem

        ''' <summary>
        ''' Kept as a string, so sorting on StatusId compares text: "404" sorts after "200", and
        ''' "50" sorts before "500".
        ''' </summary>
        Private _statusId As String
        Private _numberOfHits As ULong

        Public Property StatusId As String
            Get
                Return _statusId
            End Get
            Set(ByVal Value As String)
                _statusId = Value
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

        Public Overrides Function GetKeyValue() As String
            Return _statusId
        End Function

        Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object
            If Not FieldName Is Nothing Then
                If String.Compare(FieldName, "StatusId", True) = 0 Then
                    Return StatusId
                ElseIf String.Compare(FieldName, "NumberOfHits", True) = 0 Then
                    Return NumberOfHits
                End If
            End If
            Return Nothing
        End Function

    End Class

End Namespace
