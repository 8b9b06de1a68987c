' Pairs a comparison field with a key, such as a cookie or URL parameter name, so that it can be
' sorted, tested for equality and copied.
Option Explicit

Public Class ValueSelection
    Implements IComparable
    Public ValueField As Types.Enumerations.ComparisonDataItem
    Public KeyValue As String


    ''' <summary>
    ''' Compares the other object against this one, so sorting gives descending order: field 3
    ''' before field 1, and key "b" before "a". Nothing or any other type gives 0, so it counts as
    ''' equal.
    ''' </summary>
    Public Function CompareTo(ByVal You As Object) As Integer Implements System.IComparable.CompareTo
        If You Is Nothing OrElse You.GetType IsNot GetType(ValueSelection) Then Return 0
        With CType(You, ValueSelection)
            If .ValueField = ValueField Then Return String.Compare(.KeyValue, Me.KeyValue)
            Return .ValueField - Me.ValueField
        End With
    End Function

    ''' <summary>
    ''' The test checks for exactly this type, so a subclass instance is never equal to a
    ''' ValueSelection.
    ''' </summary>
    Public Overrides Function Equals(ByVal You As Object) As Boolean
        If You Is Nothing OrElse You.GetType IsNot GetType(ValueSelection) Then Return False
        With CType(You, ValueSelection)
            Return .ValueField = ValueField AndAlso .KeyValue = KeyValue
        End With
    End Function

    ''' <summary>
    ''' Returns a new instance with the same field and key, so changing the copy leaves the original
    ''' unchanged.
    ''' </summary>
    Public Function Duplicate() As ValueSelection
        Duplicate = New ValueSelection
        Duplicate.ValueField = ValueField
        Duplicate.KeyValue = KeyValue
    End Function
End Class
