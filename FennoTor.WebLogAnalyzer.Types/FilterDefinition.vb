''' <summary>
''' Pairs a ConditionSet with a flag that defaults to True, so a new filter excludes matching items
''' unless told otherwise.
''' </summary>
Public Class FilterDefinition

  Private _excludeItemsThatMatchFilter As Boolean = True
  Public Property ExcludeItemsThatMatchFilter() As Boolean
    Get
      Return _excludeItemsThatMatchFilter
    End Get
    Set(ByVal Value As Boolean)
      _excludeItemsThatMatchFilter = Value
    End Set
  End Property

  ''' <summary>
  ''' Created up front so a new instance returns a set rather than Nothing.
  ''' </summary>
  Private _filterConditionSet As New ConditionSet
  Public Property FilterConditionset() As ConditionSet
    Get
      Return _filterConditionSet
    End Get
    Set(ByVal Value As ConditionSet)
      _filterConditionSet = Value
    End Set
  End Property

End Class
