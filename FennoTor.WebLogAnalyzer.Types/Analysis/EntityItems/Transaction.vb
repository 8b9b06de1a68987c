' Holds one transaction's name, counts and time span as plain settable values, and exposes them to
' generic code through a key and a lookup by field name. Option Compare Text makes the Select Case
' in GetFieldValue compare names without regard to case.
Option Compare Text

Namespace Analysis.EntityItems
	''' <summary>
	''' Single transactions entity.
	''' </summary>
	Public Class Transaction
		Inherits DataEntityItem

		Private _transactionName As String

		Private _numberOfTransactions As ULong

		Private _numberOfHits As ULong

		Private _numberOfPageViews As ULong

		Private _numberOfVisitors As ULong

		Private _transactionTimespan As TimeSpan

		Public Property TransactionName() As String
			Get
				Return Me._transactionName
			End Get

			Set(ByVal Value As String)
				Me._transactionName = Value
			End Set
		End Property

		Public Property NumberOfTransactions() As ULong
			Get
				Return Me._numberOfTransactions
			End Get

			Set(ByVal Value As ULong)
				Me._numberOfTransactions = Value
			End Set
		End Property

		Public Property NumberOfPageViews() As ULong
			Get
				Return Me._numberOfPageViews
			End Get

			Set(ByVal Value As ULong)
				Me._numberOfPageViews = Value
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

		Public Property NumberOfVisitors() As ULong
			Get
				Return Me._numberOfVisitors
			End Get

			Set(ByVal Value As ULong)
				Me._numberOfVisitors = Value
			End Set
		End Property

		Public Property TransactionTimeSpan() As TimeSpan
			Get
				Return Me._transactionTimespan
			End Get

			Set(ByVal Value As TimeSpan)
				Me._transactionTimespan = Value
			End Set
		End Property

		''' <summary>
		''' The key this item reports is its transaction name, so two items with the same name give
		''' the same key.
		''' </summary>
		Public Overrides Function GetKeyValue() As String
			Return Me._transactionName
		End Function

		''' <summary>
		''' Maps a field name to its property value, boxed as Object; "numberofhits" matches
		''' NumberOfHits because of Option Compare Text.
		''' </summary>
		Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object

			Select Case FieldName
				Case "TransactionName"
					Return TransactionName
				Case "NumberOfHits"
					Return NumberOfHits
				Case "NumberOfVisitors"
					Return NumberOfVisitors
				Case "NumberOfPageViews"
					Return NumberOfPageViews
				Case "NumberOfTransactions"
					Return NumberOfTransactions
			End Select

			' Any name not listed, including TransactionTimeSpan, falls through to Nothing rather
			' than raising an error.
			Return Nothing

		End Function

	End Class

End Namespace
