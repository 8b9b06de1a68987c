' Holds the hit count for one client address, keyed by the IPAddress string exactly as given. The
' same address written two ways forms two items; a default DataEntity folds only letter case.
Imports System

Namespace Analysis.EntityItems
    Public Class IPAddress
        Inherits DataEntityItem

        Private _ipAddress As String
        Private _numberOfHits As ULong

        Public Property IPAddress As String
            Get
                Return _ipAddress
            End Get
            Set(ByVal Value As String)
                _ipAddress = Value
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

        ''' <summary>
        ''' A Nothing address makes DataEntity.AddDataItem fail when it upper-cases the key.
        ''' </summary>
        Public Overrides Function GetKeyValue() As String
            Return _ipAddress
        End Function

        Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object
            If Not FieldName Is Nothing Then
                If String.Compare(FieldName, "IPAddress", True) = 0 Then
                    Return IPAddress
                ElseIf String.Compare(FieldName, "NumberOfHits", True) = 0 Then
                    Return NumberOfHits
                End If
            End If
            Return Nothing
        End Function

    End Class

End Namespace
