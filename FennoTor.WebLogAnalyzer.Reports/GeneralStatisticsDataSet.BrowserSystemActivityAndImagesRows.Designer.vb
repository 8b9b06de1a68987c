Partial Public Class GeneralStatisticsDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TopPageViewsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hits() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopPageViews.HitsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hits' in table 'TopPageViews' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopPageViews.HitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Visitors() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopPageViews.VisitorsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visitors' in table 'TopPageViews' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopPageViews.VisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bandwidth() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopPageViews.BandwidthColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bandwidth' in table 'TopPageViews' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopPageViews.BandwidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sequence() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopPageViews.SequenceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sequence' in table 'TopPageViews' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopPageViews.SequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TimeTakenMs() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopPageViews.TimeTakenMsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeTakenMs' in table 'TopPageViews' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopPageViews.TimeTakenMsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsURINull() As Boolean
            Return Me.IsNull(Me.tableTopPageViews.URIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetURINull()
            Me(Me.tableTopPageViews.URIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHitsNull() As Boolean
            Return Me.IsNull(Me.tableTopPageViews.HitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHitsNull()
            Me(Me.tableTopPageViews.HitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableTopPageViews.VisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisitorsNull()
            Me(Me.tableTopPageViews.VisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBandwidthNull() As Boolean
            Return Me.IsNull(Me.tableTopPageViews.BandwidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBandwidthNull()
            Me(Me.tableTopPageViews.BandwidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceNull() As Boolean
            Return Me.IsNull(Me.tableTopPageViews.SequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceNull()
            Me(Me.tableTopPageViews.SequenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeTakenMsNull() As Boolean
            Return Me.IsNull(Me.tableTopPageViews.TimeTakenMsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeTakenMsNull()
            Me(Me.tableTopPageViews.TimeTakenMsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TopBrowsersRow
        Inherits Global.System.Data.DataRow
        
        Private tableTopBrowsers As TopBrowsersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTopBrowsers = CType(Me.Table,TopBrowsersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BrowserNameVersion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopBrowsers.BrowserNameVersionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BrowserNameVersion' in table 'TopBrowsers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopBrowsers.BrowserNameVersionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Visitors() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopBrowsers.VisitorsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visitors' in table 'TopBrowsers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopBrowsers.VisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PercentOfTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTopBrowsers.PercentOfTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PercentOfTotal' in table 'TopBrowsers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopBrowsers.PercentOfTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sequence() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopBrowsers.SequenceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sequence' in table 'TopBrowsers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopBrowsers.SequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBrowserNameVersionNull() As Boolean
            Return Me.IsNull(Me.tableTopBrowsers.BrowserNameVersionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBrowserNameVersionNull()
            Me(Me.tableTopBrowsers.BrowserNameVersionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableTopBrowsers.VisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisitorsNull()
            Me(Me.tableTopBrowsers.VisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentOfTotalNull() As Boolean
            Return Me.IsNull(Me.tableTopBrowsers.PercentOfTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentOfTotalNull()
            Me(Me.tableTopBrowsers.PercentOfTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceNull() As Boolean
            Return Me.IsNull(Me.tableTopBrowsers.SequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceNull()
            Me(Me.tableTopBrowsers.SequenceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TopOperatingSystemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableTopOperatingSystems As TopOperatingSystemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTopOperatingSystems = CType(Me.Table,TopOperatingSystemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OperatingSystem() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopOperatingSystems.OperatingSystemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OperatingSystem' in table 'TopOperatingSystems' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOperatingSystems.OperatingSystemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Visitors() As Long
            Get
                Try 
                    Return CType(Me(Me.tableTopOperatingSystems.VisitorsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visitors' in table 'TopOperatingSystems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOperatingSystems.VisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PercentOfTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTopOperatingSystems.PercentOfTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PercentOfTotal' in table 'TopOperatingSystems' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOperatingSystems.PercentOfTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sequence() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopOperatingSystems.SequenceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sequence' in table 'TopOperatingSystems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopOperatingSystems.SequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOperatingSystemNull() As Boolean
            Return Me.IsNull(Me.tableTopOperatingSystems.OperatingSystemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOperatingSystemNull()
            Me(Me.tableTopOperatingSystems.OperatingSystemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableTopOperatingSystems.VisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisitorsNull()
            Me(Me.tableTopOperatingSystems.VisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentOfTotalNull() As Boolean
            Return Me.IsNull(Me.tableTopOperatingSystems.PercentOfTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentOfTotalNull()
            Me(Me.tableTopOperatingSystems.PercentOfTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceNull() As Boolean
            Return Me.IsNull(Me.tableTopOperatingSystems.SequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceNull()
            Me(Me.tableTopOperatingSystems.SequenceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DailyActivityRow
        Inherits Global.System.Data.DataRow
        
        Private tableDailyActivity As DailyActivityDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDailyActivity = CType(Me.Table,DailyActivityDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ActivityDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDailyActivity.ActivityDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActivityDate' in table 'DailyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyActivity.ActivityDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hits() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDailyActivity.HitsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hits' in table 'DailyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyActivity.HitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PageViews() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDailyActivity.PageViewsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PageViews' in table 'DailyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyActivity.PageViewsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Visitors() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDailyActivity.VisitorsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visitors' in table 'DailyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyActivity.VisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bandwidth() As ULong
            Get
                Try 
                    Return CType(Me(Me.tableDailyActivity.BandwidthColumn),ULong)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bandwidth' in table 'DailyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyActivity.BandwidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sequence() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDailyActivity.SequenceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sequence' in table 'DailyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDailyActivity.SequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActivityDateNull() As Boolean
            Return Me.IsNull(Me.tableDailyActivity.ActivityDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActivityDateNull()
            Me(Me.tableDailyActivity.ActivityDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHitsNull() As Boolean
            Return Me.IsNull(Me.tableDailyActivity.HitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHitsNull()
            Me(Me.tableDailyActivity.HitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPageViewsNull() As Boolean
            Return Me.IsNull(Me.tableDailyActivity.PageViewsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPageViewsNull()
            Me(Me.tableDailyActivity.PageViewsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableDailyActivity.VisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisitorsNull()
            Me(Me.tableDailyActivity.VisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBandwidthNull() As Boolean
            Return Me.IsNull(Me.tableDailyActivity.BandwidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBandwidthNull()
            Me(Me.tableDailyActivity.BandwidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceNull() As Boolean
            Return Me.IsNull(Me.tableDailyActivity.SequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceNull()
            Me(Me.tableDailyActivity.SequenceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HourlyActivityRow
        Inherits Global.System.Data.DataRow
        
        Private tableHourlyActivity As HourlyActivityDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHourlyActivity = CType(Me.Table,HourlyActivityDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HourOfDay() As Short
            Get
                Try 
                    Return CType(Me(Me.tableHourlyActivity.HourOfDayColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HourOfDay' in table 'HourlyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHourlyActivity.HourOfDayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hits() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHourlyActivity.HitsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hits' in table 'HourlyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHourlyActivity.HitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PageViews() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHourlyActivity.PageViewsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PageViews' in table 'HourlyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHourlyActivity.PageViewsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Visitors() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHourlyActivity.VisitorsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visitors' in table 'HourlyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHourlyActivity.VisitorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bandwidth() As ULong
            Get
                Try 
                    Return CType(Me(Me.tableHourlyActivity.BandwidthColumn),ULong)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bandwidth' in table 'HourlyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHourlyActivity.BandwidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sequence() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHourlyActivity.SequenceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sequence' in table 'HourlyActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHourlyActivity.SequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHourOfDayNull() As Boolean
            Return Me.IsNull(Me.tableHourlyActivity.HourOfDayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHourOfDayNull()
            Me(Me.tableHourlyActivity.HourOfDayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHitsNull() As Boolean
            Return Me.IsNull(Me.tableHourlyActivity.HitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHitsNull()
            Me(Me.tableHourlyActivity.HitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPageViewsNull() As Boolean
            Return Me.IsNull(Me.tableHourlyActivity.PageViewsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPageViewsNull()
            Me(Me.tableHourlyActivity.PageViewsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisitorsNull() As Boolean
            Return Me.IsNull(Me.tableHourlyActivity.VisitorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisitorsNull()
            Me(Me.tableHourlyActivity.VisitorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBandwidthNull() As Boolean
            Return Me.IsNull(Me.tableHourlyActivity.BandwidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBandwidthNull()
            Me(Me.tableHourlyActivity.BandwidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceNull() As Boolean
            Return Me.IsNull(Me.tableHourlyActivity.SequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceNull()
            Me(Me.tableHourlyActivity.SequenceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TopImagesRequestedRow
        Inherits Global.System.Data.DataRow
        
        Private tableTopImagesRequested As TopImagesRequestedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTopImagesRequested = CType(Me.Table,TopImagesRequestedDataTable)
        End Sub
        
    End Class
    
End Class
