Option Compare Text

Namespace Analysis.EntityItems
	''' <summary>
	''' Single visitor entry
	''' </summary>
	Public Class Visitor
		Inherits DataEntityItem

		''' <summary>
		''' This value is the whole key, so visitors with equal values share a key, and a Nothing
		''' value gives a Nothing key.
		''' </summary>
		Private _visitorValue As String

		Private _numberOfHits As ULong

		Private _numberOfVisits As ULong

		''' <summary>
		''' Holds Date.MinValue until it is set.
		''' </summary>
		Private _lastHitDateTime As Date

		Public Property VisitorValue() As String
			Get
				Return Me._visitorValue
			End Get

			Set(ByVal Value As String)
				Me._visitorValue = Value
			End Set
		End Property

		Public Property NumberOfHits() As ULong
			Get
				Return Me._numberOfHits
			End Get

			Set(ByVal Value As ULong)
				Me._numberOfHits = Value
			End Set
		End Property

		Public Property NumberOfVisits() As ULong
			Get
				Return Me._numberOfVisits
			End Get

			Set(ByVal Value As ULong)
				Me._numberOfVisits = Value
			End Set
		End Property

		Public Property LastHitDateTime() As Date
			Get
				Return Me._lastHitDateTime
			End Get

			Set(ByVal Value As Date)
				Me._lastHitDateTime = Value
			End Set
		End Property

		Public Overrides Function GetKeyValue() As String
			Return Me._visitorValue
		End Function

		Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object

			' Option Compare Text makes the labels match regardless of case, so "numberofhits"
			' returns NumberOfHits. A Nothing or unknown name falls through to Nothing.
			Select Case FieldName

				Case "VisitorValue"
					Return VisitorValue
				Case "NumberOfHits"
					Return NumberOfHits
				Case "NumberOfVisits"
					Return NumberOfVisits
				Case "LastHitDateTime"
					' The Date comes back boxed as an Object, so callers must convert it back.
					Return LastHitDateTime

			End Select

			Return Nothing

		End Function

	End Class

End Namespace
