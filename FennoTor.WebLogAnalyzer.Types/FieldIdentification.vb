''' <summary>
''' Serializable pairing of a SearchDataItem field kind with a string key; an unset FieldType is 0,
''' which is Default rather than Undefined.
''' </summary>
<Serializable()> _
Public Class FieldIdentification
  Private _fieldType As Enumerations.SearchDataItem
  Public Property FieldType() As Enumerations.SearchDataItem
    Get
      Return _fieldType
    End Get
    Set(ByVal Value As Enumerations.SearchDataItem)
      _fieldType = Value
    End Set
  End Property

  Private _keyValue As String
  Public Property KeyValue() As String
    Get
      Return _keyValue
    End Get
    Set(ByVal Value As String)
      _keyValue = Value
    End Set
  End Property
End Class
