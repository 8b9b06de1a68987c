' Holds the linked children of one type, keyed by each child's GetKeyValue, so each key appears at
' most once.
Imports System
Imports System.Collections

Namespace Analysis
    Public Class AssociatedEntityItems

        Private _entityItems As New Hashtable()

        Public Sub AddAssociatedItem(ByVal Child As DataEntityItem)
            ' The key is used exactly as returned, with no upper-casing as in DataEntity. "Chrome"
            ' and "CHROME" stay separate here, and a later child with an equal key replaces the
            ' earlier one.
            _entityItems(Child.GetKeyValue) = Child
        End Sub

        Public Function GetAssociatedItemByKeyValue(ByVal KeyValue As String) As DataEntityItem
            Dim res As Object = _entityItems(KeyValue)
            If res Is Nothing Then
                Return Nothing
            Else
                Return CType(res, DataEntityItem)
            End If
        End Function

        ''' <summary>
        ''' Order follows Hashtable key enumeration, not the order of adding.
        ''' </summary>
        Public Function GetAllAssociatedItems() As DataEntityItem()
            Dim res As New ArrayList()
            Dim k As String
            For Each k In _entityItems.Keys
                res.Add(_entityItems(k))
            Next
            Return CType(res.ToArray(GetType(DataEntityItem)), DataEntityItem())
        End Function

    End Class
End Namespace
