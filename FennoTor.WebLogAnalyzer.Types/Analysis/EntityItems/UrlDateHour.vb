' Accumulates figures for one URL stem in the same shape as the URL item, except that total time
' taken is a plain counter set through a property and the average time is derived from it.
' Per-date, per-hour rows are built up one log entry at a time by AddDateHourMetrics, averages are
' computed on read, and field-name matching is case-insensitive under Option Compare Text.
Option Compare Text

Namespace Analysis.EntityItems
	''' <summary>
	''' Single URL item by date and hours.
	''' </summary>
	Public Class UrlDateHour
		Inherits DataEntityItem

		Private _uriStem As String

		Private _numberOfHits As ULong

		Private _scBytes As ULong

		Private _csBytes As ULong

		Private _totalTimeTakenMs As ULong

		Private _resourceType As String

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

		Public Property TotalTimeTakenMs() As ULong
			Get
				Return Me._totalTimeTakenMs
			End Get

			Set(ByVal Value As ULong)
				Me._totalTimeTakenMs = Value
			End Set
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

				' For example 1500 ms over 3 hits gives 500.0; with no hits the result is 0 rather
				' than a division by zero.
				If Me._numberOfHits = 0 Then
					Return 0
				End If

				Return CDbl(Me._totalTimeTakenMs) / CDbl(Me._numberOfHits)

			End Get
		End Property

		Public ReadOnly Property AverageServerToClientBytes() As Double
			Get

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
		''' Unknown names return Nothing; TotalTimeTakenMs here reads the stored counter directly.
		''' </summary>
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
				Case "TotalTimeTakenMs"
					Return TotalTimeTakenMs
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
		''' Scans the rows for one whose date and hour equal the entry's, appending a new row when
		''' none matches, then adds the entry's two byte counts and one hit to it. The item's own
		''' totals are left unchanged.
		''' </summary>
		Public Sub AddDateHourMetrics(ByVal EntryDate As Date, _
									  ByVal TimeTaken As Integer, _
									  ByVal ServerClientBytes As Integer, _
									  ByVal ClientServerBytes As Integer)

			Dim hourRow As DateHour = Nothing
			Dim dateHourRowCount As Integer = 0

			' When the array is still Nothing the count stays 0, so the ReDim below creates a
			' one-slot array.
			If (Not (Me._dateHourRows Is Nothing)) Then

				dateHourRowCount = Me._dateHourRows.GetLength(0)

				Dim LoopDH As DateHour

				For Each LoopDH In Me._dateHourRows

					If ((EntryDate.Date.Equals(LoopDH.Date)) AndAlso (EntryDate.Hour.Equals(LoopDH.Hour))) Then

						hourRow = LoopDH
						Exit For

					End If

				Next

			End If

			If hourRow Is Nothing Then
				hourRow = New DateHour

				' Each distinct date and hour gets exactly one row, because a new one is only
				' appended after the scan finds no match.
				ReDim Preserve Me._dateHourRows(dateHourRowCount)
				Me._dateHourRows(dateHourRowCount) = hourRow

				hourRow.Date = EntryDate.Date
				hourRow.Hour = EntryDate.Hour

			End If

			' Updating hourRow changes the stored element because DateHour is a reference type.
			hourRow.ClientToServerBytes += ClientServerBytes
			hourRow.ServerToClientBytes += ServerClientBytes
			hourRow.NumberOfHits += 1

		End Sub

	End Class

End Namespace
