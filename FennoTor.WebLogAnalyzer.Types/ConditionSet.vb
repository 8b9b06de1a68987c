' Models a tree of filter conditions: each set holds its own condition specifications, a logical
' operator that joins them, and nested sets. Specifications are added and removed by growing or
' rebuilding the array, and an emptied array is set back to Nothing. Equality compares the
' operator and then both arrays as unordered memberships in each direction, with nested sets and
' specifications compared through their own Equals overrides, and Duplicate builds a deep copy
' down the tree.
Imports FennoTor.WebLogAnalyzer.Types.Analysis


''' <summary>
''' Group of conditions applied to the log file entries
''' </summary>
Public Class ConditionSet

	''' <summary>
	''' The conditions in the <see cref="Specification">specification</see>
	''' </summary>
	''' <remarks>Evaluate this set of conditions using this type of logical comparison</remarks>
	Public [Operator] As Enumerations.ConditionGroupOperator = Enumerations.ConditionGroupOperator.AND

	''' <summary>
	''' Conditions in the set
	''' </summary>
	Public Specification() As ConditionSpecification = Nothing

	''' <summary>
	''' Groups of conditions connected to this set of conditions.
	''' </summary>
	Public SubConditionSet() As ConditionSet = Nothing

	''' <summary>
	''' Appends Item at the end without checking for an equal item already present, so duplicates
	''' are kept.
	''' </summary>
	Public Sub AddSearchCriteriaItem(ByVal Item As ConditionSpecification)

		Dim newIndex As Integer

		' newIndex is the index of the new slot. With 3 conditions, ReDim to upper bound 3
		' gives 4 slots and Item goes in slot 3.
		If (Specification Is Nothing) OrElse (Specification.GetLength(0) = 0) Then
			newIndex = 0
		Else
			newIndex = Specification.GetLength(0)
		End If

		ReDim Preserve Specification(newIndex)

		Specification(newIndex) = Item

	End Sub

	''' <summary>
	''' Array.IndexOf uses the overridden Equals, so this removes the first value-equal
	''' specification, not necessarily the same instance; only one match is removed.
	''' </summary>
	Public Sub RemoveConditionSpecification(ByVal Spec As ConditionSpecification)

		Dim idx As Integer

		If (Not Specification Is Nothing) Then
			idx = Array.IndexOf(Specification, Spec)
			If idx > -1 Then
				Me.RemoveConditionSpecification(idx)
			End If
		End If

	End Sub

	''' <summary>
	''' Indexes at or past the end are ignored. Removing the last remaining item sets Specification
	''' to Nothing rather than leaving an empty array.
	''' </summary>
	Public Sub RemoveConditionSpecification(ByVal Idx As Integer)

		If (Not (Specification Is Nothing)) AndAlso (Idx < Specification.GetLength(0)) Then

			If (Specification.GetLength(0) <= 1) Then

				Specification = Nothing

			Else

				' For 4 items and Idx 1, this has upper bound 2 (3 slots) and receives items 0, 2
				' and 3 in their original order.
				Dim newArray(Specification.GetLength(0) - 2) As ConditionSpecification
				Dim newArrayIdx As Integer = 0
				Dim specIdx As Integer

				For specIdx = 0 To Specification.GetLength(0) - 1
					If specIdx <> Idx Then
						newArray(newArrayIdx) = Specification(specIdx)
						newArrayIdx += 1
					End If
				Next

				Specification = newArray

			End If

		End If

	End Sub

	''' <summary>
	''' The type test is exact, so an instance of a derived class is never equal to a ConditionSet.
	''' </summary>
	Public Overrides Function Equals(ByVal TestObj As Object) As Boolean

		If (TestObj Is Nothing) OrElse (TestObj.GetType IsNot GetType(ConditionSet)) Then
			Return False
		Else

			Dim TestRecord As ConditionSet = DirectCast(TestObj, ConditionSet)
			Dim CondSpec As ConditionSpecification
			Dim subSet As ConditionSet

			If Not (Me.Operator = TestRecord.Operator) Then
				Return False
			End If

			' Nothing and an array never match here, even when the array is empty.
			If (Me.Specification Is Nothing) AndAlso (Not (TestRecord.Specification Is Nothing)) OrElse _
			   (Not (Me.Specification Is Nothing)) AndAlso (TestRecord.Specification Is Nothing) Then
				Return False
			End If

			If (Me.SubConditionSet Is Nothing) AndAlso (Not (TestRecord.SubConditionSet Is Nothing)) OrElse _
			   (Not (Me.SubConditionSet Is Nothing)) AndAlso (TestRecord.SubConditionSet Is Nothing) Then
				Return False
			End If

			' Membership is checked both ways, so order is ignored and repeats are not counted:
			' {A, A, B} equals {B, A}.
			If (Not (Me.Specification Is Nothing)) Then
				For Each CondSpec In Me.Specification
					If (Array.IndexOf(TestRecord.Specification, CondSpec) = -1) Then
						Return False
					End If
				Next
			End If

			If (Not (TestRecord.Specification Is Nothing)) Then
				For Each CondSpec In TestRecord.Specification
					If (Array.IndexOf(Me.Specification, CondSpec) = -1) Then
						Return False
					End If
				Next
			End If

			If (Not (Me.SubConditionSet Is Nothing)) Then
				For Each subSet In Me.SubConditionSet
					' Array.IndexOf calls Equals on each nested set, which recurses down the tree.
					If (Array.IndexOf(TestRecord.SubConditionSet, subSet) = -1) Then
						Return False
					End If
				Next
			End If

			If (Not (TestRecord.SubConditionSet Is Nothing)) Then
				For Each subSet In TestRecord.SubConditionSet
					If (Array.IndexOf(Me.SubConditionSet, subSet) = -1) Then
						Return False
					End If
				Next
			End If

			Return True

		End If

	End Function

	''' <summary>
	''' Inside the function Duplicate is also its return variable, so the new set built here is what
	''' the function returns.
	''' </summary>
	Public Function Duplicate() As ConditionSet

		Duplicate = New ConditionSet

		Duplicate.Operator = Me.Operator

		If (Not (Me.Specification Is Nothing)) Then
			ReDim Duplicate.Specification(Me.Specification.GetUpperBound(0))
			Dim SpecItemIndex As Integer

			For SpecItemIndex = 0 To Me.Specification.GetUpperBound(0)
				' Each item is copied through its own Duplicate, so the copy shares no
				' specification objects with this set.
				Duplicate.Specification(SpecItemIndex) = Me.Specification(SpecItemIndex).Duplicate
			Next
		End If

		If (Not (Me.SubConditionSet Is Nothing)) Then
			ReDim Duplicate.SubConditionSet(Me.SubConditionSet.GetUpperBound(0))
			Dim SetItemIndex As Integer

			For SetItemIndex = 0 To Me.SubConditionSet.GetUpperBound(0)
				' Nested sets are copied recursively, giving a copy of the whole tree.
				Duplicate.SubConditionSet(SetItemIndex) = Me.SubConditionSet(SetItemIndex).Duplicate
			Next
		End If

	End Function

End Class

''' <summary>
''' A comparison with between a field and a value.
''' </summary>
Public Class ConditionSpecification

	''' <summary>
	''' Field to compare
	''' </summary>
	Public FieldValue As ValueSelection

	''' <summary>
	''' Type of comparison
	''' </summary>
	Public ConditionType As Enumerations.ComparisonCondition

	''' <summary>
	''' Values to compare against.
	''' </summary>
	Public ComparisonValues() As String

	''' <summary>
	''' Compares only FieldValue's ValueField and KeyValue, the condition type, and the comparison
	''' values as an unordered set.
	''' </summary>
	Public Overrides Function Equals(ByVal TestObj As Object) As Boolean

		If (TestObj Is Nothing) OrElse (TestObj.GetType IsNot GetType(ConditionSpecification)) Then
			Return False
		Else

			Dim TestRecord As ConditionSpecification = DirectCast(TestObj, ConditionSpecification)
			Dim CompValue As String

			If (Me.FieldValue Is Nothing) AndAlso (Not (TestRecord.FieldValue Is Nothing)) OrElse _
			   (Not (Me.FieldValue Is Nothing)) AndAlso (TestRecord.FieldValue Is Nothing) Then
				Return False
			End If

			If (Not (Me.FieldValue Is Nothing)) AndAlso _
			   ((Not (Me.FieldValue.ValueField = TestRecord.FieldValue.ValueField)) OrElse _
			    (Not (Me.FieldValue.KeyValue = TestRecord.FieldValue.KeyValue))) Then
				Return False
			End If

			If (Not (Me.ConditionType = TestRecord.ConditionType)) Then
				Return False
			End If

			If (Me.ComparisonValues Is Nothing) AndAlso (Not (TestRecord.ComparisonValues Is Nothing)) OrElse _
			   (Not (Me.ComparisonValues Is Nothing)) AndAlso (TestRecord.ComparisonValues Is Nothing) Then
				Return False
			End If

			If (Not (Me.ComparisonValues Is Nothing)) Then
				For Each CompValue In Me.ComparisonValues
					' Array.IndexOf compares strings with String.Equals, which is exact and
					' case-sensitive.
					If (Array.IndexOf(TestRecord.ComparisonValues, CompValue) = -1) Then
						Return False
					End If
				Next
			End If

			If (Not (TestRecord.ComparisonValues Is Nothing)) Then
				For Each CompValue In TestRecord.ComparisonValues
					If (Array.IndexOf(Me.ComparisonValues, CompValue) = -1) Then
						Return False
					End If
				Next
			End If

			Return True

		End If

	End Function

	''' <summary>
	''' The copy gets its own ComparisonValues array, so adding or replacing values in one does not
	''' affect the other.
	''' </summary>
	Public Function Duplicate() As ConditionSpecification

		Duplicate = New ConditionSpecification

		If (Not (Me.ComparisonValues Is Nothing)) Then
			ReDim Duplicate.ComparisonValues(Me.ComparisonValues.GetUpperBound(0))
			Me.ComparisonValues.CopyTo(Duplicate.ComparisonValues, 0)
		End If

		Duplicate.ConditionType = Me.ConditionType

		If (Not (Me.FieldValue Is Nothing)) Then
			Duplicate.FieldValue = Me.FieldValue.Duplicate
		End If

	End Function

End Class
