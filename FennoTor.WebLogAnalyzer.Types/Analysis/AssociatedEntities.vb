' Keeps one item's links to other items, grouped by the child's runtime class name. A Hashtable
' maps each DataEntityItemType string to an AssociatedEntityItems bucket, which is created on
' first use and then keyed by the child's key value.
Imports System
Imports System.Collections

Namespace Analysis
    Public Class AssociatedEntities

        Private _entities As New Hashtable()


        ''' <summary>
        ''' With CreateIfNotExists False an unknown type name returns Nothing. With True, an empty
        ''' bucket is stored first, so later calls find the same bucket.
        ''' </summary>
        Private Function GetAssociatedEntityItems(ByVal EntityKey As String, ByVal CreateIfNotExists As Boolean) As AssociatedEntityItems
            Dim items As Object = _entities(EntityKey)
            If items Is Nothing AndAlso CreateIfNotExists Then
                items = New AssociatedEntityItems()
                _entities(EntityKey) = items
            End If
            If Not items Is Nothing Then
                Return CType(items, AssociatedEntityItems)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' A child with the same type and key value as an earlier one overwrites it in its bucket.
        ''' </summary>
        Public Sub AddAssociation(ByVal Child As DataEntityItem, ByVal ReplaceIfExists As Boolean)
            GetAssociatedEntityItems(Child.DataEntityItemType, True).AddAssociatedItem(Child)
        End Sub


        ''' <summary>
        ''' An unknown type name creates and stores an empty bucket, so the caller gets an empty
        ''' array rather than Nothing.
        ''' </summary>
        Public Function GetAssociatedDataItems(ByVal KeyName As String) As DataEntityItem()
            Return GetAssociatedEntityItems(KeyName, True).GetAllAssociatedItems
        End Function

    End Class
End Namespace
