' Keeps file dialog filter strings for log, export and PDF files, and alongside them a holder for
' summary figures of an analysis run that derives two ratios on read.
Namespace Constants
	''' <summary>
	''' Values used for the this app.
	''' </summary>
	Public Class GeneralConstants

		''' <summary>
		''' Defines the file filter for the log parsing application.
		''' </summary>
		Public Const LOG_FILE_FILTER As String = "Log Files (*.log)|*.log|Zip Archives (*.zip)|*.zip|All Files (*.*)|*.*"

		''' <summary>
		''' Uses the file dialog filter format of description and pattern pairs separated by
		''' vertical bars, here a single CSV entry.
		''' </summary>
		Public Const EXPORT_SEARCH_RESULTS_FILTER As String = "Comma Seperated Values (*.csv)|*.csv"

		''' <summary>
		''' PDF Files filter for the log analyzer application.
		''' </summary>
		Public Const PDF_FILENAMES_FILTER As String = "Portable Document Format (*.pdf)|*.pdf"

	End Class

End Namespace

''' <summary>
''' Holds totals for an analysis as 32-bit integers set by the caller; only HitsPerVisitor and
''' VisitorsPerDay are computed, and AverageHitsPerDay is stored as given rather than derived from
''' TotalHits.
''' </summary>
Public Class AnalyzeStatistics

	Private _totalHits As Integer = 0

	Private _totalDaysAnalyzed As Integer = 0

	Private _totalVisitors As Integer = 0

	Private _averageHitsPerDay As Double = 0.0R

	Private _uniqueIpAddresses As Integer = 0

	''' <summary>
	''' Byte totals use Integer, so they hold at most Int32.MaxValue, about 2.1 billion bytes.
	''' </summary>
	Private _serverToClientBytes As Integer = 0

	Private _clientToServerBytes As Integer = 0

	Private _totalPageViews As Integer = 0

	Public Property TotalHits() As Integer
		Get
			Return Me._totalHits
		End Get

		Set(ByVal Value As Integer)
			Me._totalHits = Value
		End Set
	End Property

	Public Property TotalDaysAnalyzed() As Integer
		Get
			Return Me._totalDaysAnalyzed
		End Get

		Set(ByVal Value As Integer)
			Me._totalDaysAnalyzed = Value
		End Set
	End Property

	Public Property TotalVisitors() As Integer
		Get
			Return Me._totalVisitors
		End Get

		Set(ByVal Value As Integer)
			Me._totalVisitors = Value
		End Set
	End Property

	Public Property AverageHitsPerDay() As Double
		Get
			Return Me._averageHitsPerDay
		End Get

		Set(ByVal Value As Double)
			Me._averageHitsPerDay = Value
		End Set
	End Property

	Public Property UniqueIpAddresses() As Integer
		Get
			Return Me._uniqueIpAddresses
		End Get

		Set(ByVal Value As Integer)
			Me._uniqueIpAddresses = Value
		End Set
	End Property

	Public Property ServerToClientBytes() As Integer
		Get
			Return Me._serverToClientBytes
		End Get

		Set(ByVal Value As Integer)
			Me._serverToClientBytes = Value
		End Set
	End Property

	Public Property ClientToServerBytes() As Integer
		Get
			Return Me._clientToServerBytes
		End Get

		Set(ByVal Value As Integer)
			Me._clientToServerBytes = Value
		End Set
	End Property

	Public Property TotalPageViews() As Integer
		Get
			Return Me._totalPageViews
		End Get

		Set(ByVal Value As Integer)
			Me._totalPageViews = Value
		End Set
	End Property

	Public ReadOnly Property HitsPerVisitor() As Double
		Get

			' With 120 hits and 40 visitors this returns 3.0; no visitors gives 0.0.
			If (TotalVisitors > 0) Then
				Return CDbl(TotalHits) / CDbl(TotalVisitors)
			End If

			Return 0.0R

		End Get
	End Property

	Public ReadOnly Property VisitorsPerDay() As Double
		Get

			' Left at its default of 0.0 when no days were analyzed, which is what the property
			' then returns.
			Dim dblAverage As Double

			If (TotalDaysAnalyzed > 0) Then
				' For 90 visitors over 30 days this gives 3.0.
				dblAverage = CDbl(TotalVisitors) / CDbl(TotalDaysAnalyzed)
			Else
			End If

			Return dblAverage

		End Get
	End Property

End Class
