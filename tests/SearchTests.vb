Imports Xunit
Imports System.Linq
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.Types.Exceptions

' Search raises progress and listens for cancel through application-wide events, so these tests run apart from all others.
<CollectionDefinition("Search", DisableParallelization:=True)>
Public Class SearchCollection
End Class

' Actions › Search as FormMain.SearchLogsForHits runs it (LogSearcher.Search with the dialog's condition set, search
' type and "include only web pages") and File › Export of its results, on a new ASP.NET project over two days of
' W3C logs: three clients, two servers, pages, images, another file, a session cookie (missing on a visitor's first
' request), a redirect, a visitor who comes back after the session time-out, referrers and a 404.
<Collection("Search")>
Public Class SearchTests
    Implements IDisposable

    Private ReadOnly _dir As String = IO.Directory.CreateDirectory(TempFolder()).FullName
    Private ReadOnly _project As Project = ProjectHelper.GetDefaultProject(ProjectTemplateType.ASP_NET_Web_Appliation, Nothing)

    Public Sub New()
        Dim log As String = IO.Path.Combine(_dir, "ex240301.log")
        IO.File.WriteAllLines(log, {"#Software: IIS", "#Date: 2024-03-01 09:00:00",
            "#Fields: date time s-computername cs-method cs-uri-stem cs-uri-query sc-status c-ip cs(Cookie) cs(Referer)",
            "2024-03-01 09:00:00 WEB1 GET /default.aspx - 200 10.0.0.1 - http://www.google.com/search",
            "2024-03-01 09:00:01 WEB1 GET /logo.gif - 200 10.0.0.1 ASP.NET_SessionId=A http://shop/default.aspx",
            "2024-03-01 09:01:00 WEB1 GET /products.aspx cat=5 200 10.0.0.1 ASP.NET_SessionId=A http://shop/default.aspx",
            "2024-03-01 09:02:00 WEB2 GET /default.aspx - 200 10.0.0.2 ASP.NET_SessionId=B -",
            "2024-03-01 09:03:00 WEB1 GET /cart.aspx - 200 10.0.0.1 ASP.NET_SessionId=A http://shop/products.aspx",
            "2024-03-01 09:04:00 WEB1 POST /checkout.aspx - 302 10.0.0.1 ASP.NET_SessionId=A http://shop/cart.aspx",
            "2024-03-01 09:04:01 WEB1 GET /thanks.aspx - 200 10.0.0.1 ASP.NET_SessionId=A http://shop/checkout.aspx",
            "2024-03-01 09:05:00 WEB2 GET /catalog.pdf - 200 10.0.0.2 ASP.NET_SessionId=B http://shop/default.aspx",
            "2024-03-01 09:06:00 WEB2 GET /missing.aspx - 404 10.0.0.2 ASP.NET_SessionId=B http://shop/default.aspx",
            "2024-03-01 10:30:00 WEB1 GET /checkout.aspx - 200 10.0.0.1 ASP.NET_SessionId=A -",
            "#Date: 2024-03-02 08:00:00",
            "2024-03-02 08:00:00 WEB1 GET /default.aspx - 200 10.0.0.3 ASP.NET_SessionId=C http://www.bing.com/",
            "2024-03-02 08:01:00 WEB1 GET /banner.jpg - 200 10.0.0.3 ASP.NET_SessionId=C http://shop/default.aspx",
            "2024-03-02 08:02:00 WEB1 GET /checkout.aspx - 200 10.0.0.3 ASP.NET_SessionId=C http://shop/default.aspx"})
        _project.LogFileNames.Add(log)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(_dir, True)
    End Sub

    Friend Shared Function Spec(ByVal field As ComparisonDataItem, ByVal key As String, ByVal condition As ComparisonCondition, ByVal ParamArray values As String()) As ConditionSpecification
        Return New ConditionSpecification With {.FieldValue = New ValueSelection With {.ValueField = field, .KeyValue = key}, .ConditionType = condition, .ComparisonValues = values}
    End Function

    Friend Shared Function Group(ByVal op As ConditionGroupOperator, ByVal ParamArray specs As ConditionSpecification()) As ConditionSet
        Return New ConditionSet With {.Operator = op, .Specification = specs}
    End Function

    ' Each result as "session id|description|object names".
    Private Function Search(ByVal criteria As ConditionSet, ByVal type As LogSearchType, ByVal onlyWebPages As Boolean) As String()
        Return LogSearcher.Search(_project, criteria, type, onlyWebPages).Cast(Of HitCollection)().Select(Function(c) c.SessionId & "|" & c.CollectionDescription & "|" &
            String.Join(" ", c.Hits.Cast(Of WebLogEntry)().Select(Function(e) e.ObjectName))).ToArray()
    End Function

    <Fact>
    Public Sub SessionsSearchFindsTheVisitsWithAMatchingPageAndReportsProgress()
        Dim progress As New List(Of Double)
        Dim record As ProgressEvents.ProgressReportedEventHandler = Sub(a, p) progress.Add(p)
        AddHandler ProgressEvents.ProgressReported, record
        Try
            Assert.Equal({"A||default.aspx products.aspx cart.aspx checkout.aspx thanks.aspx", "A||checkout.aspx", "C||default.aspx checkout.aspx"},
                         Search(Group(ConditionGroupOperator.AND, Spec(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.Equals, "checkout.aspx")), LogSearchType.Sessions, True))
        Finally
            RemoveHandler ProgressEvents.ProgressReported, record
        End Try
        Assert.Equal(0, progress.First())
        Assert.InRange(progress.Last(), 90, 100)
        Assert.Equal(progress.OrderBy(Function(p) p), progress)
    End Sub

    ' A session ends once its visitor has been away longer than the project's time-out.
    <Theory>
    <InlineData(60, 2)>
    <InlineData(90, 1)>
    Public Sub SessionTimeOutEndsAVisit(ByVal minutes As Integer, ByVal visits As Integer)
        _project.SessionIdentification.SessionTimeOutMinutes = minutes
        Assert.Equal(visits, Search(New ConditionSet, LogSearchType.Sessions, True).Count(Function(s) s.StartsWith("A|")))
    End Sub

    ' Each hit that meets the conditions is a result of its own, once, however many time-out sweeps the search makes.
    <Fact>
    Public Sub HitsSearchGivesEachMatchingHitOnce()
        Assert.Equal({"A||cart.aspx", "B||missing.aspx", "C||banner.jpg"},
                     Search(Group(ConditionGroupOperator.OR, Spec(ComparisonDataItem.HTTP_Request_Status, Nothing, ComparisonCondition.Equals, "404"),
                                  Spec(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.In_List, "cart.aspx", "banner.jpg")), LogSearchType.Hits, False))
    End Sub

    ' A session splits into transactions at each entry page of a definition, unless the page before it was a redirect;
    ' what precedes the first entry page is an unknown transaction.
    <Fact>
    Public Sub TransactionsSplitAtEntryPagesButNotAfterARedirect()
        For Each entry As String() In {New String() {"Shopping", "cart.aspx"}, New String() {"Order", "thanks.aspx"}}
            Dim definition As New TransactionDefinition With {.TransactionName = entry(0)}
            definition.EntryPageCriteriaDefinition = Group(ConditionGroupOperator.AND, Spec(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.Equals, entry(1)))
            _project.TransactionDefinitions.Add(definition)
        Next
        Assert.Equal({"A|Unknown Transaction|default.aspx products.aspx", "A|Shopping|cart.aspx checkout.aspx thanks.aspx", "A|Unknown Transaction|checkout.aspx"},
                     Search(Group(ConditionGroupOperator.AND, Spec(ComparisonDataItem.Client_IP_Address, Nothing, ComparisonCondition.Equals, "10.0.0.1")), LogSearchType.Transactions, True))
        ' Additional criteria, their groups included, are met only by the entry page and the pages after it.
        _project.TransactionDefinitions.Definitions(0).AdditionalCriteriaDefinition = New ConditionSet With {.Operator = ConditionGroupOperator.AND_Any_Request,
            .SubConditionSet = {Group(ConditionGroupOperator.AND, Spec(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.Equals, "products.aspx"))}}
        Assert.Equal({"A|Unknown Transaction|default.aspx products.aspx cart.aspx checkout.aspx thanks.aspx", "A|Unknown Transaction|checkout.aspx"},
                     Search(Group(ConditionGroupOperator.AND, Spec(ComparisonDataItem.Client_IP_Address, Nothing, ComparisonCondition.Equals, "10.0.0.1")), LogSearchType.Transactions, True))
    End Sub

    ' Requests without a session cookie make a visit of their own once their visitor has been away past the time-out;
    ' it is found once, in whatever case the address is written.
    <Fact>
    Public Sub VisitWithoutASessionCookieIsFoundOnce()
        _project.LogFileNames(0) = IO.Path.Combine(_dir, "ex240303.log")
        IO.File.WriteAllLines(_project.LogFileNames(0), {"#Fields: date time cs-uri-stem c-ip cs(Cookie)", "2024-03-03 09:00:00 /default.aspx fe80::1 -",
            "2024-03-03 11:00:00 /default.aspx 10.0.0.4 ASP.NET_SessionId=D", "2024-03-03 12:00:00 /cart.aspx 10.0.0.4 ASP.NET_SessionId=D"})
        Assert.Equal({"fe80::1||default.aspx", "D||default.aspx cart.aspx"}, Search(New ConditionSet, LogSearchType.Sessions, True))
    End Sub

    ' The conditions and fields the criteria builder offers.
    <Theory>
    <InlineData(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.Starts_With, "CA", "cart.aspx catalog.pdf")>
    <InlineData(ComparisonDataItem.URI_Stem, Nothing, ComparisonCondition.Does_Not_Contain, ".aspx", "logo.gif catalog.pdf banner.jpg")>
    <InlineData(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.Is_Greater_Than_Or_Equal, "products.aspx", "products.aspx thanks.aspx")>
    <InlineData(ComparisonDataItem.Hit_Date_And_Time, Nothing, ComparisonCondition.Between, "March 1, 2024 09:04|March 2, 2024 08:00", "checkout.aspx thanks.aspx catalog.pdf missing.aspx checkout.aspx default.aspx")>
    <InlineData(ComparisonDataItem.Hit_Date, Nothing, ComparisonCondition.Is_Greater_Than, "March 1, 2024", "default.aspx banner.jpg checkout.aspx")>
    <InlineData(ComparisonDataItem.Hit_Date, Nothing, ComparisonCondition.Between, "March 2, 2024|March 2, 2024", "default.aspx banner.jpg checkout.aspx")>
    <InlineData(ComparisonDataItem.Server_Name, Nothing, ComparisonCondition.Equals, "web2", "default.aspx catalog.pdf missing.aspx")>
    <InlineData(ComparisonDataItem.Cookie, "ASP.NET_SessionId", ComparisonCondition.Is_Null, Nothing, "default.aspx")>
    <InlineData(ComparisonDataItem.URL_Parameter, "cat", ComparisonCondition.In_List, "4|5", "products.aspx")>
    <InlineData(ComparisonDataItem.HTTP_Request_Method, Nothing, ComparisonCondition.Does_Not_Equal, "GET", "checkout.aspx")>
    Public Sub ConditionSelectsTheHitsItNames(ByVal field As ComparisonDataItem, ByVal key As String, ByVal condition As ComparisonCondition, ByVal values As String, ByVal expected As String)
        Dim hits As String() = Search(Group(ConditionGroupOperator.AND, Spec(field, key, condition, If(values Is Nothing, Nothing, values.Split("|"c)))), LogSearchType.Hits, False)
        Assert.Equal(expected, String.Join(" ", hits.Select(Function(h) h.Split("|"c)(2))))
    End Sub

    ' "Any request" groups are met by a visit when each condition is met by some request of it; plain groups need one
    ' request that meets them all.
    <Fact>
    Public Sub AnyRequestGroupSpansTheRequestsOfAVisit()
        Dim cart As ConditionSpecification = Spec(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.Equals, "cart.aspx")
        Dim thanks As ConditionSpecification = Spec(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.Equals, "thanks.aspx")
        Assert.Empty(Search(Group(ConditionGroupOperator.AND, cart, thanks), LogSearchType.Sessions, True))
        Assert.Equal({"A||default.aspx products.aspx cart.aspx checkout.aspx thanks.aspx"}, Search(Group(ConditionGroupOperator.AND_Any_Request, cart, thanks), LogSearchType.Sessions, True))
    End Sub

    ' Cancel on the progress window raises ActionCancelled; the running search stops with ActionCanceledException.
    <Fact>
    Public Sub CancelStopsTheSearch()
        Dim cancel As ProgressEvents.ProgressReportedEventHandler = Sub(a, p) FormControlEvents.CancelCurrentAction()
        AddHandler ProgressEvents.ProgressReported, cancel
        Try
            Assert.Throws(Of ActionCanceledException)(Function() LogSearcher.Search(_project, New ConditionSet, LogSearchType.Sessions, True))
        Finally
            RemoveHandler ProgressEvents.ProgressReported, cancel
        End Try
    End Sub

    ' File › Export with search results (FormSearchResults.ExportReport): one CSV line per hit, columns as first met,
    ' a blank line between results.
    <Fact>
    Public Sub SearchResultsExportToCsv()
        Dim path As String = IO.Path.Combine(_dir, "results.csv")
        ExportHelper.ExportToCsv(LogSearcher.Search(_project, Group(ConditionGroupOperator.AND, Spec(ComparisonDataItem.Client_IP_Address, Nothing, ComparisonCondition.In_List, "10.0.0.2", "10.0.0.3")), LogSearchType.Sessions, True), path)
        Dim lines As String() = IO.File.ReadAllLines(path)
        Assert.Equal("Date/Time,URI,Method,Status,Sub-Status,Client IP Address,HTTP Version,Server Computer Name,Server IP Address,Cookie: ASP.NET_SessionId,Referrer", lines(0))
        Assert.Equal({"/default.aspx,GET,OK (200),,10.0.0.2,,WEB2,0.0.0.0,B", "/missing.aspx,GET,NotFound (404),,10.0.0.2,,WEB2,0.0.0.0,B,http://shop/default.aspx", "",
                      "/default.aspx,GET,OK (200),,10.0.0.3,,WEB1,0.0.0.0,C,http://www.bing.com/", "/checkout.aspx,GET,OK (200),,10.0.0.3,,WEB1,0.0.0.0,C,http://shop/default.aspx"},
                     lines.Skip(1).Select(Function(l) l.Substring(l.IndexOf(","c) + 1)))
        Assert.Equal(New Date(2024, 3, 2, 8, 2, 0), Date.Parse(lines(5).Split(","c)(0)))
    End Sub

End Class
