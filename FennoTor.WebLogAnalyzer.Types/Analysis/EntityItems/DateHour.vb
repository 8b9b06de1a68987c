' Holds one bucket of traffic for a calendar day and hour: counts of hits, visitors and page
' views, bytes in each direction, and a statistic for time taken. The key joins date and hour, so
' a DataEntity of these holds one item per hour slot. GenerateKeyFromDateAndHour lets callers
' build that key to find a slot before any item exists.
Imports System

Namespace Analysis.EntityItems
    Public Class DateHour
        Inherits DataEntityItem

        Private _date As DateTime
        Private _hour As Integer
        Private _dayOfWeek As System.DayOfWeek
        Private _numberOfHits As ULong
        Private _numberOfVisitors As ULong
        Private _serverToClientBytes As ULong
        Private _clientToServerBytes As ULong
        Private _numberOfPageViews As ULong
        ''' <summary>
        ''' Each item gets its own statistic named "TimeTaken". It is exposed read-only, so callers
        ''' update this instance rather than replace it.
        ''' </summary>
        Private _timeTaken As New FennoTor.WebLogAnalyzer.Types.Statistics.GenericStatistic("TimeTaken")

        ''' <summary>
        ''' Worked out from the stored date on every read, not from a stored field.
        ''' </summary>
        Public ReadOnly Property DayOfWeek As System.DayOfWeek
            Get
                Return _date.DayOfWeek()
            End Get
        End Property

        Public Property [Date] As DateTime
            Get
                Return _date
            End Get
            Set(ByVal Value As DateTime)
                ' The time of day is dropped, so any two values on the same day store equal dates
                ' and give equal keys for the same hour.
                _date = Value.Date
            End Set
        End Property

        Public Property [Hour] As Integer
            Get
                Return _hour
            End Get
            Set(ByVal Value As Integer)
                ' Any Integer is accepted and appears unchanged in the key.
                _hour = Value
            End Set
        End Property

        Public Property NumberOfHits As ULong
            Get
                Return _numberOfHits
            End Get
            Set(ByVal Value As ULong)
                _numberOfHits = Value
            End Set
        End Property

        Public Property NumberOfVisitors As ULong
            Get
                Return _numberOfVisitors
            End Get
            Set(ByVal Value As ULong)
                _numberOfVisitors = Value
            End Set
        End Property

        Public Property ClientToServerBytes As ULong
            Get
                Return _clientToServerBytes
            End Get
            Set(ByVal Value As ULong)
                _clientToServerBytes = Value
            End Set
        End Property

        Public Property ServerToClientBytes As ULong
            Get
                Return _serverToClientBytes
            End Get
            Set(ByVal Value As ULong)
                _serverToClientBytes = Value
            End Set
        End Property

        Public Property NumberOfPageViews As ULong
            Get
                Return _numberOfPageViews
            End Get
            Set(ByVal Value As ULong)
                _numberOfPageViews = Value
            End Set
        End Property

        Public ReadOnly Property TimeTaken As FennoTor.WebLogAnalyzer.Types.Statistics.GenericStatistic
            Get
                Return _timeTaken
            End Get
        End Property

        ''' <summary>
        ''' The key is built from the stored fields, so changing Date or Hour after adding the item
        ''' to a DataEntity leaves it under its old key.
        ''' </summary>
        Public Overrides Function GetKeyValue() As String
            Return GenerateKeyFromDateAndHour(_date, _hour)
        End Function

        ''' <summary>
        ''' Date returns a DateTime, Hour an Integer, and the counters ULong, each taking its own
        ''' DataItemSorter branch. DayOfWeek, NumberOfVisitors and TimeTaken are not mapped and
        ''' return Nothing, so they cannot order items.
        ''' </summary>
        Public Overrides Function GetFieldValue(ByVal FieldName As String) As Object
            If Not FieldName Is Nothing Then
                If String.Compare(FieldName, "Date", True) = 0 Then
                    Return Me.Date
                ElseIf String.Compare(FieldName, "Hour", True) = 0 Then
                    Return Me.Hour
                ElseIf String.Compare(FieldName, "NumberOfHits", True) = 0 Then
                    Return NumberOfHits
                ElseIf String.Compare(FieldName, "ServerToClientBytes", True) = 0 Then
                    Return ServerToClientBytes
                ElseIf String.Compare(FieldName, "ClientToServerBytes", True) = 0 Then
                    Return ClientToServerBytes
                ElseIf String.Compare(FieldName, "NumberOfPageViews", True) = 0 Then
                    Return NumberOfPageViews
                End If
            End If
            Return Nothing
        End Function

        Public Shared Function GenerateKeyFromDateAndHour(ByVal [Date] As DateTime, ByVal [Hour] As Integer) As String
            ' The date prints as yyyy-MM-dd, then a dot, then the hour without padding. Hour 7
            ' ends the key with ".7" and hour 17 with ".17", so comparing keys as strings does not
            ' follow hour order. The key has only digits and separators, so upper-casing leaves it
            ' unchanged.
            Return String.Format("{0:yyyy-MM-dd}.{1}", [Date].Date, [Hour])
        End Function

    End Class
End Namespace
