' Holds the hit count for one pairing of an HTTP status code with a URL, where the URL is given by
' its Index number rather than its text. The key joins the code and the index, so each pair has
' one item in a DataEntity. GenerateKeyValue lets callers build the key to look up a pair without
' an item.
Imports System

Namespace Analysis.EntityItems
    Public Class HttpStatusUrlIndex
        Inherits DataEntityItem

        Private _httpStatusCode As Integer
        ''' <summary>
        ''' Holds the Index a DataEntity gave a URL item. That number stays fixed when the URL item
        ''' is replaced, and a removed URL's number is not given out again.
        ''' </summary>
        Private _urlIndex As Integer
        Private _numberOfHits As ULong

        Public Property HttpStatusCode As Integer
            Get
                Return _httpStatusCode
            End Get
            Set(ByVal Value As Integer)
                _httpStatusCode = Value
            End Set
        End Property

        Public Property UrlIndex As Integer
            Get
                Return _urlIndex
            End Get
            Set(ByVal Value As Integer)
                _urlIndex = Value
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
            Return GenerateKeyValue(_httpStatusCode, _urlIndex)
        End Function

        Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object
            If Not FieldName Is Nothing Then
                ' HttpStatusCode and UrlIndex are Integers, so sorting on them uses
                ' DataItemSorter's subtraction branch.
                If String.Compare(FieldName, "HttpStatusCode", True) = 0 Then
                    Return HttpStatusCode
                ElseIf String.Compare(FieldName, "UrlIndex", True) = 0 Then
                    Return UrlIndex
                ElseIf String.Compare(FieldName, "NumberOfHits", True) = 0 Then
                    Return NumberOfHits
                End If
            End If
            Return Nothing
        End Function

        Public Shared Function GenerateKeyValue(ByVal HttpStatusCode As Integer, ByVal UrlIndex As Integer) As String
            ' Status 404 with URL index 12 gives "404:12". Both parts are plain integers, so the
            ' colon keeps distinct pairs apart.
            Return String.Format("{0}:{1}", HttpStatusCode, UrlIndex)
        End Function

    End Class
End Namespace
