Imports Xunit
Imports System.Linq
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.Types.Exceptions
Imports FennoTor.WebLogAnalyzer.Reports
Imports Microsoft.Reporting.WinForms

' The analyses raise and cancel through application-wide events, so these tests run apart from all others.
<CollectionDefinition("Analysis", DisableParallelization:=True)>
Public Class AnalysisCollection
End Class

' General and performance analysis as FormMain runs them (GetDataSet, GetPerformanceAnalysisDataSet) and as
' FormAnalysisReportViewer binds them, on a new ASP.NET project over two days of W3C logs: two clients (IE 7 on
' XP, Firefox on Vista), three sessions, pages, images, a style sheet, outside and inside referrers and a 404.
<Collection("Analysis")>
Public Class AnalysisTests
    Implements IDisposable

    Friend Const Fields As String = "#Fields: date time s-ip cs-method cs-uri-stem cs-uri-query c-ip cs(User-Agent) cs(Cookie) cs(Referer) sc-status sc-bytes cs-bytes time-taken s-computername"
    Friend Const IE As String = "192.168.1.5 Mozilla/4.0+(compatible;+MSIE+7.0;+Windows+NT+5.1)"
    Friend Const FF As String = "192.168.1.6 Mozilla/5.0+(Windows;+U;+Windows+NT+6.0;+en-US)+Gecko/20090624+Firefox/3.5"
    Friend Const Site As String = "http://www.example.com/"

    ''' <summary>
    ''' Each test instance gets its own empty folder under the temp path for its log files, and
    ''' Dispose deletes the folder with everything in it.
    ''' </summary>
    Private ReadOnly _dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
    ''' <summary>
    ''' xUnit builds a new instance of this class for every test, so each test starts from a fresh
    ''' default project and can change its settings freely.
    ''' </summary>
    Private ReadOnly _project As Project = ProjectHelper.GetDefaultProject(ProjectTemplateType.ASP_NET_Web_Appliation, Nothing)
    Private ReadOnly _progress As New List(Of String)

    ''' <summary>
    ''' Two log files: day one holds seven hits from both clients (sessions aaa and bbb), and day
    ''' two holds three hits from IE (session ccc). That makes 10 hits, 6 of them .aspx page views.
    ''' </summary>
    Public Sub New()
        WriteLog("ex090701.log",
            Hit("2009-07-01 10:00:00", "/default.aspx", IE, "aaa", "http://www.google.com/search?q=x", 200, 5000, 300, 100),
            Hit("2009-07-01 10:00:01", "/images/logo.gif", IE, "aaa", Site & "default.aspx", 200, 2000, 250, 10),
            Hit("2009-07-01 10:05:00", "/products.aspx", IE, "aaa", Site & "default.aspx", 200, 8000, 400, 300),
            Hit("2009-07-01 10:06:00", "/style.css", IE, "aaa", Site & "products.aspx", 200, 1000, 250, 5),
            Hit("2009-07-01 11:00:00", "/default.aspx", FF, "bbb", "http://search.yahoo.com/search?p=y", 200, 5000, 320, 120),
            Hit("2009-07-01 11:00:02", "/images/logo.gif", FF, "bbb", Site & "default.aspx", 200, 2000, 260, 12),
            Hit("2009-07-01 11:01:00", "/missing.aspx", FF, "bbb", Site & "default.aspx", 404, 1500, 2000, 20))
        WriteLog("ex090702.log",
            Hit("2009-07-02 09:00:00", "/default.aspx", IE, "ccc", "http://www.google.com/search?q=z", 200, 5000, 300, 200),
            Hit("2009-07-02 09:01:00", "/products.aspx", IE, "ccc", Site & "default.aspx", 200, 9000, 1200, 500, "POST"),
            Hit("2009-07-02 09:01:01", "/images/banner.gif", IE, "ccc", Site & "products.aspx", 200, 3000, 250, 15))
        ' Setting the domain lets the analysis treat referrers under example.com as coming from
        ' inside the site, which keeps them out of the referral tables.
        _project.SiteInformation.Domain = "example.com"
        ' Visitors are told apart by client IP, so the two addresses give 2 visitors over 3
        ' sessions, which yields Visits per Visitor 1.500.
        _project.VisitorId = New ValueSelection With {.ValueField = ComparisonDataItem.Client_IP_Address}
        ' ProgressEvents is shared across the whole application, so Dispose must remove this
        ' handler. Otherwise it would keep recording into this instance's list during later tests.
        AddHandler ProgressEvents.ProgressReported, AddressOf RecordProgress
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler ProgressEvents.ProgressReported, AddressOf RecordProgress
        IO.Directory.Delete(_dir, True)
    End Sub

    Friend Shared Function Hit(ByVal at As String, ByVal uri As String, ByVal client As String, ByVal session As String, ByVal referrer As String,
                                ByVal status As Integer, ByVal scBytes As Integer, ByVal csBytes As Integer, ByVal timeTaken As Integer,
                                Optional ByVal method As String = "GET") As String
        Return String.Format("{0} 10.0.0.1 {1} {2} - {3} ASP.NET_SessionId={4} {5} {6} {7} {8} {9} WEB1", at, method, uri, client, session, referrer, status, scBytes, csBytes, timeTaken)
    End Function

    Private Sub WriteLog(ByVal name As String, ByVal ParamArray lines As String())
        Dim path As String = IO.Path.Combine(_dir, name)
        ' The header goes first so the reader knows which column each value on the data lines
        ' belongs to.
        IO.File.WriteAllLines(path, {Fields}.Concat(lines))
        ' Adding the path is what makes the analysis read the file. Tests that clear LogFileNames
        ' first replace the constructor's two files with their own.
        _project.LogFileNames.Add(path)
    End Sub

    Private Sub RecordProgress(ByVal Action As String, ByVal PercentComplete As Double)
        ' Each report is stored as "action percent", and the tests compare the first and last
        ' entries.
        _progress.Add(Action & " " & PercentComplete)
    End Sub

    Private Function GeneralDataSet() As DataSet
        ' These are the same two steps FormMain runs: analyze the logs, then fill the report data
        ' set. The progress events are raised along the way.
        Return AnalysisHelper.PopulateOverallAnalysisDataset(AnalysisHelper.AnalyzeProject(_project), _project)
    End Function

    Private Function PerformanceDataSet() As DataSet
        Return PerformanceAnalysisHelper.PopulateOverallAnalysisDataset(PerformanceAnalysisHelper.CompletePerformanceAnalysis(_project), _project)
    End Function

    ''' <summary>The given columns of each row, joined with "|" (dates as yyyy-MM-dd).</summary>
    Private Shared Function Rows(ByVal ds As DataSet, ByVal table As String, ByVal ParamArray columns As String()) As String()
        ' Dates are formatted to a fixed pattern so the expected strings for date columns do not
        ' depend on the current culture.
        Return ds.Tables(table).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", columns.Select(
            Function(c) If(TypeOf r(c) Is Date, CDate(r(c)).ToString("yyyy-MM-dd"), Convert.ToString(r(c)))))).ToArray()
    End Function

    Private Shared Function Stat(ByVal ds As DataSet, ByVal name As String) As String
        ' This picks the Statistics row whose StatisticName equals name. A name with no row leaves
        ' an empty array, and indexing it with (0) throws.
        Return ds.Tables("Statistics").Select("StatisticName = '" & name & "'")(0)("StatisticValue").ToString()
    End Function

    <Fact>
    Public Sub GeneralAnalysisFillsTheFourteenTablesFromTheLogLines()
        Dim ds As DataSet = GeneralDataSet()

        Assert.Equal(14, ds.Tables.Count)
        Assert.Equal({"10", "6", "2", "1.500", "2"}, {Stat(ds, "Total Hits"), Stat(ds, "Total Page Views"), Stat(ds, "Total Visitors"), Stat(ds, "Visits per Visitor"), Stat(ds, "Unique IP Addresses")})
        ' Bandwidth is the mean of sc-bytes plus cs-bytes per hit. For /default.aspx that is
        ' (5300+5320+5300)/3 = 5306.67, shown as 5307; for /products.aspx it is (8400+10200)/2 =
        ' 9300.
        Assert.Equal({"/default.aspx|3|2|5307", "/products.aspx|2|1|9300", "/missing.aspx|1|1|3500"}, Rows(ds, "TopPageViews", "URI", "Hits", "Visitors", "Bandwidth"))
        Assert.Equal({"/images/logo.gif|2", "/images/banner.gif|1"}, Rows(ds, "TopImagesRequested", "URI", "Hits"))
        Assert.Equal({"/style.css|1"}, Rows(ds, "TopOtherFilesRequested", "URI", "Hits"))
        ' Both browsers have one visitor (50% each), so the rows are sorted here rather than
        ' relying on the order of equal counts.
        Assert.Equal({"Firefox/3.5|1|50", "Internet Explorer 7|1|50"}, Rows(ds, "TopBrowsers", "BrowserNameVersion", "Visitors", "PercentOfTotal").OrderBy(Function(s) s))
        Assert.Equal({"Windows Vista|1", "Windows XP|1"}, Rows(ds, "TopOperatingSystems", "OperatingSystem", "Visitors").OrderBy(Function(s) s))
        ' Day one has 7 hits, 4 pages and both IPs; day two has 3 hits, 2 pages and only the IE
        ' address. Sequence numbers the days 1 and 2.
        Assert.Equal({"2009-07-01|7|4|2|1", "2009-07-02|3|2|1|2"}, Rows(ds, "DailyActivity", "ActivityDate", "Hits", "PageViews", "Visitors", "Sequence"))
        ' There is one row per hour even when an hour has no hits, so Skip(9) lands on hours 9, 10
        ' and 11.
        Assert.Equal(24, ds.Tables("HourlyActivity").Rows.Count)
        Assert.Equal({"9|3|2|1", "10|4|2|1", "11|3|2|1"}, Rows(ds, "HourlyActivity", "HourOfDay", "Hits", "PageViews", "Visitors").Skip(9).Take(3))
        ' 2009-07-01 was a Wednesday. Skipping three rows reaches it when the table starts the
        ' week on Sunday.
        Assert.Equal({"Wednesday|7|4|2", "Thursday|3|2|1"}, Rows(ds, "DayOfWeekActivity", "DayOfWeek", "Hits", "PageViews", "Visitors").Skip(3).Take(2))
        Assert.Equal({"200|9", "404|1"}, Rows(ds, "StatusCodes", "StatusCode", "NumberOfHits"))
        Assert.Equal({"/missing.aspx|404|1"}, Rows(ds, "UnsuccessfulHits", "URIStem", "StatusCode", "NumberOfHits"))
        ' Referrers inside the site's domain are left out; the query is cut off.
        Assert.Equal({"http://search.yahoo.com/search|1", "http://www.google.com/search|2"}, Rows(ds, "TopReferralURLs", "URL", "Hits").OrderBy(Function(s) s))
        ' The google referrer appears on both days (2 hits) but always from the IE address (1
        ' visitor).
        Assert.Equal({"www.google.com|2|1", "search.yahoo.com|1|1"}, Rows(ds, "TopReferralDomains", "Domain", "Hits", "Visitors"))
        ' Each session's pages make one transaction: 5, 1 and 1 minutes long.
        Assert.Equal({"Unknown Transaction|3|2|00:02:20"}, Rows(ds, "TopTransactions", "TransactionName", "NumberOfTransactions", "NumberOfVisitors", "AvgTransactionDurationFormatted"))
        Assert.Equal("Importing/Analyzing Log Files... 0", _progress.First())
        Assert.Equal("Summarizing data... 100", _progress.Last())
    End Sub

    ' A visitor back after the session time-out (60 minutes) with the same session id starts a new transaction.
    <Fact>
    Public Sub AVisitorBackAfterTheTimeOutStartsANewTransaction()
        _project.LogFileNames.Clear()
        ' The same session id returns 93 minutes after its last page, which is past the 60-minute
        ' time-out.
        WriteLog("ex090703.log",
            Hit("2009-07-03 10:00:00", "/default.aspx", IE, "aaa", "-", 200, 5000, 300, 100),
            Hit("2009-07-03 10:05:00", "/products.aspx", IE, "aaa", Site & "default.aspx", 200, 8000, 400, 300),
            Hit("2009-07-03 11:38:00", "/default.aspx", IE, "aaa", "-", 200, 5000, 300, 100),
            Hit("2009-07-03 11:40:00", "/products.aspx", IE, "aaa", Site & "default.aspx", 200, 8000, 400, 300))

        ' The two transactions last 5 and 2 minutes, averaging 3.5 minutes, shown as 00:03:30, for
        ' the one visitor.
        Assert.Equal({"Unknown Transaction|2|1|00:03:30"}, Rows(GeneralDataSet(), "TopTransactions", "TransactionName", "NumberOfTransactions", "NumberOfVisitors", "AvgTransactionDurationFormatted"))
    End Sub

    <Fact>
    Public Sub PerformanceAnalysisFillsItsTablesFromTimeTakenAndBytes()
        Dim ds As DataSet = PerformanceDataSet()

        Assert.Equal({"/products.aspx|400", "/default.aspx|140", "/missing.aspx|20"}, Rows(ds, "LongestProcessingPages", "URI", "AverageTimeTakenMs"))
        Assert.Equal({"/missing.aspx|2000", "/products.aspx|800", "/default.aspx|307"}, Rows(ds, "HeaviestRequestPages", "URI", "AverageRequestBandwidth"))
        Assert.Equal({"/products.aspx|8500|2|1", "/default.aspx|5000|3|2", "/missing.aspx|1500|1|1"}, Rows(ds, "HeaviestResponsePages", "URI", "AverageResponseBandwidth", "NumberOfHits", "NumberOfVisitors"))
        Assert.Equal({"WEB1|10.0.0.1|10|0.1282|5530|41500"}, Rows(ds, "ServerUtilization", "ServerName", "ServerIpAddress", "NumberOfHits", "AverageTimeTaken", "TotalInboundBytes", "TotalOutboundBytes"))
        Assert.Equal({"/default.aspx|140|3", "/products.aspx|400|2", "/missing.aspx|20|1"}, Rows(ds, "URLResponseOverall", "URI", "AverageTimeTaken", "NumberOfHits"))
        ' 24 hours for each page; /default.aspx was asked for at 9 (day two), 10 and 11.
        Assert.Equal(72, ds.Tables("URLResponseByHourOfDay").Rows.Count)
        ' The first 24 rows belong to /default.aspx, so this takes its hours 8 to 12. Hours with
        ' no hits show 0 for both time and count.
        Assert.Equal({"8|0|0", "9|200|1", "10|100|1", "11|120|1", "12|0|0"}, Rows(ds, "URLResponseByHourOfDay", "HourOfDay", "AverageTimeTaken", "NumberOfHits").Skip(8).Take(5))
        Assert.Equal("Summarizing data... 100", _progress.Last())
    End Sub

    ''' <summary>Binds a report as FormAnalysisReportViewer.BindReport does and returns the table each data source got.</summary>
    Private Shared Function BoundTables(ByVal report As String, ByVal subreports As String(), ByVal handler As SubreportProcessingEventHandler) As Dictionary(Of String, Object)
        Using viewer As New ReportViewer
            ' Subreports are loaded under their own names, matching the ids listed in the
            ' project's report definitions.
            viewer.LocalReport.LoadReportDefinition(ReportHelper.GetReportDefinition(report & ".rdlc"))
            For Each subreport As String In subreports
                viewer.LocalReport.LoadSubreportDefinition(subreport, ReportHelper.GetReportDefinition(subreport & ".rdlc"))
            Next
            ' The handler must be attached before RefreshReport, because that call is what
            ' processes the subreports and fills their data sources.
            AddHandler viewer.LocalReport.SubreportProcessing, handler
            viewer.RefreshReport()
            ' ToDictionary throws on a repeated name, so every grid found must have a distinct
            ' name.
            Return FindGrids(viewer).OfType(Of DataGridView)().ToDictionary(Function(g) g.Name, Function(g) g.DataSource)
        End Using
    End Function

    Private Shared Function FindGrids(ByVal parent As Control) As IEnumerable(Of Control)
        ' Walks the control tree depth-first, listing each control before its children, so grids
        ' nested at any depth are found.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(FindGrids(c)))
    End Function

    <Fact>
    Public Sub EachSubreportGetsItsTableAndTheSummaryItsParameter()
        Dim general As DataSet = GeneralDataSet()
        Dim helper As New AnalysisHelper(general)
        Dim generalReports As String() = _project.ReportDefinitions.ReportDefinitions.Select(Function(d) d.ReportId).ToArray()
        Dim bound As Dictionary(Of String, Object) = BoundTables("ReportOverallAnalysis", generalReports, AddressOf helper.HandleSubreportProcessing)
        ' One grid per general table (14), each keyed as the data set name, an underscore, then
        ' the table name.
        Assert.Equal(14, bound.Count)
        For Each table As DataTable In general.Tables
            ' Assert.Same checks that the handler passed each table object itself, not a copy.
            Assert.Same(table, bound("GeneralStatisticsDataSet_" & table.TableName))
        Next
        Dim parameters As ReportParameter() = helper.GetSubReportParameters(_project.ReportDefinitions)
        ' With the default definitions, the summary report gets exactly one parameter, and its
        ' value is True.
        Assert.Equal({"ShowSummaryReport=True"}, parameters.Select(Function(p) p.Name & "=" & p.Values(0)))

        Dim performance As DataSet = PerformanceDataSet()
        Dim perfHelper As New PerformanceAnalysisHelper(performance)
        bound = BoundTables("ReportPerformanceSummary", {"ReportPerformanceLongestProcessingPages", "ReportPerformanceHeaviestRequestPages",
            "ReportPerformanceHeaviestResponsePages", "ReportPerformanceServerUtilization", "ReportPerformanceResponseDegradation"}, AddressOf perfHelper.HandleSubreportProcessing)
        ' The summary and its five subreports bind six grids, one per performance table.
        Assert.Equal(6, bound.Count)
        For Each table As DataTable In performance.Tables
            Assert.Same(table, bound("PerformanceAnalysisDataSet_" & table.TableName))
        Next
    End Sub

    ' Top N values stops at rank N; a minimum share keeps each row with that share of the hits; top N percent
    ' stops after the row whose running share reaches N; a hidden report gets no rows; what a threshold leaves
    ' out of the browsers is pooled in "Others".
    <Theory>
    <InlineData("ReportTopWebPages", "TopPageViews", ReportOptions.ThresholdType.Top_N_Values, 2, True, "/default.aspx,/products.aspx")>
    <InlineData("ReportTopWebPages", "TopPageViews", ReportOptions.ThresholdType.Minimum_Percent_Of_Total, 40, True, "/default.aspx")>
    <InlineData("ReportTopWebPages", "TopPageViews", ReportOptions.ThresholdType.Top_N_Percent, 80, True, "/default.aspx,/products.aspx")>
    <InlineData("ReportTopWebPages", "TopPageViews", ReportOptions.ThresholdType.Show_All, 0, False, "")>
    <InlineData("ReportTopWebBrowsers", "TopBrowsers", ReportOptions.ThresholdType.Minimum_Percent_Of_Total, 60, True, "Others")>
    Public Sub ReportOptionsCutTheTables(ByVal reportId As String, ByVal table As String, ByVal type As ReportOptions.ThresholdType, ByVal value As Integer, ByVal show As Boolean, ByVal expected As String)
        Dim definition As ReportDefinition = _project.ReportDefinitions.FindReportDefinitionByReportId(reportId)
        ' The options are changed on the project's definition before analysis, so GeneralDataSet
        ' applies them while filling the table.
        definition.TypeOfThreshold = type
        definition.ThresholdValue = value
        definition.ShowReport = show

        Dim ds As DataSet = GeneralDataSet()

        ' Page hits are 3, 2 and 1 out of 6. At 40% only /default.aspx (50%) stays, while
        ' /products.aspx (33%) drops out. At 80% the running share goes 50% and then 83%, stopping
        ' after /products.aspx. Each browser holds 50%, below 60%, so both are pooled into Others.
        Assert.Equal(expected, String.Join(",", ds.Tables(table).Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString())))
    End Sub

    ' The project's filter keeps only the hits it names, or drops them when it excludes what matches.
    <Theory>
    <InlineData(False, "3")>
    <InlineData(True, "7")>
    Public Sub TheFilterDropsTheHitsItNames(ByVal exclude As Boolean, ByVal expectedHits As String)
        Dim condition As New ConditionSpecification With {.ConditionType = ComparisonCondition.Equals, .ComparisonValues = {"192.168.1.6"},
            .FieldValue = New ValueSelection With {.ValueField = ComparisonDataItem.Client_IP_Address}}
        _project.EnableFilter = True
        _project.Filter.ExcludeItemsThatMatchFilter = exclude
        ' The condition names the Firefox address. Keeping only its hits leaves 3, excluding them
        ' leaves the 7 IE hits, and either way one IP remains, so there is 1 visitor.
        _project.Filter.FilterConditionset = New ConditionSet With {.Specification = {condition}}

        Dim ds As DataSet = GeneralDataSet()

        Assert.Equal(expectedHits, Stat(ds, "Total Hits"))
        Assert.Equal("1", Stat(ds, "Total Visitors"))
    End Sub

    ' Cancel on the progress window raises ActionCancelled; the running analysis stops with ActionCanceledException.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub CancelStopsTheAnalysis(ByVal performance As Boolean)
        ' Handlers run in the order they were added, so RecordProgress (added in the constructor)
        ' records the first report before this handler cancels.
        Dim cancel As ProgressEvents.ProgressReportedEventHandler = Sub(a, p) FormControlEvents.CancelCurrentAction()
        AddHandler ProgressEvents.ProgressReported, cancel
        Try
            If performance Then
                Assert.Throws(Of ActionCanceledException)(Function() PerformanceAnalysisHelper.CompletePerformanceAnalysis(_project))
            Else
                Assert.Throws(Of ActionCanceledException)(Function() AnalysisHelper.AnalyzeProject(_project))
            End If
        Finally
            ' Removed in Finally because the event is shared, and a handler left attached would
            ' cancel every later analysis.
            RemoveHandler ProgressEvents.ProgressReported, cancel
        End Try
        ' Only the first report was recorded, which shows the analysis stopped right at the first
        ' progress report.
        Assert.Equal({"Importing/Analyzing Log Files... 0"}, _progress)
    End Sub

    ''' <summary>
    ''' Answers as FormMain's handler does, choosing Retry. Setting Handled tells the raiser that an
    ''' answer was given.
    ''' </summary>
    Private Sub AnswerRetry(ByVal ErrorMessage As String, ByVal AvailableActions As Integer, ByRef SelectedAction As LogFileEvents.AvailableActions, ByRef Handled As Boolean)
        SelectedAction = LogFileEvents.AvailableActions.Retry
        Handled = True
    End Sub

    ' A log file that is gone is dropped when FormMain's handler answers Retry; with none left the analysis
    ' stops with the LogFileException that FormMain shows as "Log File Access Error".
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub NoReadableLogFileStopsTheAnalysis(ByVal performance As Boolean)
        _project.LogFileNames.Clear()
        ' The only file named does not exist, so once it is dropped no readable log file is left.
        _project.LogFileNames.Add(IO.Path.Combine(_dir, "gone.log"))
        AddHandler LogFileEvents.OnLogFileAccessError, AddressOf AnswerRetry
        Try
            Dim ex As Exception = If(performance,
                Assert.Throws(Of LogFileExceptions.LogFileException)(Function() PerformanceAnalysisHelper.CompletePerformanceAnalysis(_project)),
                Assert.Throws(Of LogFileExceptions.LogFileException)(Function() AnalysisHelper.AnalyzeProject(_project)))
            Assert.Equal("No valid log files provided.", ex.Message)
        Finally
            ' The error event is shared too, so the handler is detached even when an assertion
            ' fails.
            RemoveHandler LogFileEvents.OnLogFileAccessError, AddressOf AnswerRetry
        End Try
    End Sub

End Class
