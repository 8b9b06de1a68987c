' Base class for every analysed item. Subclasses supply a key string and field lookup by name. The
' base holds the Index that DataEntity assigns and an AssociatedEntities of linked children.
' DataEntityItemType is the runtime class name, which groups children in associations and matches
' the strings from AssociationTypes.
Imports System

Namespace Analysis
    Public MustInherit Class DataEntityItem

        Private _index As Integer

        Public Property Index As Integer
            Get
                Return _index
            End Get
            Set(ByVal Value As Integer)
                _index = Value
            End Set
        End Property

        Public MustOverride Function GetKeyValue() As String

        ''' <summary>
        ''' DataItemSorter reads sort fields through this; in the shown subclasses, names they do
        ''' not map return Nothing.
        ''' </summary>
        Public MustOverride Function GetFieldValue(ByVal FieldName As String) As Object

        Private _associations As AssociatedEntities
        Public ReadOnly Property Associations() As AssociatedEntities
            Get
                Return _associations
            End Get
        End Property

        Public Sub New(ByVal Index As Integer)
            _associations = New AssociatedEntities()
            _index = Index
        End Sub

        Public Sub New()
            _associations = New AssociatedEntities()
        End Sub

        ''' <summary>
        ''' The link is one-way: the child gains no link back to this item.
        ''' </summary>
        Public Sub AssociateTo(ByVal Child As DataEntityItem)
            _associations.AddAssociation(Child, True)
        End Sub

        Public ReadOnly Property DataEntityItemType() As String
            Get
                Return Me.GetType.Name
            End Get
        End Property

    End Class

End Namespace
