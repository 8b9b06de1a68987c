''' <summary>
''' Describes a named transaction by two condition sets and supports value comparison and deep
''' copying, while TransactionDefinitionSet keeps such definitions in a plain array whose names Add
''' keeps unique. Lookups scan the array in order and compare names case-sensitively, returning the
''' first match and, optionally, its position. Add, Remove and SwitchTransactionsAtIndexes use that
''' position to edit the array in place. Set equality ignores order, matching each definition by
''' name and then comparing it field by field, and duplicating a set duplicates each definition.
''' </summary>
Public Class TransactionDefinition

#Region "Private Variables"

    Private _transactionName As String
    ''' <summary>
    ''' Both condition sets start as empty instances, so a new definition holds Nothing here only if
    ''' a caller assigns it.
    ''' </summary>
    Private _entryPageCriteriaDefinition As New ConditionSet
    Private _additionalCriteriaDefinition As New ConditionSet

#End Region

#Region "Public Properties"

    Public Property TransactionName() As String
        Get
            Return _transactionName
        End Get
        Set(ByVal Value As String)
            _transactionName = Value
        End Set
    End Property

    Public Property EntryPageCriteriaDefinition() As ConditionSet
        Get
            Return _entryPageCriteriaDefinition
        End Get
        Set(ByVal Value As ConditionSet)
            _entryPageCriteriaDefinition = Value
        End Set
    End Property

    Public Property AdditionalCriteriaDefinition() As ConditionSet
        Get
            Return _additionalCriteriaDefinition
        End Get
        Set(ByVal Value As ConditionSet)
            _additionalCriteriaDefinition = Value
        End Set
    End Property

#End Region

#Region " overrides "

    Public Overrides Function Equals(ByVal Obj As Object) As Boolean
        ' Requires an exact type match, so an instance of a derived class never equals a
        ' TransactionDefinition.
        If Obj Is Nothing OrElse Obj.GetType IsNot GetType(TransactionDefinition) Then
            Return False
        End If

        Dim other As TransactionDefinition = CType(Obj, TransactionDefinition)

        ' Names must match exactly, case included, because ignoreCase is False.
        If String.Compare(Me.TransactionName, other.TransactionName, False) <> 0 Then
            Return False
        End If

        ' Each side's Equals is tried whenever that side is not Nothing, so the check runs from
        ' both directions; when both are Nothing the condition sets count as equal.
        If (Me.EntryPageCriteriaDefinition IsNot Nothing AndAlso Me.EntryPageCriteriaDefinition.Equals(other.EntryPageCriteriaDefinition) = False) OrElse _
            (other.EntryPageCriteriaDefinition IsNot Nothing AndAlso other.EntryPageCriteriaDefinition.Equals(Me.EntryPageCriteriaDefinition) = False) Then
            Return False
        End If

        If (Me.AdditionalCriteriaDefinition IsNot Nothing AndAlso Me.AdditionalCriteriaDefinition.Equals(other.AdditionalCriteriaDefinition) = False) OrElse _
            (other.AdditionalCriteriaDefinition IsNot Nothing AndAlso other.AdditionalCriteriaDefinition.Equals(Me.AdditionalCriteriaDefinition) = False) Then
            Return False
        End If

        Return True
    End Function

#End Region

    Public Function Duplicate() As TransactionDefinition
        Dim NewObj As New TransactionDefinition
        NewObj.TransactionName = Me.TransactionName
        If Me.EntryPageCriteriaDefinition IsNot Nothing Then
            ' When the source set is Nothing, the copy keeps the empty ConditionSet created by its
            ' own constructor.
            NewObj.EntryPageCriteriaDefinition = Me.EntryPageCriteriaDefinition.Duplicate
        End If
        If Me.AdditionalCriteriaDefinition IsNot Nothing Then
            NewObj.AdditionalCriteriaDefinition = Me.AdditionalCriteriaDefinition.Duplicate
        End If

        Return NewObj
    End Function

End Class

Public Class TransactionDefinitionSet
    Private _definitions As TransactionDefinition()

    Public Property Definitions() As TransactionDefinition()
        Get
            Return _definitions
        End Get
        Set(ByVal Value As TransactionDefinition())
            _definitions = Value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            ' Nothing and an empty array both report 0.
            If _definitions Is Nothing Then
                Return 0
            Else
                Return _definitions.GetLength(0)
            End If
        End Get
    End Property

    Public Function GetDefinitionByName( _
        ByVal Name As String, _
        ByRef Index As Integer _
        ) As TransactionDefinition
        Dim Result As TransactionDefinition = Nothing
        ' Starts at -1 and is incremented before the name test, so it always equals the array
        ' position of the definition being checked.
        Dim CurrentIndex As Integer = -1
        If _definitions IsNot Nothing Then
            For Each def As TransactionDefinition In _definitions
                CurrentIndex += 1
                If String.Compare(def.TransactionName, Name) = 0 Then
                    Result = def
                    ' Index is written only on a match, so callers preset it, such as to -1, to
                    ' tell a miss from a hit.
                    Index = CurrentIndex
                    Exit For
                End If
            Next
        End If

        Return Result
    End Function

    Public Function GetDefinitionByName(ByVal Name As String) As TransactionDefinition
        Dim Index As Integer = -1
        Return GetDefinitionByName(Name, Index)
    End Function

    Public Function SwitchTransactionsAtIndexes(ByVal Index1 As Integer, ByVal Index2 As Integer) As Boolean
        If _definitions Is Nothing Then
            Throw New Exception("Cannot switch -- _definitions is empty.")
        End If

        ' Each index is tested against the array length before the swap, so an index past the end
        ' raises an exception before any element is moved.
        If Index1 >= _definitions.GetLength(0) Then
            Throw New Exception("SwitchTransactionsAtIndexes:  Index1 must be less than number of items in the collection.")
        End If

        If Index2 >= _definitions.GetLength(0) Then
            Throw New Exception("SwitchTransactionsAtIndexes:  Index2 must be less than number of items in the collection.")
        End If

        Dim TempDef As TransactionDefinition
        TempDef = _definitions(Index1)
        _definitions(Index1) = _definitions(Index2)
        _definitions(Index2) = TempDef

        Return True
    End Function


    ''' <summary>
    ''' PROCEDURE EQUALS
    ''' Compares two TransactionDefinitionSet objects
    ''' </summary>
    ''' <param name="OtherDefinition"></param>
    ''' <returns>
    ''' false if both the number of criteria in the set and the criteria definitions
    ''' within the criteria are not equals.
    ''' true if both the number of criteria in the set and the criteria definitions
    ''' within the criteria are equal.
    ''' </returns>
    ''' <remarks></remarks>
    Public Overrides Function Equals(ByVal OtherDefinition As Object) As Boolean
        If OtherDefinition Is Nothing OrElse OtherDefinition.GetType IsNot GetType(TransactionDefinitionSet) Then
            Return False
        End If

        Dim OtherSet As TransactionDefinitionSet = CType(OtherDefinition, TransactionDefinitionSet)

        'first see if even the size is equal
        If Me.Count <> OtherSet.Count Then
            Return False
        End If

        ' With equal counts and names kept unique by Add, finding each of these names in the other
        ' set pairs the two sets one to one, regardless of order.
        Dim defs As TransactionDefinition() = Me.Definitions
        If defs IsNot Nothing Then
            For Each def As TransactionDefinition In defs
                Dim OtherDef As TransactionDefinition = OtherSet.GetDefinitionByName(def.TransactionName)
                If OtherDef Is Nothing Then
                    Return False
                End If

                If def.Equals(OtherDef) = False Then
                    Return False
                End If
            Next
        End If

        Return True

    End Function

#Region "Public Methods"

    Public Function Duplicate() As TransactionDefinitionSet
        Dim NewSet As New TransactionDefinitionSet

        Dim Defs As TransactionDefinition() = Definitions
        If Defs IsNot Nothing Then
            For Each Def As TransactionDefinition In Defs
                ' Replace is False, so a name repeated in the source array is copied only once.
                NewSet.Add(Def.Duplicate, False)
            Next
        End If

        Return NewSet

    End Function

    Public Sub Add(ByVal Def As TransactionDefinition)
        Add(Def, False)
    End Sub

    Public Sub Add(ByVal Def As TransactionDefinition, ByVal Replace As Boolean)
        If Def Is Nothing Then
            Throw New ApplicationException("Transaction definition may not be Nothing.")
        End If

        Dim ExistingIndex As Integer = -1
        ' A name already present is overwritten in place when Replace is True and otherwise
        ' ignored; in both cases the array does not grow.
        If GetDefinitionByName(Def.TransactionName, ExistingIndex) IsNot Nothing Then
            If Replace Then
                _definitions(ExistingIndex) = Def
            End If
            Exit Sub
        End If

        ' Grows the array by one: with 2 items, ReDim to upper bound 2 gives length 3, and the new
        ' Count of 3 places Def at index 2; from Nothing it creates a one-element array.
        ReDim Preserve _definitions(Me.Count)
        _definitions(Me.Count - 1) = Def

    End Sub

    Public Sub Remove(ByVal TransactionName As String)
        Dim FoundIndex As Integer = -1
        Dim Def As TransactionDefinition
        Dim writeIndex As Integer, readIndex As Integer

        Def = GetDefinitionByName(TransactionName, FoundIndex)

        If Def IsNot Nothing Then
            writeIndex = 0

            ' Shifts every later item down one slot over the found one; with 3 items and index 1
            ' removed, item 0 stays and item 2 moves to 1.
            For readIndex = 0 To Me.Count - 1

                If readIndex <> FoundIndex Then
                    _definitions(writeIndex) = _definitions(readIndex)
                    writeIndex += 1
                End If

            Next

            ' Me.Count still reports the old length, so the array is trimmed by exactly one,
            ' dropping the stale last slot; removing the only item leaves an empty array, which
            ' Count reports as 0.
            Array.Resize(_definitions, Me.Count - 1)

        End If

    End Sub

#End Region

End Class
