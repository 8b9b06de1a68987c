' Holds per-operating-system tallies of hits and visitors, keyed by OperatingSystemName. A
' DataEntity built without PreserveCase merges names that differ only in letter case and keeps the
' Index of the first one added. GetFieldValue maps the three properties by case-insensitive name
' for DataItemSorter, and other names return Nothing.
Imports System

Namespace Analysis.EntityItems
    Public Class OperatingSystem
        Inherits DataEntityItem

        Private _operatingSystemName As String
        Private _numberOfHits As ULong
        Private _numberOfVisitors As ULong

        Public Property OperatingSystemName As String
            Get
                Return _operatingSystemName
            End Get
            Set(ByVal Value As String)
                _operatingSystemName = Value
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
        ''' A Nothing name makes DataEntity.AddDataItem fail when it upper-cases the key.
        ''' </summary>
        Public Overrides Function GetKeyValue() As String
            Return _operatingSystemName
        End Function

        Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object
            If Not FieldName Is Nothing Then
                ' Names sort as case-sensitive, culture-aware strings; the two counters take the
                ' ULong branch.
                If String.Compare(FieldName, "OperatingSystemName", True) = 0 Then
                    Return OperatingSystemName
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
