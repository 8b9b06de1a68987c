' Reads web server log files through a parser, folds every record into an in-memory typed DataSet
' of counters and link rows, then condenses that DataSet into report tables. AnalyzeProject drives
' the first pass. Each record goes to AnalyzeRecord, which finds or creates URL, date/hour, IP,
' visitor, browser, operating system, status and referrer rows and bumps their counts.
' UpdateVisitorCounts then fills per-browser, per-OS and per-referrer visitor totals.
' PopulateOverallAnalysisDataset must run afterwards on the same DataSet, because its rankings
' sort on those totals. Both passes report progress through ProgressEvents and throw
' ActionCanceledException once the shared cancel flag is set.
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.Types.ReportOptions
Imports FennoTor.WebLogAnalyzer.Types.Exceptions
Imports FennoTor.WebLogAnalyzer.WebLogParser
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.Foundation.Data
Imports FennoTor.Foundation.ExceptionManagement
Imports FennoTor.Foundation.IO
Imports FennoTor.Foundation.Encryption
Imports FennoTor.Foundation.Text

''' <summary>
''' All members are Shared, so the cancel flag below is a single value seen by every caller of this
''' class at the same time.
''' </summary>
Public Class LogHelperNew

    ''' <summary>
    ''' Fallback returned by the two-argument GetSessionId when no session value can be read from a
    ''' record.
    ''' </summary>
    Public Const UNKNOWN_SESSION_ID As String = "[No Session Id]"

    ''' <summary>
    ''' Set by CancelActionHandler when FormControlEvents raises ActionCancelled, cleared at the
    ''' start of AnalyzeProject, and polled between records and between summary steps.
    ''' </summary>
    Private Shared _actionCanceled As Boolean = False


    ''' <summary>
    ''' Returns the populated analysis DataSet only after the last record has been read. An invalid
    ''' parser setup or a cancel throws instead, so the caller gets no partial result.
    ''' </summary>
    Public Shared Function AnalyzeProject(ByVal Proj As Project) As DataSetLogFileAnalysis
        Dim currentByte As UInt64 = 0
        Dim lastPercentage As Int32 = 0
        Dim lastUpdateTime As DateTime
        Dim currentTime As DateTime
        Dim recLogEntry As WebLogEntry
        Dim errorMessage As String
        Dim bytesRead As Int32 = 0
        Dim i As Integer
        Dim logFileSizeTotal As UInt64
        Dim logParser As Parser
        Dim analysisDataSet As New DataSetLogFileAnalysis


        ' Clears any earlier cancel request before starting; otherwise a cancel left over from a
        ' previous run would abort this one at the first record.
        _actionCanceled = False
        ' Removing before adding keeps this handler attached once, since RemoveHandler on a
        ' handler that is not attached does nothing; repeated runs would otherwise stack duplicate
        ' subscriptions.
        RemoveHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler
        AddHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler

        ' Progress is reset to 0 before the parser is built, so the caller sees the stage even if
        ' setup then fails.
        ProgressEvents.ReportProgress("Importing/Analyzing Log Files...", 0)

        lastUpdateTime = DateTime.Now
        ' The parser receives all project log file names, the server time zone resolved from its
        ' standard name, and the file type definitions. AnalyzeRecord later reads each record's
        ' FileType rather than matching patterns itself.
        logParser = New Parser(Proj.LogFileNames.ToArray(GetType(String)), FennoTor.Foundation.Types.TimeZoneInfo.FromStandardName(Proj.ServerTimeZone), Proj.FileTypeDefinitions)
        errorMessage = String.Empty

        ' IsValid supplies the text for errorMessage; a False result ends the run at once with
        ' that text inside a LogFileException.
        If (Not logParser.IsValid(errorMessage)) Then
            Throw New Exceptions.LogFileExceptions.LogFileException(errorMessage)
        End If

        ' The total size is the denominator of the progress percentage; the bytesRead value of
        ' each record is summed against it.
        logFileSizeTotal = logParser.GetTotalLogFileSize

        ' Loops until GetNextRecord returns Nothing. The cancel flag is checked before each read,
        ' so a cancel takes effect within one record.
        Do While (True)
            If (_actionCanceled) Then
                Throw New ActionCanceledException
            End If

            ' bytesRead is read after this call and added to currentByte, so it must reflect the
            ' record just returned.
            recLogEntry = logParser.GetNextRecord(bytesRead)
            If (recLogEntry Is Nothing) Then
                Exit Do
            End If


            currentByte += CType(bytesRead, UInt64)

            AnalyzeRecord(recLogEntry, analysisDataSet, Proj)

            Dim percentageComplete As Int32
            ' Whole percent of bytes consumed. For example, 512 of 2,048 bytes gives 0.25 * 100 =
            ' 25. Dividing the two unsigned values yields a Double, and CType rounds it to the
            ' nearest whole number.
            percentageComplete = CType((currentByte / logFileSizeTotal) * 100, Int32)

            ' Progress is raised only when the whole percentage grows or more than two seconds
            ' have passed. This limits event traffic on large files while still showing activity
            ' during slow stretches.
            If (percentageComplete > lastPercentage) OrElse (DateTime.Now.Subtract(lastUpdateTime).TotalSeconds > 2) Then
                lastPercentage = percentageComplete
                ProgressEvents.ReportProgress("Importing/Analyzing Log Files...", lastPercentage)
                lastUpdateTime = DateTime.Now
            End If

            i += 1
        Loop

        'all records have been analyzed
        'let's do some post analysis processing

        UpdateVisitorCounts(analysisDataSet)

        Return analysisDataSet
    End Function

    ''' <summary>
    ''' Returns a / b, or 0 when b is zero or negative; for example GetRatio(6, 3) = 2 and
    ''' GetRatio(5, 0) = 0.
    ''' </summary>
    Private Shared Function GetRatio(ByVal a As Double, ByVal b As Double) As Double
        If b > 0 Then
            Return (a / b)
        End If
        Return 0
    End Function



    ''' <summary>
    ''' Walks the definitions in array order and returns the type of the first one whose FilePattern
    ''' matches the URI, so a broad pattern placed early hides narrower ones after it. A missing
    ''' URI, missing definitions or no match all give FileTypeEnum.Other.
    ''' </summary>
    Public Shared Function GetObjectType(ByVal URI As String, ByVal FileTypeDefinitions() As FileTypeDefinition) As FileTypeEnum

        If (FileTypeDefinitions IsNot Nothing) AndAlso (URI IsNot Nothing) Then
            For Each objFileTypeDef As FileTypeDefinition In FileTypeDefinitions
                If GeneralHelper.ComparePathToFileWildcard(URI, objFileTypeDef.FilePattern, True) Then
                    Return objFileTypeDef.FileType
                End If
            Next
        End If

        Return FileTypeEnum.Other

    End Function

    ''' <summary>
    ''' Decides from the FileType already stored on the record, without any pattern matching.
    ''' </summary>
    Public Shared Function IsWebPage(ByVal rec As WebLogEntry, ByVal FileTypeDefinitions() As FileTypeDefinition) As Boolean
        Return (rec.FileType = FileTypeEnum.Web_Page)
    End Function

    ''' <summary>
    ''' Classifies a bare URI stem through GetObjectType pattern matching. It is used in the
    ''' summaries, where only URL rows are available and records are not.
    ''' </summary>
    Public Shared Function IsWebPage(ByVal UriStem As String, ByVal FileTypeDefinitions() As FileTypeDefinition) As Boolean
        Return (GetObjectType(UriStem, FileTypeDefinitions) = FileTypeEnum.Web_Page)
    End Function

    ''' <summary>
    ''' Like the record overload of IsWebPage, this reads the FileType stored on the record.
    ''' </summary>
    Public Shared Function IsImage(ByVal rec As WebLogEntry, ByVal FileTypeDefinitions() As FileTypeDefinition) As Boolean
        Return (rec.FileType = FileTypeEnum.Image)
    End Function

    ''' <summary>
    ''' Folds one record into the DataSet. Every lookup helper is called with CreateIfNotExists
    ''' True, so each distinct key gets a row on first sight and later hits reuse it. Order matters:
    ''' the URL, date/hour, visitor, browser and operating system rows found first are the parents
    ''' of the link rows made further down.
    ''' </summary>
    Private Shared Sub AnalyzeRecord(ByVal rec As WebLogEntry, ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal Prj As Project)

        Dim strVisitorID As String
        Dim drVisitor As DataSetLogFileAnalysis.VisitorRow

        Dim drBrowser As DataSetLogFileAnalysis.BrowserRow

        Dim drOperatingSystem As DataSetLogFileAnalysis.OperatingSystemRow

        Dim drDateHour As DataSetLogFileAnalysis.DateHourRow
        Dim drIpAddress As DataSetLogFileAnalysis.IPAddressRow

        Dim drUrl As DataSetLogFileAnalysis.URLRow
        Dim drBrowserVisitor As DataSetLogFileAnalysis.Browser_VisitorRow
        Dim drUrlVisitor As DataSetLogFileAnalysis.URL_VisitorRow
        Dim drUnsuccessfulHit As DataSetLogFileAnalysis.URL_StatusRow
        Dim drReferralUrl As DataSetLogFileAnalysis.ReferralUrlRow
        Dim drReferralUrlVisitor As DataSetLogFileAnalysis.ReferralUrl_VisitorRow
        Dim drOperatingSystemVisitor As DataSetLogFileAnalysis.OperatingSystem_VisitorRow
        Dim drDateHourVisitor As DataSetLogFileAnalysis.DateHour_VisitorRow

        ' Computed once per hit and used as the key of the Visitor row.
        strVisitorID = LogHelperNew.GetVisitorID(rec, Prj)

        'url
        drUrl = LogHelperNew.GetUrlRow(AnalysisDataSet, rec.UriStem, True)
        ' Counters on the URL row accumulate across every hit on the same UriStem. Totals and
        ' per-hit averages can therefore be derived later without the records.
        drUrl.NumberOfHits += 1
        drUrl.SC_Bytes += rec.SourceClientBytes
        drUrl.CS_Bytes += rec.ClientToServerBytes
        drUrl.TimeTakenMs += rec.TimeTaken

        ' ResourceType is overwritten on each hit, so a URL whose records carry different
        ' FileTypes ends with the type of its last record. The summaries select URL rows by this
        ' string.
        If LogHelperNew.IsWebPage(rec, Prj.FileTypeDefinitions) Then
            drUrl.ResourceType = FileTypeEnum.Web_Page.ToString

        ElseIf LogHelperNew.IsImage(rec, Prj.FileTypeDefinitions) Then
            drUrl.ResourceType = FileTypeEnum.Image.ToString
        Else
            drUrl.ResourceType = FileTypeEnum.Other.ToString()
        End If

        'date/hour row
        drDateHour = LogHelperNew.GetDateHourRow(AnalysisDataSet, rec.EntryDate.Date, rec.EntryDate.Hour, True)
        ' Hits and bytes are bucketed by calendar date plus the hour of the entry's own timestamp.
        ' For example, an entry at 14:37 lands in that day's hour-14 row.
        With drDateHour
            .NumberOfHits += 1
            .SC_Bytes += rec.SourceClientBytes
            .CS_Bytes += rec.ClientToServerBytes
        End With
        ' Only web-page hits count as page views; images and other files add to hits and bytes
        ' alone.
        If (LogHelperNew.IsWebPage(rec, Prj.FileTypeDefinitions)) Then
            drDateHour.NumberOfPageViews += 1
        End If

        'ip address
        drIpAddress = LogHelperNew.GetIpAddressRow(AnalysisDataSet, rec.ClientIPAddress.Address, True)
        ' IP rows are keyed by address text whatever the visitor identification setting is, so the
        ' number of IP rows can differ from the number of visitors.
        drIpAddress.NumberOfHits += 1

        'visitor row
        drVisitor = LogHelperNew.GetVisitorRow(AnalysisDataSet, strVisitorID, True)
        ' Two hits share a Visitor row only when their GetVisitorID strings match exactly.
        drVisitor.NumberOfHits += 1

        ' Gap in minutes after which the next hit from the same visitor starts a new visit. It is
        ' 60 unless the project gives a positive timeout.
        Dim sessionTimeout As Integer = 60

        If (Prj.SessionIdentification IsNot Nothing) AndAlso (Prj.SessionIdentification.SessionTimeOutMinutes > 0) Then
            sessionTimeout = Prj.SessionIdentification.SessionTimeOutMinutes
        End If

        ' A visitor with no visits counted yet starts at one; otherwise the gap to the previous
        ' hit decides. With the 60-minute default, a last hit at 10:00 and this hit at 11:05 give
        ' 65 minutes, so visits rise; a hit at 10:30 changes nothing. LastHitDateTime is replaced
        ' only after this check.
        If (drVisitor.NumberOfVisits = 0) Then
            drVisitor.NumberOfVisits = 1
        Else
            'let's figure out if this is an existing visit based on a timecheck
            Dim tsDifference As TimeSpan
            tsDifference = rec.EntryDate.Subtract(drVisitor.LastHitDateTime)
            ' Math.Abs makes entries that arrive out of time order count as well. A hit stamped 70
            ' minutes earlier than the stored one also starts a new visit.
            If Math.Abs(tsDifference.TotalMinutes) >= sessionTimeout Then
                'visitor has not visited the site for a while
                'update visit count
                drVisitor.NumberOfVisits += 1

            End If
        End If

        'always update last visit date time (for time comparison fix during processing)
        drVisitor.LastHitDateTime = rec.EntryDate

        'browser
        drBrowser = LogHelperNew.GetBrowserRow(AnalysisDataSet, rec.BrowserTypeVersion, True)
        ' Browser and operating system rows are keyed by the strings on the record. A blank string
        ' still gets its own row, which the rankings fold into Others.
        drBrowser.NumberOfHits += 1

        'operating system 
        drOperatingSystem = LogHelperNew.GetOperatingSystemRow(AnalysisDataSet, rec.OperatingSystem, True)
        drOperatingSystem.NumberOfHits += 1

        'browser visitor
        drBrowserVisitor = LogHelperNew.GetBrowserVisitorRow(AnalysisDataSet, drBrowser, drVisitor, True)

        'operating system visitor
        drOperatingSystemVisitor = LogHelperNew.GetOperatingSystemVisitorRow(AnalysisDataSet, drOperatingSystem, drVisitor, True)

        'url visitor
        If LogHelperNew.IsWebPage(rec, Prj.FileTypeDefinitions) Then
            ' URL-visitor links are made for web-page hits only, so the visitor counts that
            ' PopulateTopResourceTypes reads from them reflect page hits alone.
            drUrlVisitor = LogHelperNew.GetUrlVisitorRow(AnalysisDataSet, drUrl, drVisitor, True)
        End If

        'date/hour visitor
        drDateHourVisitor = LogHelperNew.GetDateHourVisitorRow(AnalysisDataSet, drDateHour, drVisitor, True)

        'unsuccessful hits created here
        drUnsuccessfulHit = LogHelperNew.GetUrlStatusCodeRow(AnalysisDataSet, drUrl, rec.Status.Code, True)
        ' One URL_Status row exists per URL and status code, for successful and failing codes
        ' alike. It is created with 0 hits and incremented here. PopulateStatusCodes and
        ' PopulateTopErrorHits both read it.
        drUnsuccessfulHit.NumberOfHits += 1

        ' Blank or missing referrers are skipped. The query string is cut off, so referrers
        ' page?q=a and page?q=b both become page and share one row.
        If (rec.Referrer IsNot Nothing) AndAlso Not (rec.Referrer.Trim.Equals(String.Empty)) Then
            Dim strSiteUrl As String
            Dim strReferralUrl As String

            strSiteUrl = Prj.SiteInformation.Domain
            If rec.Referrer.IndexOf("?") > -1 Then
                strReferralUrl = rec.Referrer.Substring(0, rec.Referrer.IndexOf("?"))
            Else
                strReferralUrl = rec.Referrer
            End If

            ' A referrer is recorded only when the site domain is unset or does not appear
            ' anywhere in the full referrer text, compared case-insensitively. This keeps the
            ' site's own pages out of the referral tables.
            If ((strSiteUrl Is Nothing) OrElse (strSiteUrl.Trim.Equals(String.Empty))) OrElse (rec.Referrer.ToLower().IndexOf(strSiteUrl.ToLower().Trim()) = -1) Then

                drReferralUrl = LogHelperNew.GetReferralUrlRow(AnalysisDataSet, strReferralUrl, True)
                drReferralUrl.NumberOfHits += 1

                ' The link ties the referrer to the visitor once, however many hits repeat it;
                ' UpdateVisitorCounts later counts these links.
                drReferralUrlVisitor = LogHelperNew.GetReferralUrlVisitorRow(AnalysisDataSet, drReferralUrl, drVisitor, True)

            End If

        End If
    End Sub


    ''' <summary>
    ''' Sets NumberOfVisitors from the number of child link rows. That number is already distinct
    ''' per visitor, because each link is keyed by parent and visitor. URL and date/hour rows are
    ''' not updated here; their visitor counts are taken from link rows when the summaries are
    ''' built.
    ''' </summary>
    Private Shared Sub UpdateVisitorCounts(ByVal AnalysisDataSet As DataSetLogFileAnalysis)
        For Each drBrowser As DataSetLogFileAnalysis.BrowserRow In AnalysisDataSet.Browser.Rows
            drBrowser.NumberOfVisitors = drBrowser.GetBrowser_VisitorRows.GetLength(0)
        Next

        For Each drOperatingSystem As DataSetLogFileAnalysis.OperatingSystemRow In AnalysisDataSet.OperatingSystem.Rows
            drOperatingSystem.NumberOfVisitors = drOperatingSystem.GetOperatingSystem_VisitorRows.GetLength(0)
        Next

        For Each drReferralUrl As DataSetLogFileAnalysis.ReferralUrlRow In AnalysisDataSet.ReferralUrl.Rows
            drReferralUrl.NumberOfVisitors = drReferralUrl.GetReferralUrl_VisitorRows.GetLength(0)
        Next

    End Sub

    ''' <summary>
    ''' Looks the link up by its two-part key and adds it when it is missing and creation is
    ''' allowed. Calling it on every hit therefore leaves one row per date/hour and visitor pair. It
    ''' returns Nothing only when the link is absent and CreateIfNotExists is False.
    ''' </summary>
    Private Shared Function GetDateHourVisitorRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal DateHourRow As DataSetLogFileAnalysis.DateHourRow, ByVal VisitorRow As DataSetLogFileAnalysis.VisitorRow, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.DateHour_VisitorRow
        Dim row As DataSetLogFileAnalysis.DateHour_VisitorRow

        row = AnalysisDataSet.DateHour_Visitor.FindByDateHourIdVisitorId(DateHourRow.DateHourId, VisitorRow.VisitorId)

        If (row Is Nothing) AndAlso (CreateIfNotExists) Then
            row = AnalysisDataSet.DateHour_Visitor.AddDateHour_VisitorRow(DateHourRow, VisitorRow)
        End If

        Return row
    End Function

    ''' <summary>
    ''' Unlike the other link helpers, this row carries a counter. It starts at 0 and the caller
    ''' adds the hit, so an existing row and a new one are handled the same way.
    ''' </summary>
    Private Shared Function GetUrlStatusCodeRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal URLRow As DataSetLogFileAnalysis.URLRow, ByVal StatusId As Integer, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.URL_StatusRow
        Dim drUrlStatus As DataSetLogFileAnalysis.URL_StatusRow

        drUrlStatus = AnalysisDataSet.URL_Status.FindByUrlIdStatusId(URLRow.UrlId, StatusId)

        If (drUrlStatus Is Nothing) AndAlso (CreateIfNotExists) Then
            drUrlStatus = AnalysisDataSet.URL_Status.AddURL_StatusRow(URLRow, StatusId, 0)
        End If

        Return drUrlStatus

    End Function

    ''' <summary>
    ''' Same find-or-add pattern, keyed by URL and visitor.
    ''' </summary>
    Private Shared Function GetUrlVisitorRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal URLRow As DataSetLogFileAnalysis.URLRow, ByVal VisitorRow As DataSetLogFileAnalysis.VisitorRow, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.URL_VisitorRow
        Dim row As DataSetLogFileAnalysis.URL_VisitorRow

        row = AnalysisDataSet.URL_Visitor.FindByUrlIdVisitorId(URLRow.UrlId, VisitorRow.VisitorId)

        If (row Is Nothing) AndAlso (CreateIfNotExists) Then
            row = AnalysisDataSet.URL_Visitor.AddURL_VisitorRow(URLRow, VisitorRow)
        End If

        Return row
    End Function

    ''' <summary>
    ''' Same find-or-add pattern, keyed by referral URL and visitor.
    ''' </summary>
    Private Shared Function GetReferralUrlVisitorRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal ReferralURLRow As DataSetLogFileAnalysis.ReferralUrlRow, ByVal VisitorRow As DataSetLogFileAnalysis.VisitorRow, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.ReferralUrl_VisitorRow
        Dim row As DataSetLogFileAnalysis.ReferralUrl_VisitorRow

        row = AnalysisDataSet.ReferralUrl_Visitor.FindByReferralUrlIdVisitorId(ReferralURLRow.ReferralUrlId, VisitorRow.VisitorId)

        If (row Is Nothing) AndAlso (CreateIfNotExists) Then
            row = AnalysisDataSet.ReferralUrl_Visitor.AddReferralUrl_VisitorRow(ReferralURLRow, VisitorRow)
        End If

        Return row
    End Function

    ''' <summary>
    ''' Same find-or-add pattern, keyed by operating system and visitor.
    ''' </summary>
    Private Shared Function GetOperatingSystemVisitorRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal OperatingSystemRow As DataSetLogFileAnalysis.OperatingSystemRow, ByVal VisitorRow As DataSetLogFileAnalysis.VisitorRow, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.OperatingSystem_VisitorRow
        Dim row As DataSetLogFileAnalysis.OperatingSystem_VisitorRow

        row = AnalysisDataSet.OperatingSystem_Visitor.FindByOperatingSystemIdVisitorId(OperatingSystemRow.OperatingSystemId, VisitorRow.VisitorId)

        If (row Is Nothing) AndAlso (CreateIfNotExists) Then
            row = AnalysisDataSet.OperatingSystem_Visitor.AddOperatingSystem_VisitorRow(OperatingSystemRow, VisitorRow)
        End If

        Return row
    End Function

    ''' <summary>
    ''' Same find-or-add pattern, keyed by browser and visitor.
    ''' </summary>
    Private Shared Function GetBrowserVisitorRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal BrowserRow As DataSetLogFileAnalysis.BrowserRow, ByVal VisitorRow As DataSetLogFileAnalysis.VisitorRow, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.Browser_VisitorRow
        Dim row As DataSetLogFileAnalysis.Browser_VisitorRow

        row = AnalysisDataSet.Browser_Visitor.FindByBrowserIdVisitorId(BrowserRow.BrowserId, VisitorRow.VisitorId)

        If (row Is Nothing) AndAlso (CreateIfNotExists) Then
            row = AnalysisDataSet.Browser_Visitor.AddBrowser_VisitorRow(BrowserRow, VisitorRow)
        End If

        Return row
    End Function

    ''' <summary>
    ''' Same find-or-add pattern, keyed by URL and IP address row.
    ''' </summary>
    Private Shared Function GetUrlIpAddressRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal UrlRow As DataSetLogFileAnalysis.URLRow, ByVal IpAddressRow As DataSetLogFileAnalysis.IPAddressRow, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.URL_IpAddressRow
        Dim row As DataSetLogFileAnalysis.URL_IpAddressRow

        row = AnalysisDataSet.URL_IpAddress.FindByUrlIdIpAddressId(UrlRow.UrlId, IpAddressRow.IpAddressId)

        If (row Is Nothing) AndAlso (CreateIfNotExists) Then
            row = AnalysisDataSet.URL_IpAddress.AddURL_IpAddressRow(UrlRow, IpAddressRow)
        End If

        Return row
    End Function

    ''' <summary>
    ''' Finds the browser row by exact name through a DataTable.Select filter with quotes escaped.
    ''' One match is returned. More than one throws, because each name must map to a single row.
    ''' None creates and adds a row when allowed, or otherwise returns Nothing.
    ''' </summary>
    Private Shared Function GetBrowserRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal BrowserName As String, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.BrowserRow

        Dim browserRows() As DataSetLogFileAnalysis.BrowserRow
        Dim browserRow As DataSetLogFileAnalysis.BrowserRow

        browserRows = AnalysisDataSet.Browser.Select("BrowserName='" & EscapeFilterValue(BrowserName) & "'")

        If (browserRows IsNot Nothing) AndAlso (browserRows.GetLength(0) = 1) Then
            Return browserRows(0)
        Else
            If browserRows.GetLength(0) > 1 Then
                Throw New Exception("GetBrowserRow: Return more than 1 row")
            End If
        End If

        If CreateIfNotExists Then
            ' The new row receives only its name here; AnalyzeRecord increments its counters right
            ' after it is returned.
            browserRow = AnalysisDataSet.Browser.NewRow
            browserRow.BrowserName = BrowserName
            AnalysisDataSet.Browser.Rows.Add(browserRow)
            Return browserRow
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Same lookup as GetBrowserRow, keyed by operating system name.
    ''' </summary>
    Private Shared Function GetOperatingSystemRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal OperatingSystemName As String, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.OperatingSystemRow

        Dim operatingSystemRows() As DataSetLogFileAnalysis.OperatingSystemRow
        Dim operatingSystemRow As DataSetLogFileAnalysis.OperatingSystemRow

        operatingSystemRows = AnalysisDataSet.OperatingSystem.Select("OperatingSystemName='" & EscapeFilterValue(OperatingSystemName) & "'")

        If (operatingSystemRows IsNot Nothing) AndAlso (operatingSystemRows.GetLength(0) = 1) Then
            Return operatingSystemRows(0)
        Else
            If (operatingSystemRows.GetLength(0) > 1) Then
                Throw New Exception("GetOperatingSystemRow: Return more than 1 row")
            End If
        End If

        If CreateIfNotExists Then
            operatingSystemRow = AnalysisDataSet.OperatingSystem.NewRow
            operatingSystemRow.OperatingSystemName = OperatingSystemName
            AnalysisDataSet.OperatingSystem.Rows.Add(operatingSystemRow)
            Return operatingSystemRow
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Same lookup, keyed by the visitor string from GetVisitorID; a new row is added through the
    ''' typed AddVisitorRow.
    ''' </summary>
    Private Shared Function GetVisitorRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal VisitorKey As String, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.VisitorRow

        Dim visitorRows() As DataSetLogFileAnalysis.VisitorRow
        Dim visitorRow As DataSetLogFileAnalysis.VisitorRow

        visitorRows = AnalysisDataSet.Visitor.Select("VisitorValue='" & EscapeFilterValue(VisitorKey) & "'")

        If (visitorRows IsNot Nothing) AndAlso (visitorRows.GetLength(0) = 1) Then
            Return visitorRows(0)
        Else
            If (visitorRows.GetLength(0) > 1) Then
                Throw New Exception("GetVisitorRow: Return more than 1 row")
            End If
        End If

        If CreateIfNotExists Then
            visitorRow = AnalysisDataSet.Visitor.NewRow
            visitorRow.VisitorValue = VisitorKey
            AnalysisDataSet.Visitor.AddVisitorRow(visitorRow)
            Return visitorRow
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Same lookup, keyed by the client address text.
    ''' </summary>
    Private Shared Function GetIpAddressRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal IpAddress As String, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.IPAddressRow

        Dim ipAddressRows() As DataSetLogFileAnalysis.IPAddressRow
        Dim ipAddressRow As DataSetLogFileAnalysis.IPAddressRow

        ipAddressRows = AnalysisDataSet.IPAddress.Select("IpAddress='" & EscapeFilterValue(IpAddress) & "'")

        If (ipAddressRows IsNot Nothing) AndAlso (ipAddressRows.GetLength(0) = 1) Then
            Return ipAddressRows(0)
        Else
            If (ipAddressRows.GetLength(0) > 1) Then
                Throw New Exception("GetIpAddressRow: Return more than 1 row")
            End If
        End If

        If CreateIfNotExists Then
            ipAddressRow = AnalysisDataSet.IPAddress.NewIPAddressRow
            ipAddressRow.IpAddress = IpAddress
            AnalysisDataSet.IPAddress.AddIPAddressRow(ipAddressRow)
            Return ipAddressRow
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Same lookup, keyed by the exact URI stem as recorded.
    ''' </summary>
    Private Shared Function GetUrlRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal UriStem As String, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.URLRow

        Dim urlRows() As DataSetLogFileAnalysis.URLRow
        Dim urlRow As DataSetLogFileAnalysis.URLRow

        urlRows = AnalysisDataSet.URL.Select("UriStem='" & EscapeFilterValue(UriStem) & "'")

        If (urlRows IsNot Nothing) AndAlso (urlRows.GetLength(0) = 1) Then
            Return urlRows(0)
        Else
            If (urlRows.GetLength(0) > 1) Then
                Throw New Exception("GetURLRow: Return more than 1 row")
            End If
        End If

        If CreateIfNotExists Then
            urlRow = AnalysisDataSet.URL.NewURLRow
            urlRow.UriStem = UriStem
            AnalysisDataSet.URL.AddURLRow(urlRow)
            Return urlRow
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Same lookup, keyed by the referrer with its query string already removed by AnalyzeRecord.
    ''' </summary>
    Private Shared Function GetReferralUrlRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal ReferralUrl As String, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.ReferralUrlRow

        Dim referralUrlRows() As DataSetLogFileAnalysis.ReferralUrlRow
        Dim referralUrlRow As DataSetLogFileAnalysis.ReferralUrlRow

        referralUrlRows = AnalysisDataSet.ReferralUrl.Select("URL='" & EscapeFilterValue(ReferralUrl) & "'")

        If (referralUrlRows IsNot Nothing) AndAlso (referralUrlRows.GetLength(0) = 1) Then
            Return referralUrlRows(0)
        Else
            If (referralUrlRows.GetLength(0) > 1) Then
                Throw New Exception("GetReferralUrlRow: Return more than 1 row")
            End If
        End If

        If CreateIfNotExists Then
            referralUrlRow = AnalysisDataSet.ReferralUrl.NewReferralUrlRow
            referralUrlRow.Url = ReferralUrl
            AnalysisDataSet.ReferralUrl.AddReferralUrlRow(referralUrlRow)
            Return referralUrlRow
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Filters on the date and the hour together, so each row stands for one calendar day and one
    ''' hour from 0 to 23. The stored _Date keeps only the date part, with the time cleared.
    ''' </summary>
    Private Shared Function GetDateHourRow(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal HitDate As Date, ByVal HourOfDay As Integer, ByVal CreateIfNotExists As Boolean) As DataSetLogFileAnalysis.DateHourRow

        Dim DateHourRows() As DataSetLogFileAnalysis.DateHourRow
        Dim DateHourRow As DataSetLogFileAnalysis.DateHourRow

        ' The date goes into the filter as text in the current culture's short date format, and
        ' the hour as a bare number.
        DateHourRows = AnalysisDataSet.DateHour.Select("Date='" & HitDate.ToShortDateString & "' And HourOfDay=" & HourOfDay)

        If (DateHourRows IsNot Nothing) AndAlso (DateHourRows.GetLength(0) = 1) Then
            Return DateHourRows(0)
        Else
            If (DateHourRows.GetLength(0) > 1) Then
                Throw New Exception("GetURLRow: Return more than 1 row")
            End If
        End If

        If CreateIfNotExists Then
            DateHourRow = AnalysisDataSet.DateHour.NewDateHourRow
            DateHourRow._Date = HitDate.Date
            DateHourRow.HourOfDay = HourOfDay
            AnalysisDataSet.DateHour.AddDateHourRow(DateHourRow)
            Return DateHourRow
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted Select filter literal; for example,
    ''' it's becomes it''s. Nothing is passed back unchanged.
    ''' </summary>
    Private Shared Function EscapeFilterValue(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return value.Replace("'", "''")
    End Function


    ''' <summary>
    ''' Builds the visitor key from the project setting. It uses the client IP alone, the IP joined
    ''' to the user agent with a hyphen for the default, or any other configured field read through
    ''' GetFieldValue. With no setting, every hit shares the key Unknown Visitor. The result is used
    ''' as is, without the blank-value fallback that GetSessionId applies.
    ''' </summary>
    Private Shared Function GetVisitorID(ByVal rec As WebLogEntry, ByVal Prj As Project) As String
        Dim strVisitorID As String = "Unknown Visitor"

        If (Prj.VisitorId IsNot Nothing) Then
            If (Prj.VisitorId.ValueField = ComparisonDataItem.Client_IP_Address) Then
                strVisitorID = rec.ClientIPAddress.Address
            ElseIf (Prj.VisitorId.ValueField = ComparisonDataItem.[Default]) Then
                strVisitorID = rec.ClientIPAddress.Address & "-" & rec.UserAgent
            Else
                strVisitorID = rec.GetFieldValue(Prj.VisitorId, True)
            End If
        End If

        Return strVisitorID

    End Function


    ''' <summary>
    ''' Runs eleven summary steps in fixed order into a new GeneralStatisticsDataSet, reporting
    ''' progress and checking the cancel flag after each. It reads the NumberOfVisitors and
    ''' ResourceType values left by AnalyzeProject, so the DataSet passed in must have finished that
    ''' pass.
    ''' </summary>
    Public Shared Function PopulateOverallAnalysisDataset(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal Prj As Project) As DataSet
        Dim totalProgressSteps As Integer = 11
        Dim actualProgress As Integer = 0
        Dim s As New GeneralStatisticsDataSet

        RemoveHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler
        AddHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler

        ProgressEvents.ReportProgress("Summarizing data...", 0)

        PopulateSummaryStatistics(AnalysisDataSet, s, Prj)

        ' Each step adds CInt(100 / 11) = 9, so progress reaches 99 after eleven steps; the final
        ' call below reports 100 outright.
        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        ' A cancel raised during a step is seen only after that step completes.
        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateTopWebPages(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateTopOperatingSystems(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateTopWebBrowsers(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateDailyActivity(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateActivityByHourOfTheDay(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateMostRequestedImages(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateMostRequestedOtherFiles(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateStatusCodes(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateTopErrorHits(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        PopulateTopReferralUrls(AnalysisDataSet, s, Prj)

        actualProgress += CInt((100 / totalProgressSteps))
        ProgressEvents.ReportProgress("Summarizing data...", actualProgress)

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        ProgressEvents.ReportProgress("Summarizing data...", 100)

        Return s

    End Function

    ''' <summary>
    ''' Ranks the URL rows of one resource type by hits, descending. It writes stem, hits, visitors,
    ''' average bytes, rank and average time into Table. The matching report definition picks the
    ''' threshold rule, and a missing or hidden report leaves the table untouched.
    ''' </summary>
    Private Shared Sub PopulateTopResourceTypes(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef Table As DataTable, ByVal Prj As Project, ByVal ResourceType As String, ByVal ShowTopN As Integer)
        Dim ValidUrlRows() As DataSetLogFileAnalysis.URLRow

        ' The type is matched against the ResourceType string stored by AnalyzeRecord, so the
        ' names passed in must be FileTypeEnum ToString values.
        ValidUrlRows = CType(AnalysisDataSet.URL.Select("ResourceType='" & ResourceType & "'", "NumberOfHits Desc"), DataSetLogFileAnalysis.URLRow())

        Dim rank As Integer = 1
        Dim srcDefinition As ReportDefinition = Nothing


        If ValidUrlRows IsNot Nothing Then


            ' Only the three resource types below have a report id. Any other type string leaves
            ' srcDefinition Nothing, and the routine exits.
            Select Case ResourceType

                Case FileTypeEnum.Web_Page.ToString
                    srcDefinition = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopWebPages")
                Case FileTypeEnum.Image.ToString
                    srcDefinition = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportMostRequestedImages")
                Case FileTypeEnum.Other.ToString
                    srcDefinition = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportMostRequestedFiles")
            End Select

            If (srcDefinition Is Nothing) OrElse (srcDefinition.ShowReport = False) Then

                Exit Sub
            End If

            Dim totalBytes As Long = 0
            Dim totalVisitors As Integer = 0
            Dim averageTimeTaken As Integer = 0
            Dim averageBytes As Integer = 0

            Dim numOfHits As Integer = 0
            Dim totalHits As Integer = 0

            Dim totalTimeTakenMS As UInt64 = 0
            Dim totalPageHits As Integer = 0

            ' A first pass sums the hits of this type so each row's share can be computed; for
            ' example, rows of 50, 30 and 20 hits give 100.
            For Each typeRow As DataSetLogFileAnalysis.URLRow In ValidUrlRows
                totalPageHits += typeRow.NumberOfHits
            Next

            For Each drURLRow As DataSetLogFileAnalysis.URLRow In ValidUrlRows
                numOfHits = drURLRow.NumberOfHits
                totalHits += drURLRow.NumberOfHits

                ' Bytes in both directions are combined per URL, so 3 hits with 3,000 bytes in
                ' total give an average of 1,000.
                totalBytes = CType(drURLRow.SC_Bytes + drURLRow.CS_Bytes, Int64)
                totalVisitors = drURLRow.GetURL_VisitorRows.GetLength(0)
                totalTimeTakenMS = drURLRow.TimeTakenMs

                If numOfHits > 0 Then
                    averageBytes = CType(totalBytes / numOfHits, Integer)
                    averageTimeTaken = CType(totalTimeTakenMS / numOfHits, Integer)

                End If


                Select Case srcDefinition.SelectedOptions.TypeOfThreshold

                    Case ThresholdType.Minimum_Percent_Of_Total

                        ' Minimum percent: a row is written when its own share reaches the
                        ' threshold; 20 of 200 hits is 10 and passes a threshold of 10. Rank still
                        ' advances for rows left out, so the written ranks can skip numbers.
                        If ((numOfHits / totalPageHits) * 100) >= srcDefinition.SelectedOptions.ThresholdValue Then

                            Table.Rows.Add(GetArray(drURLRow.UriStem, numOfHits, totalVisitors, averageBytes, rank, averageTimeTaken))
                        End If
                    Case ThresholdType.Top_N_Values

                        ' Top N values: the row is written first, then the loop stops once rank
                        ' reaches the threshold. A threshold of 10 therefore yields at most 10
                        ' rows.
                        Table.Rows.Add(GetArray(drURLRow.UriStem, numOfHits, totalVisitors, averageBytes, rank, averageTimeTaken))

                        If rank >= srcDefinition.SelectedOptions.ThresholdValue Then
                            Exit For
                        End If

                    Case ThresholdType.Top_N_Percent
                        ' Top N percent: rows are written while the running share is below the
                        ' threshold, and the row that crosses it is included. With 50, 30 and 20
                        ' hits and a threshold of 70, the shares run 50 and then 80, so two rows
                        ' are written.
                        Table.Rows.Add(GetArray(drURLRow.UriStem, numOfHits, totalVisitors, averageBytes, rank, averageTimeTaken))

                        If System.Math.Round(((totalHits / totalPageHits) * 100), 0) >= srcDefinition.SelectedOptions.ThresholdValue Then
                            Exit For

                        End If

                    Case Else

                        ' Any other threshold type writes every row of this type.
                        Table.Rows.Add(GetArray(drURLRow.UriStem, numOfHits, totalVisitors, averageBytes, rank, averageTimeTaken))

                End Select

                rank += 1
            Next

        End If

    End Sub

    ''' <summary>
    ''' Fills TopPageViews from URL rows whose ResourceType is Web_Page.
    ''' </summary>
    Private Shared Sub PopulateTopWebPages(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        PopulateTopResourceTypes(AnalysisDataSet, s.Tables("TopPageViews"), Prj, FileTypeEnum.Web_Page.ToString, Prj.ReportOptions.ShowTopNWebPages)
    End Sub

    ''' <summary>
    ''' Writes every referral URL with its hits, visitor count and rank, ordered by the
    ''' NumberOfVisitors set in UpdateVisitorCounts. Unlike the other rankings, no report definition
    ''' or threshold limits this list.
    ''' </summary>
    Private Shared Sub PopulateTopReferralUrls(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        Dim totalVisitors As Double = AnalysisDataSet.Visitor.Rows.Count
        Dim currentRank As Integer = 1
        Dim ReferralUrlRows() As DataSetLogFileAnalysis.ReferralUrlRow
        Dim drReferralUrl As DataSetLogFileAnalysis.ReferralUrlRow
        Dim numberOfHits As UInt32
        Dim ReferralUrl As String
        Dim visitors As UInt64

        ' Select with an empty filter returns all rows in the given sort order.
        ReferralUrlRows = CType(AnalysisDataSet.ReferralUrl.Select("", "NumberOfVisitors Desc"), DataSetLogFileAnalysis.ReferralUrlRow())
        currentRank = 1
        Dim otherVisitors As New ArrayList()

        If (ReferralUrlRows IsNot Nothing) Then

            For Each drReferralUrl In ReferralUrlRows

                ReferralUrl = drReferralUrl.Url
                numberOfHits = drReferralUrl.NumberOfHits
                visitors = drReferralUrl.NumberOfVisitors


                ' The value order must match the column order of TopReferralURLs, since GetArray
                ' builds a positional row.
                s.Tables("TopReferralURLs").Rows.Add(GetArray(ReferralUrl, numberOfHits, visitors, currentRank))
                currentRank += 1

            Next drReferralUrl

        End If
    End Sub

    ''' <summary>
    ''' Ranks browsers by distinct visitors. Rows that pass the report's threshold are written with
    ''' visitors, share of all visitors and rank. The rest, and any blank browser name, are merged
    ''' into one Others row counted by distinct visitor id.
    ''' </summary>
    Private Shared Sub PopulateTopWebBrowsers(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        Dim totalVisitors As Double = AnalysisDataSet.Visitor.Rows.Count
        Dim currentRank As Integer = 1
        Dim drBrowserRows() As DataSetLogFileAnalysis.BrowserRow
        Dim drBrowser As DataSetLogFileAnalysis.BrowserRow
        Dim removed As Boolean
        Dim browserName As String
        Dim visitors As Integer
        Dim runningPercentTotal As Integer = 0
        Dim visitorsByRank As Integer = 0
        Dim currentPercent As Integer

        Dim srcDefinition As ReportDefinition = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopWebBrowsers")


        If (srcDefinition Is Nothing) OrElse (srcDefinition.ShowReport = False) Then

            Exit Sub
        End If


        ' The sort relies on NumberOfVisitors filled by UpdateVisitorCounts, while the loop below
        ' counts the link rows again.
        drBrowserRows = CType(AnalysisDataSet.Browser.Select("", "NumberOfVisitors Desc"), DataSetLogFileAnalysis.BrowserRow())
        currentRank = 1
        Dim otherVisitors As New ArrayList()

        If (drBrowserRows IsNot Nothing) Then

            For Each drBrowser In drBrowserRows
                ' This sums browser-visitor links over all browsers. It can exceed the Visitor row
                ' count when one visitor key appears with several browsers, as can happen when
                ' visitors are identified by IP alone.
                visitorsByRank += drBrowser.GetBrowser_VisitorRows.GetLength(0)
            Next


            For Each drBrowser In drBrowserRows

                browserName = drBrowser.BrowserName
                visitors = drBrowser.GetBrowser_VisitorRows.GetLength(0)

                currentPercent = 0
                If totalVisitors > 0 Then
                    ' Share of all visitors, rounded to a whole percent. For example, 3 of 8
                    ' visitors gives 37.5, which CType rounds to the even value 38.
                    currentPercent = CType(((visitors / totalVisitors) * 100), Integer)
                End If

                ' Despite its name, this holds a running visitor count, which is divided by
                ' visitorsByRank below to give a cumulative percentage.
                runningPercentTotal += visitors

                ' removed starts True, so a threshold type not handled below keeps every named
                ' browser; True means the browser gets its own row.
                removed = True

                If (browserName Is Nothing) OrElse (browserName.Trim.Equals(String.Empty)) Then
                    removed = False


                Else
                    Select Case srcDefinition.SelectedOptions.TypeOfThreshold

                        Case ThresholdType.Minimum_Percent_Of_Total

                            If (totalVisitors > 0) AndAlso (((visitors / totalVisitors) * 100) >= srcDefinition.ThresholdValue) Then
                                removed = True
                            Else
                                removed = False
                            End If
                        Case ThresholdType.Top_N_Percent

                            ' Top N percent keeps browsers while the cumulative share stays at or
                            ' below the threshold. With 6, 3 and 1 visitors (10 in total) and a
                            ' threshold of 80, the shares are 60, 90 and 100, so only the first
                            ' browser gets its own row.
                            If (visitorsByRank > 0) AndAlso (CType(runningPercentTotal / visitorsByRank, Double) * 100 <= srcDefinition.ThresholdValue) Then
                                removed = True
                            Else
                                removed = False
                            End If

                        Case ThresholdType.Top_N_Values

                            ' currentRank rises only for written rows, so this keeps the first N
                            ' named browsers.
                            If currentRank <= srcDefinition.ThresholdValue Then
                                removed = True
                            Else
                                removed = False
                            End If

                    End Select
                End If

                If removed = True Then
                    'add a row with the removed info

                    s.Tables("TopBrowsers").Rows.Add(GetArray(browserName, visitors, currentPercent, currentRank))
                    currentRank += 1
                Else
                    'add the visitors to the others list
                    UpdateOtherVisitorList(otherVisitors, drBrowser.GetBrowser_VisitorRows)

                End If


            Next drBrowser

            ' Others counts distinct visitor ids across all merged browsers, so a visitor seen
            ' with two of them counts once. Its share uses the same all-visitor denominator.
            If otherVisitors.Count > 0 Then
                Dim otherPercent As Integer = 0
                If totalVisitors > 0 Then
                    otherPercent = CType(((otherVisitors.Count / totalVisitors) * 100), Integer)
                End If
                s.Tables("TopBrowsers").Rows.Add(GetArray("Others", otherVisitors.Count, otherPercent, currentRank))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds each link's VisitorId to the list unless it is already present, keeping the list a set
    ''' of distinct ids; the list's Count is what Others reports.
    ''' </summary>
    Private Shared Sub UpdateOtherVisitorList(ByRef VisitorIds As ArrayList, ByVal Rows() As DataSetLogFileAnalysis.Browser_VisitorRow)
        If (VisitorIds IsNot Nothing) AndAlso (Rows IsNot Nothing) Then
            For Each dr As DataSetLogFileAnalysis.Browser_VisitorRow In Rows
                If Not VisitorIds.Contains(dr.VisitorId) Then
                    VisitorIds.Add(dr.VisitorId)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same de-duplication as UpdateOtherVisitorList, for operating system links.
    ''' </summary>
    Private Shared Sub UpdateOperatingSystemOtherVisitorList(ByRef VisitorIds As ArrayList, ByVal Rows() As DataSetLogFileAnalysis.OperatingSystem_VisitorRow)
        If (VisitorIds IsNot Nothing) AndAlso (Rows IsNot Nothing) Then
            For Each dr As DataSetLogFileAnalysis.OperatingSystem_VisitorRow In Rows
                If Not VisitorIds.Contains(dr.VisitorId) Then
                    VisitorIds.Add(dr.VisitorId)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same de-duplication for date/hour links; the daily and hourly summaries use it to count a
    ''' visitor once across several hour rows.
    ''' </summary>
    Private Shared Sub UpdateDateHourVisitorList(ByRef VisitorIds As ArrayList, ByVal Rows() As DataSetLogFileAnalysis.DateHour_VisitorRow)
        If (VisitorIds IsNot Nothing) AndAlso (Rows IsNot Nothing) Then
            For Each dr As DataSetLogFileAnalysis.DateHour_VisitorRow In Rows
                If Not VisitorIds.Contains(dr.VisitorId) Then
                    VisitorIds.Add(dr.VisitorId)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rolls the hour rows up into one row per calendar date. Rows are sorted by date, so all hours
    ''' of a day are adjacent. Totals accumulate until the date changes; then the finished day is
    ''' written and the counters and visitor set are reset.
    ''' </summary>
    Private Shared Sub PopulateDailyActivity(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        Dim lastDate As DateTime = DateTime.MinValue
        Dim lastDayHits As Integer = 0
        Dim lastDayPageHits As Integer = 0
        Dim lastDayBytes As Int64 = 0
        Dim lastDayVisitors As Integer = 0
        Dim visitorIdsForDay As New ArrayList
        Dim drDateHourRows() As DataSetLogFileAnalysis.DateHourRow
        Dim drDateHour As DataSetLogFileAnalysis.DateHourRow
        Dim currentRank As Integer = 1

        ' The sort is by Date only; the order of hours inside a day does not affect the totals.
        drDateHourRows = CType(AnalysisDataSet.DateHour.Select("", "Date ASC"), DataSetLogFileAnalysis.DateHourRow())

        ' With no hour rows nothing is written. Otherwise the last open day is written after the
        ' loop, since no later date change closes it.
        If (drDateHourRows IsNot Nothing) AndAlso (drDateHourRows.GetLength(0) > 0) Then
            For Each drDateHour In drDateHourRows
                ' DateTime.MinValue marks that no day has started yet, so the first row opens a
                ' day instead of closing one.
                If lastDate = DateTime.MinValue Then
                    lastDate = drDateHour._Date.Date
                Else
                    If lastDate <> drDateHour._Date.Date Then
                        'let's add this new date to the table
                        s.Tables("DailyActivity").Rows.Add(GetArray(lastDate.Date, lastDayHits, lastDayPageHits, visitorIdsForDay.Count, lastDayBytes, currentRank))
                        currentRank += 1
                        'reset daily values
                        lastDayHits = 0
                        lastDayPageHits = 0
                        lastDayBytes = 0
                        'clear the visitor list
                        visitorIdsForDay.Clear()
                    End If
                End If

                lastDayHits += CType(drDateHour.NumberOfHits, Integer)
                lastDayPageHits += drDateHour.NumberOfPageViews
                lastDayBytes += CType((drDateHour.CS_Bytes + drDateHour.SC_Bytes), Int64)
                ' Visitors are merged as distinct ids, so one visitor active at 09 and at 15
                ' counts once for the day.
                UpdateDateHourVisitorList(visitorIdsForDay, drDateHour.GetDateHour_VisitorRows)


                lastDate = drDateHour._Date.Date

            Next

            'add the last date 
            s.Tables("DailyActivity").Rows.Add(GetArray(lastDate, lastDayHits, lastDayPageHits, visitorIdsForDay.Count, lastDayBytes, currentRank))

        End If
    End Sub


    ''' <summary>
    ''' Same ranking as PopulateTopWebBrowsers, applied to operating systems and written to
    ''' TopOperatingSystems.
    ''' </summary>
    Private Shared Sub PopulateTopOperatingSystems(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        Dim totalVisitors As Double = AnalysisDataSet.Visitor.Rows.Count
        Dim currentRank As Integer = 1
        Dim drOperatingSystemRows() As DataSetLogFileAnalysis.OperatingSystemRow
        Dim drOperatingSystem As DataSetLogFileAnalysis.OperatingSystemRow
        Dim removed As Boolean
        Dim operatingSystemName As String
        Dim visitors As Integer
        Dim runningPercentTotal As Integer = 0
        Dim visitorsByRank As Integer = 0
        Dim currentPercent As Integer

        Dim srcDefinition As ReportDefinition = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopOperatingSystems")


        If (srcDefinition Is Nothing) OrElse (srcDefinition.ShowReport = False) Then

            Exit Sub
        End If

        drOperatingSystemRows = CType(AnalysisDataSet.OperatingSystem.Select("", "NumberOfVisitors Desc"), DataSetLogFileAnalysis.OperatingSystemRow())
        currentRank = 1
        Dim otherVisitors As New ArrayList()

        If (drOperatingSystemRows IsNot Nothing) Then

            For Each drOperatingSystem In drOperatingSystemRows
                visitorsByRank += drOperatingSystem.GetOperatingSystem_VisitorRows.GetLength(0)
            Next


            For Each drOperatingSystem In drOperatingSystemRows

                operatingSystemName = drOperatingSystem.OperatingSystemName
                visitors = drOperatingSystem.GetOperatingSystem_VisitorRows.GetLength(0)

                currentPercent = 0
                If totalVisitors > 0 Then
                    currentPercent = CType(((visitors / totalVisitors) * 100), Integer)
                End If

                runningPercentTotal += visitors

                ' removed starts False here, so a threshold type not handled below sends every
                ' operating system to Others; True means it gets its own row.
                removed = False

                If (operatingSystemName Is Nothing) OrElse (operatingSystemName.Trim.Equals(String.Empty)) Then
                    removed = False

                Else
                    Select Case srcDefinition.SelectedOptions.TypeOfThreshold

                        Case ThresholdType.Minimum_Percent_Of_Total

                            If (totalVisitors > 0) AndAlso (((visitors / totalVisitors) * 100) >= srcDefinition.ThresholdValue) Then
                                removed = True
                            Else
                                removed = False
                            End If
                        Case ThresholdType.Top_N_Percent

                            If (visitorsByRank > 0) AndAlso (CType(runningPercentTotal / visitorsByRank, Double) * 100 <= srcDefinition.ThresholdValue) Then
                                removed = True
                            Else
                                removed = False
                            End If

                        Case ThresholdType.Top_N_Values

                            If currentRank <= srcDefinition.ThresholdValue Then
                                removed = True
                            Else
                                removed = False
                            End If

                    End Select
                End If

                If removed = True Then
                    'add a row with the removed info

                    s.Tables("TopOperatingSystems").Rows.Add(GetArray(operatingSystemName, visitors, currentPercent, currentRank))
                    currentRank += 1
                Else
                    'add the visitors to the others list
                    UpdateOperatingSystemOtherVisitorList(otherVisitors, drOperatingSystem.GetOperatingSystem_VisitorRows)

                End If


            Next drOperatingSystem

            ' The Others row is built as for browsers, from distinct visitor ids across every
            ' operating system left out.
            If otherVisitors.Count > 0 Then
                Dim otherPercent As Integer = 0
                If totalVisitors > 0 Then
                    otherPercent = CType(((otherVisitors.Count / totalVisitors) * 100), Integer)
                End If
                s.Tables("TopOperatingSystems").Rows.Add(GetArray("Others", otherVisitors.Count, otherPercent, currentRank))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Always writes 24 rows, for hours 0 to 23 with rank hour + 1, summing every date's row for
    ''' that hour. Hours with no traffic appear with zeros.
    ''' </summary>
    Private Shared Sub PopulateActivityByHourOfTheDay(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        Dim lastHourHits As Integer = 0
        Dim lastHourPageHits As Integer = 0
        Dim lastHourBytes As Int64 = 0
        Dim lastHourVisitors As Integer = 0
        Dim visitorIdsForHour As New ArrayList
        Dim drDateHourRows() As DataSetLogFileAnalysis.DateHourRow
        Dim drDateHour As DataSetLogFileAnalysis.DateHourRow
        Dim currentRank As Integer = 1

        Dim i As Integer = 0

        Do
            'get all source rows that have a time stamp in the current hour of the day
            drDateHourRows = CType(AnalysisDataSet.DateHour.Select("HourOfDay=" & i.ToString, "HourOfDay ASC"), DataSetLogFileAnalysis.DateHourRow())
            lastHourHits = 0
            lastHourPageHits = 0
            lastHourBytes = 0
            lastHourVisitors = 0
            visitorIdsForHour.Clear()

            ' Visitors are de-duplicated across dates, so someone active at hour 9 on three days
            ' counts once for hour 9.
            For Each drDateHour In drDateHourRows
                lastHourHits += CType(drDateHour.NumberOfHits, Integer)
                lastHourPageHits += CType(drDateHour.NumberOfPageViews, Integer)
                lastHourBytes += CType((drDateHour.CS_Bytes + drDateHour.SC_Bytes), Int64)
                UpdateDateHourVisitorList(visitorIdsForHour, drDateHour.GetDateHour_VisitorRows)

            Next

            'update the dataset
            s.Tables("HourlyActivity").Rows.Add(GetArray(i, lastHourHits, lastHourPageHits, visitorIdsForHour.Count, lastHourBytes, i + 1))
            i += 1
        Loop Until i > 23

    End Sub

    ''' <summary>
    ''' Fills TopImagesRequested from URL rows whose ResourceType is Image.
    ''' </summary>
    Private Shared Sub PopulateMostRequestedImages(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        PopulateTopResourceTypes(AnalysisDataSet, s.Tables("TopImagesRequested"), Prj, FileTypeEnum.Image.ToString, Prj.ReportOptions.ShowTopNWebPages)
    End Sub

    ''' <summary>
    ''' Fills TopOtherFilesRequested from URL rows whose ResourceType is Other.
    ''' </summary>
    Private Shared Sub PopulateMostRequestedOtherFiles(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        PopulateTopResourceTypes(AnalysisDataSet, s.Tables("TopOtherFilesRequested"), Prj, FileTypeEnum.Other.ToString, Prj.ReportOptions.ShowTopNWebPages)
    End Sub

    ''' <summary>
    ''' Totals hits per status code across all URLs. Rows come sorted by StatusId, so equal codes
    ''' are adjacent. -1 marks that no group is open, and a group is written when the code changes.
    ''' For example, (200,5), (200,3), (404,2) gives 200 with 8 hits and 404 with 2.
    ''' </summary>
    Private Shared Sub PopulateStatusCodes(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        Dim statusRows() As DataRow
        Dim drStatus As DataSetLogFileAnalysis.URL_StatusRow
        Dim runningStatusId As Int16 = -1
        Dim totalHits As UInt32 = 0

        statusRows = AnalysisDataSet.URL_Status.Select("", "StatusId")

        For Each drStatusRow As DataSetLogFileAnalysis.URL_StatusRow In statusRows
            drStatus = drStatusRow

            ' Descriptions come from the HttpRequestStatus enum, with Undefined passed as the
            ' fallback text for codes it lacks.
            If (runningStatusId <> drStatus.StatusId) AndAlso (runningStatusId <> -1) Then
                'new status id, add row
                s.StatusCodes.AddStatusCodesRow(runningStatusId, _
                    GeneralHelper.GetEnumDescriptionFromValue(GetType(FennoTor.WebLogAnalyzer.Types.Enumerations.HttpRequestStatus), _
                    CType(runningStatusId, FennoTor.WebLogAnalyzer.Types.Enumerations.HttpRequestStatus), "Undefined"), _
                    totalHits)
                totalHits = 0
            End If
            runningStatusId = drStatus.StatusId
            totalHits += drStatus.NumberOfHits
        Next

        ' The last open group is closed after the loop. With no rows, totalHits stays 0 and
        ' nothing is written.
        If totalHits > 0 Then
            'need to add last status row
            s.StatusCodes.AddStatusCodesRow(runningStatusId, GeneralHelper.GetEnumDescriptionFromValue(GetType(FennoTor.WebLogAnalyzer.Types.Enumerations.HttpRequestStatus), CType(runningStatusId, FennoTor.WebLogAnalyzer.Types.Enumerations.HttpRequestStatus), "Undefined"), totalHits)
        End If
    End Sub

    ''' <summary>
    ''' Lists URL and status pairs with codes from 400 to 599, most hits first, one row per pair,
    ''' stopping after ShowTopNWebPages rows. A row is added before the count is tested, so at least
    ''' one row is written whenever an error pair exists.
    ''' </summary>
    Private Shared Sub PopulateTopErrorHits(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        Dim numberOfRecords As Integer = 0
        Dim errorRows() As DataRow
        Dim drErrorHit As DataSetLogFileAnalysis.URL_StatusRow

        ' The filter selects by numeric range, so codes outside the HttpRequestStatus enum are
        ' still listed, with the fallback description.
        errorRows = AnalysisDataSet.URL_Status.Select("StatusId >= 400 and StatusId < 600", "NumberOfHits DESC")

        For Each drErrorHit In errorRows

            numberOfRecords += 1
            s.UnsuccessfulHits.AddUnsuccessfulHitsRow(drErrorHit.URLRow.UriStem, drErrorHit.StatusId, CType(drErrorHit.NumberOfHits, UInt32), GeneralHelper.GetEnumDescriptionFromValue(GetType(Types.Enumerations.HttpRequestStatus), CType(drErrorHit.StatusId, Types.Enumerations.HttpRequestStatus), "Undefined"))
            If numberOfRecords >= Prj.ReportOptions.ShowTopNWebPages Then
                Exit For
            End If

        Next
    End Sub

    ''' <summary>
    ''' Writes category, label and formatted value rows to Statistics. Every per-day, per-hit and
    ''' per-visitor figure goes through GetSafeRatio, so an empty DataSet yields 0 instead of a
    ''' division by zero. Counts use n0 grouping, averages n3, and byte values go through
    ''' FormatLargeInteger.
    ''' </summary>
    Private Shared Sub PopulateSummaryStatistics(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        ' Page hits are re-derived here by pattern-matching each URL stem, whereas per-hour page
        ' views came from each record's FileType. The two figures can therefore differ when those
        ' classifications disagree.
        Dim pageHits As Integer = GetNumberOfPageHits(AnalysisDataSet, Prj)
        ' Days counts distinct dates among the hour rows, so gaps between dates add no days.
        Dim days As Integer = GetNumberOfDaysAnalyzed(AnalysisDataSet)
        Dim totalVisitors As Integer = AnalysisDataSet.Visitor.Rows.Count
        Dim totalVisits As Integer = 0
        Dim totalHits As Integer = GetTotalHits(AnalysisDataSet)
        ' Both byte totals are summed from URL rows, since every hit's bytes were added to exactly
        ' one URL row.
        Dim responseBytes As UInt64 = GetTotalServerToClientBytes(CType(AnalysisDataSet.URL.Select(), DataSetLogFileAnalysis.URLRow()))
        Dim requestBytes As UInt64 = GetTotalClientToServerBytes(CType(AnalysisDataSet.URL.Select(), DataSetLogFileAnalysis.URLRow()))
        Dim uniqueIpAddresses As Integer = AnalysisDataSet.IPAddress.Rows.Count

        ' Total visits sums the visit counts set by the session timeout logic in AnalyzeRecord.
        For Each visitor As DataSetLogFileAnalysis.VisitorRow In AnalysisDataSet.Visitor.Rows
            totalVisits += visitor.NumberOfVisits
        Next


        s.Tables("Statistics").Rows.Add(GetArray("Hits", "Total Hits", totalHits.ToString("n0")))
        s.Tables("Statistics").Rows.Add(GetArray("Hits", "Average Hits Per Day", GetSafeRatio(totalHits, days).ToString("n3")))

        s.Tables("Statistics").Rows.Add(GetArray("Page Views", "Total Page Views", pageHits.ToString("n0")))
        s.Tables("Statistics").Rows.Add(GetArray("Page Views", "Average Page Views Per Day", GetSafeRatio(pageHits, days).ToString("n3")))
        s.Tables("Statistics").Rows.Add(GetArray("Page Views", "Average Page Views Per Visitor", GetSafeRatio(pageHits, totalVisitors).ToString("n3")))

        s.Tables("Statistics").Rows.Add(GetArray("Visitors", "Total Visitors", totalVisitors.ToString("n0")))

        s.Tables("Statistics").Rows.Add(GetArray("Visitors", "Visitors Per Day", GetSafeRatio(totalVisitors, days).ToString("n3")))
        s.Tables("Statistics").Rows.Add(GetArray("Visitors", "Visits per Visitor", GetSafeRatio(totalVisits, totalVisitors).ToString("n3")))
        s.Tables("Statistics").Rows.Add(GetArray("Visitors", "Unique IP Addresses", uniqueIpAddresses.ToString("n0")))


        s.Tables("Statistics").Rows.Add(GetArray("Request Bandwidth", "Total Inbound Request Bytes", FormatLargeInteger(requestBytes)))
        s.Tables("Statistics").Rows.Add(GetArray("Request Bandwidth", "Average Inbound Request Bytes Per Hit", FormatLargeInteger(GetSafeRatio(requestBytes, totalHits))))
        s.Tables("Statistics").Rows.Add(GetArray("Request Bandwidth", "Average Inbound Request Bytes Per Visitor", FormatLargeInteger(GetSafeRatio(requestBytes, totalVisitors))))
        s.Tables("Statistics").Rows.Add(GetArray("Request Bandwidth", "Average Inbound Request Bytes Per Day", FormatLargeInteger(GetSafeRatio(requestBytes, days))))

        s.Tables("Statistics").Rows.Add(GetArray("Response Bandwidth", "Total Outbound Response Bytes", FormatLargeInteger(responseBytes)))
        s.Tables("Statistics").Rows.Add(GetArray("Response Bandwidth", "Average Outbound Response Bytes Per Hit", FormatLargeInteger(GetSafeRatio(responseBytes, totalHits))))
        s.Tables("Statistics").Rows.Add(GetArray("Response Bandwidth", "Average Outbound Response Bytes Per Visitor", FormatLargeInteger(GetSafeRatio(responseBytes, totalVisitors))))
        s.Tables("Statistics").Rows.Add(GetArray("Response Bandwidth", "Average Outbound Response Bytes Per Day", FormatLargeInteger(GetSafeRatio(responseBytes, days))))

    End Sub


    ''' <summary>
    ''' Sums response bytes over the given URL rows; Nothing yields 0.
    ''' </summary>
    Private Shared Function GetTotalServerToClientBytes(ByVal UrlRows() As DataSetLogFileAnalysis.URLRow) As UInt64
        Dim totalBytes As UInt64
        If UrlRows IsNot Nothing Then
            For Each drUrl As DataSetLogFileAnalysis.URLRow In UrlRows
                totalBytes += drUrl.SC_Bytes
            Next
        End If
        Return totalBytes
    End Function

    ''' <summary>
    ''' Sums request bytes over the given URL rows; Nothing yields 0.
    ''' </summary>
    Private Shared Function GetTotalClientToServerBytes(ByVal UrlRows() As DataSetLogFileAnalysis.URLRow) As UInt64
        Dim totalBytes As UInt64
        If UrlRows IsNot Nothing Then
            For Each drUrl As DataSetLogFileAnalysis.URLRow In UrlRows
                totalBytes += drUrl.CS_Bytes
            Next
        End If

        Return totalBytes
    End Function

    ''' <summary>
    ''' Counts hits on URL rows whose stem GetObjectType classifies as a web page under the
    ''' project's patterns.
    ''' </summary>
    Private Shared Function GetNumberOfPageHits(ByVal AnalysisDataSet As DataSetLogFileAnalysis, ByVal Prj As Project) As Integer
        Dim pageHits As Integer = 0
        For Each drUrl As DataSetLogFileAnalysis.URLRow In AnalysisDataSet.URL.Rows
            If LogHelperNew.IsWebPage(drUrl.UriStem, Prj.FileTypeDefinitions) Then
                pageHits += CType(drUrl.NumberOfHits, Integer)
            End If
        Next
        Return pageHits
    End Function

    ''' <summary>
    ''' Every hit is counted on exactly one URL row, so summing URL hit counts gives the total hits.
    ''' </summary>
    Private Shared Function GetTotalHits(ByVal AnalysisDataSet As DataSetLogFileAnalysis) As Integer
        Dim pageHits As Integer = 0
        For Each drUrl As DataSetLogFileAnalysis.URLRow In AnalysisDataSet.URL.Rows
            pageHits += CType(drUrl.NumberOfHits, Integer)
        Next
        Return pageHits
    End Function

    ''' <summary>
    ''' Distinct dates are tracked as short date strings in an ArrayList. For example, hour rows for
    ''' 10 and 14 on one day and for 9 on the next give 2.
    ''' </summary>
    Private Shared Function GetNumberOfDaysAnalyzed(ByVal AnalysisDataSet As DataSetLogFileAnalysis) As Integer
        Dim dates As New ArrayList

        For Each drDateHour As DataSetLogFileAnalysis.DateHourRow In AnalysisDataSet.DateHour.Rows
            If Not dates.Contains(drDateHour._Date.ToShortDateString()) Then
                dates.Add(drDateHour._Date.ToShortDateString())
            End If
        Next

        Return dates.Count
    End Function

    ''' <summary>
    ''' Returns 0 for a zero divisor; unlike GetRatio, a negative divisor still divides.
    ''' </summary>
    Private Shared Function GetSafeRatio(ByVal top As Double, ByVal bottom As Double) As Double
        If bottom <> 0 Then
            Return (top / bottom)
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Scales by powers of 1,024 using strict greater-than tests. For example, 1,536 gives 1.500
    ''' KB, while exactly 1,024 stays as a plain 1,024. Values above 1,024 cubed are shown in GB.
    ''' </summary>
    Private Shared Function FormatLargeInteger(ByVal n As Double) As String
        Dim kb As Double = 1024
        Dim mb As Double = kb * kb
        Dim gb As Double = mb * kb
        Dim a As Double

        If n > gb Then
            a = (n / gb)
            Return a.ToString("n3") & " GB"
        ElseIf n > mb Then
            a = (n / mb)
            Return a.ToString("n3") & " MB"
        ElseIf n > kb Then
            a = (n / kb)
            Return a.ToString("n3") & " KB"
        Else
            Return n.ToString("n0")
        End If

    End Function

    ''' <summary>
    ''' Copies the arguments into a new Object array of the same length, the shape
    ''' DataRowCollection.Add accepts. Argument order must match the column order of the target
    ''' table. Nothing in gives Nothing out.
    ''' </summary>
    Private Shared Function GetArray(ByVal ParamArray args() As Object) As Object()
        If args IsNot Nothing Then
            Dim results(args.GetUpperBound(0)) As Object
            For i As Integer = 0 To args.GetUpperBound(0)
                results(i) = args(i)
            Next
            Return results
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Uses UNKNOWN_SESSION_ID as the fallback value.
    ''' </summary>
    Public Shared Function GetSessionId(ByVal Proj As Project, ByVal Entry As WebLogEntry) As String
        Return GetSessionId(Proj, Entry, UNKNOWN_SESSION_ID)
    End Function

    ''' <summary>
    ''' Reads the session key from the configured session field, choosing between IP, IP plus user
    ''' agent, or another field the same way GetVisitorID does. With no session field, or a Nothing
    ''' or whitespace-only value, DefaultSessionId is returned instead.
    ''' </summary>
    Public Shared Function GetSessionId(ByVal Proj As Project, ByVal Entry As WebLogEntry, ByVal DefaultSessionId As String) As String
        Dim strSessionId As String = ""

        If (Proj.SessionIdentification IsNot Nothing) AndAlso (Proj.SessionIdentification.SessionFieldId IsNot Nothing) Then
            If (Proj.SessionIdentification.SessionFieldId.ValueField = ComparisonDataItem.Client_IP_Address) Then
                strSessionId = Entry.ClientIPAddress.Address
            ElseIf (Proj.SessionIdentification.SessionFieldId.ValueField = ComparisonDataItem.[Default]) Then
                strSessionId = Entry.ClientIPAddress.Address & "-" & Entry.UserAgent
            Else
                strSessionId = Entry.GetFieldValue(Proj.SessionIdentification.SessionFieldId, True)
            End If
        End If

        If (strSessionId Is Nothing) OrElse (strSessionId.Trim.Length = 0) Then
            Return DefaultSessionId
        Else
            Return strSessionId
        End If
    End Function

    ''' <summary>
    ''' Runs on FormControlEvents.ActionCancelled and only raises the flag; the running loop throws
    ''' ActionCanceledException at its next check.
    ''' </summary>
    Private Shared Sub CancelActionHandler()
        _actionCanceled = True
    End Sub

End Class
