' Accumulates traffic figures for one URL stem: hit and byte totals set through properties, a
' time-taken statistic, and per-date, per-hour rows fed one log entry at a time by
' AddDateHourMetrics. Averages are derived on read, and field names are matched case-insensitively
' under Option Compare Text.
Option Compare Text

Namespace Analysis.EntityItems
	''' <summary>
	''' Single URL Stem item.
	''' </summary>
	Public Class URL
		Inherits DataEntityItem

		Private _uriStem As String

		Private _numberOfHits As ULong

		Private _scBytes As ULong

		Private _csBytes As ULong

		Private _resourceType As String

		Private _timeTaken As New Statistics.GenericStatistic("TimeTaken")

		''' <summary>
		''' Starts as Nothing and gains one element per distinct date and hour, in the order each
		''' was first seen.
		''' </summary>
		Private _dateHourRows() As DateHour

		Public Property UriStem() As String
			Get
				Return Me._uriStem
			End Get

			Set(ByVal Value As String)
				Me._uriStem = Value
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

		Public Property ServerToClientBytes() As ULong
			Get
				Return Me._scBytes
			End Get

			Set(ByVal Value As ULong)
				Me._scBytes = Value
			End Set
		End Property

		Public Property ClientToServerBytes() As ULong
			Get
				Return Me._csBytes
			End Get

			Set(ByVal Value As ULong)
				Me._csBytes = Value
			End Set
		End Property

		Public ReadOnly Property TimeTaken() As Statistics.GenericStatistic
			Get
				Return Me._timeTaken
			End Get
		End Property

		Public Property ResourceType() As String
			Get
				Return Me._resourceType
			End Get

			Set(ByVal Value As String)
				Me._resourceType = Value
			End Set
		End Property

		Public ReadOnly Property AverageTimeTakenMs() As Double
			Get
				Return Me._timeTaken.Average
			End Get
		End Property

		Public ReadOnly Property AverageServerToClientBytes() As Double
			Get

				' With 3000 bytes over 4 hits this gives 750.0; zero hits return 0 instead of
				' dividing by zero.
				If Me._numberOfHits = 0 Then
					Return 0
				End If

				Return CDbl(Me._scBytes) / CDbl(Me._numberOfHits)

			End Get
		End Property

		Public ReadOnly Property AverageClientToServerBytes() As Double
			Get

				If Me._numberOfHits = 0 Then
					Return 0
				End If

				Return CDbl(Me._csBytes) / CDbl(Me._numberOfHits)

			End Get
		End Property

		''' <summary>
		''' Returns the stored array itself, or Nothing before any metrics arrive, so a caller's
		''' changes to its rows reach this item.
		''' </summary>
		Public ReadOnly Property DateHourRows() As DateHour()
			Get
				Return Me._dateHourRows
			End Get
		End Property

		Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object

			Select Case FieldName

				Case "UriStem"
					Return UriStem
				Case "NumberOfHits"
					Return NumberOfHits
				Case "ServerToClientBytes"
					Return ServerToClientBytes
				Case "ClientToServerBytes"
					Return ClientToServerBytes
				' No property carries this name; it is answered from the running sum in TimeTaken.
				Case "TotalTimeTakenMs"
					Return TimeTaken.Sum
				Case "ResourceType"
					Return ResourceType
				Case "AverageTimeTakenMs"
					Return AverageTimeTakenMs
				Case "AverageServerToClientBytes"
					Return AverageServerToClientBytes
				Case "AverageClientToServerBytes"
					Return AverageClientToServerBytes

			End Select

			Return Nothing

		End Function

		Public Overrides Function GetKeyValue() As String
			Return Me._uriStem
		End Function

		''' <summary>
		''' Finds or appends the row for the entry's date and hour, then adds the bytes, one hit and
		''' the time to that row only; the item's own totals and its TimeTaken statistic are left
		''' alone.
		''' </summary>
		Public Sub AddDateHourMetrics(ByVal EntryDate As Date, _
									  ByVal TimeTaken As Integer, _
									  ByVal ServerClientBytes As Integer, _
									  ByVal ClientServerBytes As Integer)

			Dim hourRow As DateHour = Nothing
			Dim dateHourRowCount As Integer = 0

			If (Not (Me._dateHourRows Is Nothing)) Then

				dateHourRowCount = Me._dateHourRows.GetLength(0)

				Dim LoopDH As DateHour

				For Each LoopDH In Me._dateHourRows

					' An entry at 14:35 matches the row with that date and Hour 14; minutes and
					' seconds are ignored.
					If ((EntryDate.Date.Equals(LoopDH.Date)) AndAlso (EntryDate.Hour.Equals(LoopDH.Hour))) Then

						hourRow = LoopDH
						Exit For

					End If

				Next

			End If

			If hourRow Is Nothing Then
				hourRow = New DateHour

				' With two rows, dateHourRowCount is 2, so ReDim to upper bound 2 makes three
				' slots and the new row fills slot 2; on the first call the array is created with
				' one slot.
				ReDim Preserve Me._dateHourRows(dateHourRowCount)
				Me._dateHourRows(dateHourRowCount) = hourRow

				hourRow.Date = EntryDate.Date
				hourRow.Hour = EntryDate.Hour

			End If

			hourRow.ClientToServerBytes += ClientServerBytes
			hourRow.ServerToClientBytes += ServerClientBytes
			hourRow.NumberOfHits += 1
			hourRow.TimeTaken.Accumulate(TimeTaken)

		End Sub

	End Class

End Namespace
