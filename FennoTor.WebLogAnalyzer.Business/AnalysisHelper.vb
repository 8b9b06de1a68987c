' Reads web server log files through the parser, tallies each hit into an AnalysisEntitySet, then
' turns the tallies into tables of a GeneralStatisticsDataSet for the report viewer. In
' AnalyzeProject each record that passes the project filter goes to AnalyzeRecord, which finds or
' creates keyed rows and links them to the hit's visitor, while page hits feed LogSearcher, whose
' finished collections UpdateTransactionCounts folds into transaction rows. UpdateVisitorCounts
' then turns links into visitor counts, which the Populate methods called by
' PopulateOverallAnalysisDataset read. A shared cancel flag is checked in both phases. An instance
' serves the finished tables to subreports.
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.Types.Analysis
Imports FennoTor.WebLogAnalyzer.Types.Analysis.DataEntity
Imports FennoTor.WebLogAnalyzer.Types.Exceptions
Imports Fennotor.Foundation.Data
Imports FennoTor.WebLogAnalyzer.WebLogParser
Imports FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems
Imports FennoTor.WebLogAnalyzer.Types.ReportDefinition
Imports FennoTor.WebLogAnalyzer.Types.ReportOptions
Imports Microsoft.Reporting.WinForms
Imports System.Text



''' <summary>
''' The analysis is done by shared methods whose only shared state is the cancel flag; instances
''' exist to answer report callbacks from the DataSet given to the constructor.
''' </summary>
Public Class AnalysisHelper

#Region "Private Properties"
    ''' <summary>
    ''' Summary tables that HandleSubreportProcessing reads by table name; set only by the
    ''' constructor that takes a DataSet, so an instance built with the empty constructor has none.
    ''' </summary>
    Private _reportDataSet As DataSet
    ''' <summary>
    ''' Shared by every caller in the process. CancelActionHandler sets it; the read loop of
    ''' AnalyzeProject and each step of PopulateOverallAnalysisDataset test it and throw
    ''' ActionCanceledException. AnalyzeProject clears it at its start;
    ''' PopulateOverallAnalysisDataset does not.
    ''' </summary>
    Private Shared _actionCanceled As Boolean = False
#End Region

#Region "Constructors"

    ''' <summary>
    ''' Leaves _reportDataSet as Nothing, which is enough for GetSubReportParameters since that
    ''' method does not read it.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' ReportData should carry the tables named in HandleSubreportProcessing, such as the DataSet
    ''' returned by PopulateOverallAnalysisDataset.
    ''' </summary>
    Public Sub New(ByVal ReportData As DataSet)
        _reportDataSet = ReportData
    End Sub

#End Region

#Region "Implementation"

    ''' <summary>
    ''' One pass over all log files of the project. Each record that passes the filter is counted by
    ''' AnalyzeRecord and, if it is a page, fed to the transaction search; sessions are swept when
    ''' the time check fires and once more at the end with Date.MaxValue so every open session is
    ''' closed. Progress follows bytes read, and a cancel raised during the loop throws before the
    ''' next record, so the partly filled set is never returned.
    ''' </summary>
    Public Shared Function AnalyzeProject(ByVal Proj As Project) As AnalysisEntitySet

        Dim hitRecord As WebLogEntry
        ' Sum of recSize over every record read; divided by the total log size to give the percent
        ' shown in progress.
        Dim bytesRead As ULong = 0
        Dim recSize As Integer = 0

        ' Last percent sent, so the same value is not reported again on every record.
        Dim lastPercentComplete As Integer = 0

        ' Receives the HitCollection items that the LogSearcher calls add; each sweep hands them
        ' to UpdateTransactionCounts and then clears the list so no collection is counted twice.
        Dim RecentSessionHits As New ArrayList
        ' Passed to every LogSearcher call, so whatever it holds lives on from one record to the
        ' next until the final sweep.
        Dim transactionCollection As Hashtable
        Dim analysisSet As AnalysisEntitySet
        ' Date.MinValue marks "not yet set"; the first record seeds it, and afterwards it moves
        ' forward only when a sweep runs.
        Dim lastEntryDate As DateTime = Date.MinValue

        Dim hitCount As Integer = 0

        analysisSet = New AnalysisEntitySet


        ' Cleared first so a cancel left over from an earlier run does not stop this one at once.
        _actionCanceled = False
        ' Removing before adding keeps the handler attached once even when AnalyzeProject runs
        ' many times; RemoveHandler on a handler that is not attached does nothing.
        RemoveHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler
        AddHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler

        transactionCollection = New Hashtable

        ProgressEvents.ReportProgress("Importing/Analyzing Log Files...", 0)

        Dim lastProgressUpdate As Date
        lastProgressUpdate = Date.Now

        Dim logParser As Parser

        ' The parser gets the project's file names, the server time zone found by its standard
        ' name, and the file type definitions, and then yields one WebLogEntry per call until the
        ' files are exhausted.
        logParser = New Parser(Proj.LogFileNames.ToArray(GetType(String)), FennoTor.Foundation.Types.TimeZoneInfo.FromStandardName(Proj.ServerTimeZone), Proj.FileTypeDefinitions)
        Dim errorMessage As String = String.Empty

        ' An invalid file set stops the analysis before any record is read, and the text in
        ' errorMessage becomes the exception message.
        If Not logParser.IsValid(errorMessage) Then
            Throw New LogFileExceptions.LogFileException(errorMessage)
        End If

        Dim totalLogFileSize As ULong

        ' Denominator of the progress percent computed inside the loop.
        totalLogFileSize = logParser.GetTotalLogFileSize

        Dim TransactionCollectionSets As ArrayList

        TransactionCollectionSets = New ArrayList()

        ' Ends when GetNextRecord returns Nothing; the cancel flag is tested before every read.
        While True
            If _actionCanceled Then
                Throw New ActionCanceledException
            End If

            ' recSize is read after the call as the size of the record just returned and is added
            ' to bytesRead.
            hitRecord = logParser.GetNextRecord(recSize)

            If hitRecord Is Nothing Then
                Exit While
            End If
            bytesRead += recSize

            ' Seeds the sweep timer from the first record read, whether or not that record passes
            ' the filter.
            If lastEntryDate = Date.MinValue Then
                lastEntryDate = hitRecord.EntryDate
            End If

            Dim recordIncludedInAnalysis As Boolean = True

            ' With the filter on, the match result is used as is, or inverted when
            ' ExcludeItemsThatMatchFilter is set; for example, in exclude mode a hit that matches
            ' the conditions is left out of every count and out of the transaction search.
            If Proj.EnableFilter Then
                Dim singleHitMatchesCondition As Boolean = LogSearcher.SingleHitMatchesConditionSet(hitRecord, Proj.Filter.FilterConditionset)

                If Proj.Filter.ExcludeItemsThatMatchFilter Then
                    recordIncludedInAnalysis = Not singleHitMatchesCondition
                Else
                    recordIncludedInAnalysis = singleHitMatchesCondition
                End If
            End If

            If recordIncludedInAnalysis Then
                ' Counting runs before the sweep, so the hit is tallied in its URL, visitor and
                ' date-hour rows even when it triggers a sweep.
                AnalyzeRecord(hitRecord, analysisSet, Proj)

                'If new session has started, update the transaction, visitor and visit 
                'counts based on hits saved in RecentSessionHits array

                Dim sessionHasExpired As Boolean

                ' True only when the project has a positive time-out and the current hit is at
                ' least ten minutes after lastEntryDate. Example: lastEntryDate 09:00 and a hit at
                ' 09:10 sweeps, a hit at 09:09:59 does not. With a time-out of zero or less no
                ' sweep runs inside the loop and all transactions are found by the final sweep.
                sessionHasExpired = (Proj.SessionIdentification.SessionTimeOutMinutes > 0 AndAlso _
                                    lastEntryDate.AddMinutes(10) <= hitRecord.EntryDate)


                If sessionHasExpired Then

                    ' The current hit's date is passed as the time to check against, so sessions
                    ' whose activity lies far enough before this hit are closed and their
                    ' collections added to RecentSessionHits.
                    LogSearcher.CheckForExpiredSessions(transactionCollection, hitRecord.EntryDate, _
                        RecentSessionHits, Nothing, Proj, Enumerations.LogSearchType.None, TransactionCollectionSets, _
                        hitRecord.EntryDate)


                    ' Restarting the timer here, and not on every hit, makes the ten minutes count
                    ' from the last sweep rather than from the last hit.
                    lastEntryDate = hitRecord.EntryDate

                    ' Folds the collections closed by this sweep into transaction rows; the list
                    ' is then cleared so they are not folded in again at the next sweep.
                    UpdateTransactionCounts(analysisSet.Transactions, RecentSessionHits, analysisSet.Visitors, Proj)

                    RecentSessionHits.Clear()
                End If

                ' Only web page hits are given to the transaction search. Images and other
                ' files never take part in a transaction. The hit is placed after the sweep, so a
                ' hit after the time-out does not join the session that has just ended.
                If LogHelperNew.IsWebPage(hitRecord, Proj.FileTypeDefinitions) Then
                    LogSearcher.FindHitCollection(Proj, transactionCollection, hitRecord, Enumerations.LogSearchType.AllHits, Nothing, RecentSessionHits, TransactionCollectionSets)
                End If
            End If

            ' VB's / gives a Double, so the ratio is not truncated; CInt then rounds to the
            ' nearest integer, halves to even. Example: 512 of 2048 bytes read gives 25.
            Dim percentComplete As Integer = CInt(bytesRead / totalLogFileSize * 100)
            Dim lastProgressInterval As TimeSpan = Date.Now.Subtract(lastProgressUpdate)

            ' Progress is raised when the whole percent goes up or when more than two seconds have
            ' passed, which keeps the event rate low on large files while still updating on slow
            ' ones.
            If percentComplete > lastPercentComplete OrElse _
               lastProgressInterval.TotalSeconds > 2 Then
                lastPercentComplete = percentComplete
                ProgressEvents.ReportProgress("Importing/Analyzing Log Files...", percentComplete)
                lastProgressUpdate = Date.Now
            End If

            hitCount += 1
        End While

        ' Date.MaxValue as the current time makes every session still open look expired, so the
        ' last transactions reach RecentSessionHits.
        LogSearcher.CheckForExpiredSessions(transactionCollection, Date.MaxValue, RecentSessionHits, Nothing, Proj, Enumerations.LogSearchType.None, TransactionCollectionSets, Date.MaxValue)

        UpdateTransactionCounts(analysisSet.Transactions, RecentSessionHits, analysisSet.Visitors, Proj)

        RecentSessionHits.Clear()

        ' Must follow the last UpdateTransactionCounts, because transaction rows get their visitor
        ' links there and UpdateVisitorCounts counts those links.
        UpdateVisitorCounts(analysisSet)

        Return analysisSet
    End Function

    ''' <summary>
    ''' Each HitCollection in NewlyFoundTransactions becomes one more occurrence of the Transaction
    ''' row keyed by its CollectionDescription, so collections with the same description add into
    ''' one row. TransactionSet is ByRef so a set created here in place of Nothing goes back to the
    ''' caller.
    ''' </summary>
    Private Shared Sub UpdateTransactionCounts(ByRef TransactionSet As DataEntity, ByVal NewlyFoundTransactions As ArrayList, _
                                               ByVal Visitors As DataEntity, ByVal CurrentProject As Project)

        Dim tranRow As Transaction

        ' Nothing or an empty list leaves the transaction set untouched, even when that set is
        ' Nothing.
        If NewlyFoundTransactions Is Nothing OrElse NewlyFoundTransactions.Count = 0 Then
            Exit Sub
        End If

        If TransactionSet Is Nothing Then
            TransactionSet = New DataEntity
        End If

        Dim transactionHit As HitCollection
        Dim existingRow As DataEntityItem
        Dim visitorRow As Visitor
        For Each transactionHit In NewlyFoundTransactions
            existingRow = TransactionSet.FindItemByKeyValue(transactionHit.CollectionDescription)

            tranRow = Nothing

            If existingRow Is Nothing Then
                tranRow = New Transaction

                tranRow.TransactionName = transactionHit.CollectionDescription
                TransactionSet.AddDataItem(tranRow)

            Else
                tranRow = existingRow
            End If

            With tranRow
                .NumberOfTransactions += 1
                Dim hit As WebLogEntry

                ' The span of one transaction is the date of its last hit in list order minus the
                ' date of its first. Example: hits at 10:00:05, 10:01:00 and 10:03:20 add 3
                ' minutes 15 seconds; a single-hit transaction adds zero. PopulateTopTransactions
                ' divides the summed span by NumberOfTransactions.
                Dim startTransactionDate As Date = Date.MinValue
                Dim endTransactionDate As Date = Date.MinValue

                For Each hit In transactionHit.Hits

                    If startTransactionDate = Date.MinValue Then
                        startTransactionDate = hit.EntryDate
                    End If

                    endTransactionDate = hit.EntryDate

                    .NumberOfHits += 1

                    ' Page views in a transaction count only GET requests for web pages, while
                    ' every hit, of any type or method, adds to NumberOfHits.
                    If IsWebPage(hit, CurrentProject.FileTypeDefinitions) AndAlso hit.Method = Enumerations.RequestMethod.GET Then
                        .NumberOfPageViews += 1
                    End If
                Next

                .TransactionTimeSpan += endTransactionDate - startTransactionDate

                ' Linking the transaction to its visitor row lets UpdateVisitorCounts count
                ' distinct visitors per transaction; a VisitorId with no visitor row adds no link.
                visitorRow = Visitors.FindItemByKeyValue(transactionHit.VisitorId)
                If Not visitorRow Is Nothing Then
                    tranRow.AssociateTo(visitorRow)
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Returns a / b, or 0 when b is zero or negative. Example: 30 hits over 4 transactions gives
    ''' 7.5.
    ''' </summary>
    Private Shared Function GetRatio(ByVal a As Double, ByVal b As Double) As Double
        If b > 0 Then
            Return a / b

        End If
        Return 0
    End Function

    ''' <summary>
    ''' Classifies a resource based on the UriStem property of the hit record and a set of 
    ''' pattern specifications
    ''' </summary>
    ''' <param name="URI"> Pass the URIStem of a record to identify the object type of the resource being requested.</param>
    ''' <param name="FileTypeDefinitions">Specifies the patterns to be used to classify the type of resource being requested.</param>
    ''' <returns>FileTypeEnum </returns>
    ''' <remarks>
    ''' This function evaluates the UriStem based on the pattern specified in the FileTypeDefinitions parameter. A wildcard (*) can be used in
    ''' the FilePattern property to indicate multiple or files of a specific type or directory. If the UriStem does not match any 
    ''' pattern in the array parameter or the FileTypeDefinitions object is null, then the resource is classified as Other. 
    ''' </remarks>
    Public Shared Function GetObjectType(ByVal URI As String, ByVal FileTypeDefinitions As FileTypeDefinition()) As Enumerations.FileTypeEnum
        ' Definitions are tested in array order and the first match wins, so a broad pattern
        ' placed early hides later, narrower ones.
        If Not FileTypeDefinitions Is Nothing AndAlso Not URI Is Nothing Then
            For Each fileTypeObject As FileTypeDefinition In FileTypeDefinitions
                If GeneralHelper.ComparePathToFileWildcard(URI, fileTypeObject.FilePattern, True) Then
                    Return fileTypeObject.FileType
                End If
            Next
        End If

        Return Enumerations.FileTypeEnum.Other
    End Function

    ''' <summary>
    ''' Both overloads classify by UriStem alone, so hits on the same stem get the same answer.
    ''' </summary>
    Public Shared Function IsWebPage(ByVal rec As WebLogEntry, ByVal FileTypeDefinitions As FileTypeDefinition()) As Boolean
        Return GetObjectType(rec.UriStem, FileTypeDefinitions) = Enumerations.FileTypeEnum.Web_Page
    End Function

    Public Shared Function IsWebPage(ByVal UriStem As String, ByVal FileTypeDefinitions As FileTypeDefinition()) As Boolean
        Return GetObjectType(UriStem, FileTypeDefinitions) = Enumerations.FileTypeEnum.Web_Page
    End Function

    ''' <summary>
    ''' Decided by the FileType already stored on the record, not by matching the patterns.
    ''' </summary>
    Public Shared Function IsImage(ByVal rec As WebLogEntry, ByVal FileTypeDefinitions As FileTypeDefinition()) As Boolean
        Return rec.FileType = Enumerations.FileTypeEnum.Image
    End Function

    ''' <summary>
    ''' Find-or-create keyed by UriStem: with CreateIfNotExists False a missing key gives Nothing,
    ''' with True a new URL row carrying the key is added to the set and returned.
    ''' </summary>
    Private Shared Function GetUrlRecord(ByVal URLs As DataEntity, ByVal KeyValue As String, ByVal CreateIfNotExists As Boolean) As URL
        Dim urlRow As URL

        urlRow = URLs.FindItemByKeyValue(KeyValue)

        If urlRow Is Nothing AndAlso CreateIfNotExists Then
            urlRow = New Analysis.EntityItems.URL
            urlRow.UriStem = KeyValue
            URLs.AddDataItem(urlRow)
        End If

        Return urlRow

    End Function

    ''' <summary>
    ''' Same find-or-create pattern, keyed by the visitor id text.
    ''' </summary>
    Private Shared Function GetVisitorRow(ByVal Visitors As DataEntity, ByVal KeyValue As String, ByVal CreateIfNotExists As Boolean) As EntityItems.Visitor
        Dim visitorRow As EntityItems.Visitor

        visitorRow = Visitors.FindItemByKeyValue(KeyValue)

        If visitorRow Is Nothing AndAlso CreateIfNotExists Then
            visitorRow = New EntityItems.Visitor
            visitorRow.VisitorValue = KeyValue
            Visitors.AddDataItem(visitorRow)
        End If

        Return visitorRow
    End Function

  
    ''' <summary>
    ''' Adds one hit to every keyed row the record touches and links those rows to the hit's
    ''' visitor, so later steps can count distinct visitors per browser, operating system,
    ''' date-hour, page and referrer. The visitor id comes from SearchHelper.GetVisitorID.
    ''' </summary>
    Private Shared Sub AnalyzeRecord(ByVal rec As WebLogEntry, ByVal AnalysisDataSet As AnalysisEntitySet, ByVal Prj As Project)

        Dim urlRow As EntityItems.URL
        Dim dateHourRow As EntityItems.DateHour
        Dim visitorRow As EntityItems.Visitor
        Dim ipAddressRow As EntityItems.IPAddress
        Dim browserRow As EntityItems.Browser
        Dim operatingSystemRow As EntityItems.OperatingSystem
        Dim unsuccessfulHitRow As EntityItems.HttpStatusUrlIndex
        Dim statusRow As EntityItems.HttpStatus
        Dim visitorId As String = SearchHelper.GetVisitorID(rec, Prj)
        Dim referralUrlRow As EntityItems.ReferralUrl

        ' The URL row is found or made first because its Index is part of the key of the
        ' status-by-URL row further down.
        urlRow = GetUrlRecord(AnalysisDataSet.URLs, rec.UriStem, True)
        ' The increment is done in Decimal and converted back with CUInt, so the count stays an
        ' unsigned integer.
        urlRow.NumberOfHits = CUInt(urlRow.NumberOfHits + 1D)
        urlRow.ServerToClientBytes += rec.SourceClientBytes
        urlRow.ClientToServerBytes += rec.ClientToServerBytes
        ' Each hit's time taken is accumulated so PopulateTopResourceTypes can read its Average
        ' per URL.
        urlRow.TimeTaken.Accumulate(rec.TimeTaken)


        ' The type is rewritten on every hit, so the URL row keeps the type of its latest hit.
        ' PopulateTopResourceTypes matches this text, ignoring case, against the enum names to
        ' split pages, images and other files.
        If IsWebPage(rec, Prj.FileTypeDefinitions) Then
            urlRow.ResourceType = Enumerations.FileTypeEnum.Web_Page.ToString
        ElseIf IsImage(rec, Prj.FileTypeDefinitions) Then
            urlRow.ResourceType = Enumerations.FileTypeEnum.Image.ToString
        Else
            urlRow.ResourceType = Enumerations.FileTypeEnum.Other.ToString
        End If


        ' One row per calendar date and hour of the entry date. Example: a hit at 14:35 falls in
        ' that day's hour-14 row.
        dateHourRow = GetDateHourRow(AnalysisDataSet, rec.EntryDate.Date, rec.EntryDate.Hour, True)
        With dateHourRow
            .NumberOfHits += 1
            dateHourRow.ServerToClientBytes += rec.SourceClientBytes
            dateHourRow.ClientToServerBytes += rec.ClientToServerBytes

            If IsWebPage(rec.UriStem, Prj.FileTypeDefinitions) Then
                .NumberOfPageViews += 1
            End If
        End With

        ' Keyed by the client address text, so IPAddresses.Count is the number of unique addresses
        ' shown in the summary.
        ipAddressRow = GetIpAddressRow(AnalysisDataSet.IPAddresses, rec.ClientIPAddress.Address, True)
        ipAddressRow.NumberOfHits += 1

        visitorRow = GetVisitorRow(AnalysisDataSet.Visitors, visitorId, True)
        visitorRow.NumberOfHits += 1

        'Here we will determine the session time out setting from the Prj object
        'The default is to use 60 minutes time out
        Dim sessionTimeoutPeriod As Integer = 60


        ' Only a positive project time-out replaces the sixty-minute default.
        If Not Prj.SessionIdentification Is Nothing AndAlso Prj.SessionIdentification.SessionTimeOutMinutes > 0 Then
            sessionTimeoutPeriod = Prj.SessionIdentification.SessionTimeOutMinutes
        End If

        ' A visitor row with no visits is new, so its first hit opens visit one. Later hits open a
        ' new visit when the gap from the previous hit reaches the time-out. Example: time-out 30,
        ' previous hit 10:00; a hit at 10:45 adds a visit, one at 10:20 does not. Math.Abs makes
        ' records out of time order count the same way.
        If visitorRow.NumberOfVisits = 0 Then
            visitorRow.NumberOfVisits = 1
        Else
            Dim elapsed As TimeSpan
            elapsed = rec.EntryDate.Subtract(visitorRow.LastHitDateTime)

            If Math.Abs(elapsed.TotalMinutes) >= sessionTimeoutPeriod Then
                visitorRow.NumberOfVisits += 1
            End If
        End If
        ' Updated on every hit, so the gap above is measured from the latest hit, not from the
        ' start of the visit.
        visitorRow.LastHitDateTime = rec.EntryDate


        ' Keyed by the raw browser type and version text of the record.
        browserRow = GetBrowserRow(AnalysisDataSet.Browsers, rec.BrowserTypeVersion, True)

        browserRow.NumberOfHits += 1
        ' Browser and operating system rows are linked to the visitor on every hit;
        ' UpdateVisitorCounts and the operating system table count these links.
        browserRow.AssociateTo(visitorRow)

        operatingSystemRow = GetOperatingSystemRow(AnalysisDataSet.OperatingSystems, rec.OperatingSystem, True)
        operatingSystemRow.NumberOfHits += 1
        operatingSystemRow.AssociateTo(visitorRow)


        ' Only web-page URL rows are linked to visitors, so a URL row's visitor links come from
        ' page hits.
        If IsWebPage(rec, Prj.FileTypeDefinitions) Then
            urlRow.AssociateTo(visitorRow)
        End If
        ' The date-hour link feeds the visitor figures of the daily, weekday and hourly tables.
        dateHourRow.AssociateTo(visitorRow)

        ' One row per status code, keyed by the code as text.
        statusRow = GetHttpStatusRow(AnalysisDataSet, rec.Status.Code, True)
        With statusRow
            .NumberOfHits += 1
        End With

        ' Every hit gets a row per status code and URL index, whatever the code;
        ' PopulateTopErrorHits later keeps only codes 400 to 599. Linking the row to the URL row
        ' lets that report look up the UriStem.
        unsuccessfulHitRow = GetHttpStatusUrlIndexRow(AnalysisDataSet, rec.Status.Code, urlRow.Index, True)
        With unsuccessfulHitRow
            .NumberOfHits += 1
        End With

        unsuccessfulHitRow.AssociateTo(urlRow)

        Dim siteDomain As String
        Dim referrerUrlStem As String
        ' Missing or blank referrers are not counted anywhere.
        If Not rec.Referrer Is Nothing AndAlso Not rec.Referrer.Trim.Equals(String.Empty) Then
            siteDomain = Prj.SiteInformation.Domain

            ' The part before the first question mark is kept, so "/search?q=1" and "/search?q=2"
            ' count as one referral URL.
            If (rec.Referrer.IndexOf("?") > -1) Then
                referrerUrlStem = rec.Referrer.Substring(0, rec.Referrer.IndexOf("?"))
            Else
                referrerUrlStem = rec.Referrer
            End If

            ' A referrer is counted only when the site domain does not appear anywhere in it,
            ' compared in lower case; the whole referrer text is searched, query included. With no
            ' domain set, every non-blank referrer is counted.
            If String.IsNullOrEmpty(siteDomain) OrElse rec.Referrer.ToLower.IndexOf(siteDomain.ToLower.Trim) = -1 Then
                referralUrlRow = GetReferralUrlRow(AnalysisDataSet, referrerUrlStem, True)

                With referralUrlRow
                    .NumberOfHits += 1
                End With

                referralUrlRow.AssociateTo(visitorRow)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets NumberOfVisitors on every browser, operating system, referral URL and transaction row
    ''' to the number of Visitor items linked to it. It must run after all links are made, which is
    ''' why AnalyzeProject calls it last.
    ''' </summary>
    Private Shared Sub UpdateVisitorCounts(ByVal AnalysisDataSet As AnalysisEntitySet)
        Dim browserRow As EntityItems.Browser
        Dim operatingSystemRow As EntityItems.OperatingSystem
        Dim referralUrlRow As EntityItems.ReferralUrl
        Dim transactionRow As EntityItems.Transaction

        Dim browserRows As DataEntityItem() = AnalysisDataSet.Browsers.GetAllDataItems()

        Dim ndx As Integer

        'Start with the browsers
        For ndx = 0 To browserRows.Length - 1
            browserRow = browserRows(ndx)

            With browserRow
                ' A throwaway Visitor supplies the item type used to pick the visitor links out of
                ' the row's associations.
                .NumberOfVisitors = .Associations.GetAssociatedDataItems((New Visitor).DataEntityItemType).GetLength(0)
            End With
        Next

        'Now move on to the operating system

        Dim operatingSystemRows As DataEntityItem() = AnalysisDataSet.OperatingSystems.GetAllDataItems()

        For ndx = 0 To operatingSystemRows.Length - 1
            operatingSystemRow = operatingSystemRows(ndx)

            With operatingSystemRow
                .NumberOfVisitors = .Associations.GetAssociatedDataItems((New Visitor).DataEntityItemType).GetLength(0)
            End With
        Next

        'And the referral URLs
        Dim referralUrlRows As DataEntityItem() = AnalysisDataSet.ReferralUrls.GetAllDataItems()

        For ndx = 0 To referralUrlRows.Length - 1
            referralUrlRow = referralUrlRows(ndx)

            With referralUrlRow
                .NumberOfVisitors = .Associations.GetAssociatedDataItems((New Visitor).DataEntityItemType).GetLength(0)
            End With
        Next

        'And the transactions

        Dim transactionRows As DataEntityItem() = AnalysisDataSet.Transactions.GetAllDataItems()

        For ndx = 0 To transactionRows.Length - 1
            transactionRow = transactionRows(ndx)

            With transactionRow
                .NumberOfVisitors = .Associations.GetAssociatedDataItems((New Visitor).DataEntityItemType).GetLength(0)
            End With
        Next

    End Sub

    ''' <summary>
    ''' Find-or-create keyed by the status code as text; the new row's StatusId is that same text,
    ''' which PopulateStatusCodes converts back to a number.
    ''' </summary>
    Private Shared Function GetHttpStatusRow(ByVal AnalysisDataSet As AnalysisEntitySet, ByVal StatusId As Integer, ByVal CreateIfNotExists As Boolean) As EntityItems.HttpStatus

        Dim statusCodeItem As DataEntityItem

        statusCodeItem = AnalysisDataSet.HttpStatusCodes.FindItemByKeyValue(StatusId.ToString)

        If statusCodeItem Is Nothing AndAlso CreateIfNotExists Then
            statusCodeItem = New EntityItems.HttpStatus
            DirectCast(statusCodeItem, EntityItems.HttpStatus).StatusId = StatusId.ToString
            AnalysisDataSet.HttpStatusCodes.AddDataItem(statusCodeItem)
        End If

        If Not statusCodeItem Is Nothing Then
            Return DirectCast(statusCodeItem, EntityItems.HttpStatus)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' The key joins status code and URL index through HttpStatusUrlIndex.GenerateKeyValue, so one
    ''' URL answered with 200 and with 404 gets two rows.
    ''' </summary>
    Private Shared Function GetHttpStatusUrlIndexRow(ByVal AnalysisDataSet As AnalysisEntitySet, ByVal StatusId As Integer, _
                                                     ByVal UrlIndex As Integer, ByVal CreateIfNotExists As Boolean) _
                                                As EntityItems.HttpStatusUrlIndex

        Dim unsuccessfulHitItem As DataEntityItem
        unsuccessfulHitItem = AnalysisDataSet.HttpStatusUrlIndex.FindItemByKeyValue(EntityItems.HttpStatusUrlIndex.GenerateKeyValue(StatusId, UrlIndex))

        If unsuccessfulHitItem Is Nothing AndAlso CreateIfNotExists Then
            unsuccessfulHitItem = New EntityItems.HttpStatusUrlIndex

            DirectCast(unsuccessfulHitItem, EntityItems.HttpStatusUrlIndex).HttpStatusCode = StatusId
            DirectCast(unsuccessfulHitItem, EntityItems.HttpStatusUrlIndex).UrlIndex = UrlIndex

            AnalysisDataSet.HttpStatusUrlIndex.AddDataItem(unsuccessfulHitItem)
        End If

        If Not unsuccessfulHitItem Is Nothing Then
            Return DirectCast(unsuccessfulHitItem, EntityItems.HttpStatusUrlIndex)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Find-or-create keyed by browser name; Nothing comes back only when the name is missing and
    ''' creation is off.
    ''' </summary>
    Private Shared Function GetBrowserRow(ByVal Browsers As DataEntity, _
                                          ByVal BrowserName As String, _
                                          ByVal CreateIfNotExists As Boolean) As EntityItems.Browser

        Dim browserRow As DataEntityItem

        browserRow = Browsers.FindItemByKeyValue(BrowserName)
        If browserRow Is Nothing AndAlso CreateIfNotExists Then
            browserRow = New EntityItems.Browser
            DirectCast(browserRow, EntityItems.Browser).BrowserName = BrowserName
            Browsers.AddDataItem(browserRow)
        End If

        If browserRow Is Nothing Then
            Return Nothing
        Else
            Return DirectCast(browserRow, EntityItems.Browser)
        End If

    End Function

    ''' <summary>
    ''' Same pattern for operating systems, keyed by name.
    ''' </summary>
    Private Shared Function GetOperatingSystemRow(ByVal OperatingSystems As DataEntity, _
                                                  ByVal OperatingSystemName As String, _
                                                  ByVal CreateIfNotExists As Boolean) As EntityItems.OperatingSystem

        Dim operatingSystemRow As DataEntityItem

        operatingSystemRow = OperatingSystems.FindItemByKeyValue(OperatingSystemName)
        If operatingSystemRow Is Nothing AndAlso CreateIfNotExists Then
            operatingSystemRow = New EntityItems.OperatingSystem
            DirectCast(operatingSystemRow, EntityItems.OperatingSystem).OperatingSystemName = OperatingSystemName
            OperatingSystems.AddDataItem(operatingSystemRow)
        End If

        If Not operatingSystemRow Is Nothing Then
            Return DirectCast(operatingSystemRow, EntityItems.OperatingSystem)
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Same pattern for client addresses, keyed by the address text.
    ''' </summary>
    Private Shared Function GetIpAddressRow(ByVal IPAddresses As DataEntity, ByVal IpAddressValue As String, ByVal CreateIfNotExists As Boolean) As EntityItems.IPAddress
        Dim ipAddressItem As DataEntityItem

        ipAddressItem = IPAddresses.FindItemByKeyValue(IpAddressValue)
        If ipAddressItem Is Nothing AndAlso CreateIfNotExists Then
            ipAddressItem = New EntityItems.IPAddress
            DirectCast(ipAddressItem, EntityItems.IPAddress).IPAddress = IpAddressValue
            IPAddresses.AddDataItem(ipAddressItem)
        End If

        If ipAddressItem Is Nothing Then
            Return Nothing
        Else
            Return DirectCast(ipAddressItem, EntityItems.IPAddress)
        End If
    End Function

    ''' <summary>
    ''' Same pattern for referral URLs, keyed by the referrer with its query removed by
    ''' AnalyzeRecord.
    ''' </summary>
    Private Shared Function GetReferralUrlRow(ByVal AnalysisDataSet As AnalysisEntitySet, ByVal ReferralUrl As String, ByVal CreateIfNotExists As Boolean) As EntityItems.ReferralUrl
        Dim referralUrlItem As DataEntityItem

        referralUrlItem = AnalysisDataSet.ReferralUrls.FindItemByKeyValue(ReferralUrl)
        If referralUrlItem Is Nothing AndAlso CreateIfNotExists Then
            referralUrlItem = New EntityItems.ReferralUrl
            DirectCast(referralUrlItem, EntityItems.ReferralUrl).Url = ReferralUrl
            AnalysisDataSet.ReferralUrls.AddDataItem(referralUrlItem)
        End If

        If referralUrlItem Is Nothing Then
            Return Nothing
        Else
            Return DirectCast(referralUrlItem, EntityItems.ReferralUrl)
        End If

    End Function

    ''' <summary>
    ''' The key comes from DateHour.GenerateKeyFromDateAndHour, so lookup and creation agree on the
    ''' same date and hour.
    ''' </summary>
    Private Shared Function GetDateHourRow(ByVal AnalysisDataSet As AnalysisEntitySet, ByVal HitDate As Date, ByVal HourOfDay As Integer, ByVal CreateIfNotExists As Boolean) As EntityItems.DateHour

        Dim dateHourItem As DataEntityItem

        dateHourItem = AnalysisDataSet.DateHour.FindItemByKeyValue(EntityItems.DateHour.GenerateKeyFromDateAndHour(HitDate, HourOfDay))

        If dateHourItem Is Nothing AndAlso CreateIfNotExists Then
            dateHourItem = New EntityItems.DateHour
            DirectCast(dateHourItem, EntityItems.DateHour).Date = HitDate
            DirectCast(dateHourItem, EntityItems.DateHour).Hour = HourOfDay
            AnalysisDataSet.DateHour.AddDataItem(dateHourItem)
        End If

        If dateHourItem Is Nothing Then
            Return Nothing
        Else
            Return DirectCast(dateHourItem, EntityItems.DateHour)
        End If
    End Function

    ''' <summary>
    ''' Fills the summary DataSet from a finished AnalysisEntitySet in fourteen fixed steps, testing
    ''' the cancel flag before each step after the first and once more before the final progress
    ''' report.
    ''' </summary>
    Public Shared Function PopulateOverallAnalysisDataset(ByVal AnalysisDataSet As AnalysisEntitySet, ByVal Prj As Project) As DataSet
        Dim steps As Integer = 14 'total number of tasks
        Dim stepRatio As Integer = 0

        ' Every step writes to this dataset by table name, so each name used below must exist in
        ' GeneralStatisticsDataSet.
        Dim s As GeneralStatisticsDataSet = New GeneralStatisticsDataSet

        ' Same detach-then-attach as in AnalyzeProject, so the handler stays attached once.
        RemoveHandler WebLogAnalyzer.Types.Events.FormControlEvents.ActionCancelled, AddressOf CancelActionHandler
        AddHandler WebLogAnalyzer.Types.Events.FormControlEvents.ActionCancelled, AddressOf CancelActionHandler

        ProgressEvents.ReportProgress("Summarizing data...", 0)

        PopulateSummaryStatistics(AnalysisDataSet, s, Prj)
        ' CInt(100 / 14) rounds 7.14 to 7, so after all fourteen steps the progress stands at 98.
        stepRatio += CInt(100 / steps)
        ProgressEvents.ReportProgress("Summarizing data...", stepRatio)

        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateTopWebPages(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateTopTransactions(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateTopOperatingSystems(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateTopWebBrowsers(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateDailyActivity(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateActivityByDayOfWeek(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateActivityByHourOfTheDay(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateMostRequestedImages(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateMostRequestedOtherFiles(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateStatusCodes(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateTopErrorHits(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateTopReferralUrls(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            PopulateTopReferralDomains(AnalysisDataSet, s, Prj)
            stepRatio += CInt(100 / steps)
            ProgressEvents.ReportProgress("Summarizing data...", stepRatio)
        End If
        If _actionCanceled Then
            Throw New ActionCanceledException
        Else
            ' Reported explicitly because the step increments stop at 98.
            ProgressEvents.ReportProgress("Summarizing data...", 100)
        End If


        Return s
    End Function

    ''' <summary>
    ''' Fills one top-resources table for pages, images or other files. The report definition is
    ''' chosen by the resource type; URL rows are read in descending hit order, only those whose
    ''' ResourceType equals the requested type are kept, and their hits are summed as the base for
    ''' percentages. Rank counts every kept row, including rows the minimum-percent test leaves out.
    ''' </summary>
    Private Shared Sub PopulateTopResourceTypes(ByVal AnalysisDataSet As AnalysisEntitySet, _
                                                 ByRef Table As DataTable, _
                                                 ByVal Prj As Project, _
                                                 ByVal ResourceType As String, _
                                                 ByVal ShowTopN As Integer)
        Dim rank As Integer = 1

        Dim rd As ReportDefinition = Nothing

        Select Case ResourceType
            Case Enumerations.FileTypeEnum.Web_Page.ToString
                rd = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopWebPages")
            Case Enumerations.FileTypeEnum.Image.ToString
                rd = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportMostRequestedImages")
            Case Enumerations.FileTypeEnum.Other.ToString
                rd = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportMostRequestedFiles")
        End Select

        ' Nothing is filled when there is no report definition for this type or the report is
        ' switched off.
        If rd Is Nothing OrElse rd.ShowReport = False Then
            Exit Sub
        End If

        Dim hitCount As Integer = 0

        Dim projectBandwidth As Long = 0
        Dim visitorCount As Integer = 0
        Dim avgBytes As Integer = 0
        Dim avgServeSpeed As Integer = 0
        Dim totalHits As Integer = 0
        Dim totalPageViews As Integer = 0
        Dim hitCounter As Integer = 0

        Dim visitorList As New ArrayList

        ' Sorting by NumberOfHits descending puts the largest first, which the Top N modes rely on
        ' when they stop early.
        For Each up As URL In AnalysisDataSet.URLs.GetAllDataItems("NumberOfHits:DESC")

            If String.Compare(up.ResourceType, ResourceType, True) = 0 Then
                totalHits += CInt(up.NumberOfHits)
                visitorList.Add(up)
            End If
        Next

        Dim topWebPage As URL

        For Each topWebPage In visitorList

            hitCount = CInt(topWebPage.NumberOfHits)
            totalPageViews += CInt(topWebPage.NumberOfHits)

            ' Bandwidth here is per URL, both directions together, and avgBytes divides it by the
            ' hit count. Example: 30,000 bytes over 12 hits gives 2,500.
            projectBandwidth = topWebPage.ServerToClientBytes + topWebPage.ClientToServerBytes

            ' Number of visitors linked to this URL row.
            visitorCount = topWebPage.Associations.GetAssociatedDataItems((New EntityItems.Visitor).DataEntityItemType).GetLength(0)

            If hitCount > 0 Then
                avgBytes = CInt(projectBandwidth / hitCount)
                avgServeSpeed = CInt(topWebPage.TimeTaken.Average)
            End If

            Select Case rd.SelectedOptions.TypeOfThreshold
                Case ThresholdType.Minimum_Percent_Of_Total
                    ' Keeps a row whose share of the type's hits reaches the threshold, without
                    ' stopping. Example: total 200, threshold 5: a URL with 12 hits (6%) is kept,
                    ' one with 8 (4%) is not. Integer / Integer in VB gives a Double, so nothing
                    ' is truncated.
                    If hitCount / totalHits * 100 >= rd.SelectedOptions.ThresholdValue Then
                        Table.Rows.Add(GetArray(topWebPage.UriStem, hitCount, visitorCount, avgBytes, rank, avgServeSpeed))
                    End If
                Case ThresholdType.Top_N_Percent
                    ' Adds the row, then stops once the running share, rounded, reaches the
                    ' threshold. Example: total 200, hits 120, 50, 30, threshold 80: 60% after the
                    ' first row and 85% after the second, so two rows.
                    Table.Rows.Add(GetArray(topWebPage.UriStem, hitCount, visitorCount, avgBytes, rank, avgServeSpeed))
                    If Math.Round(totalPageViews / totalHits * 100, 0) >= rd.SelectedOptions.ThresholdValue Then Exit For

                Case ThresholdType.Top_N_Values
                    ' Adds the row and stops when rank reaches the threshold, so a threshold of 3
                    ' gives three rows.
                    Table.Rows.Add(GetArray(topWebPage.UriStem, hitCount, visitorCount, avgBytes, rank, avgServeSpeed))
                    If rank >= rd.SelectedOptions.ThresholdValue Then Exit For
                Case Else
                    ' Any other threshold type lists every row of the type.
                    Table.Rows.Add(GetArray(topWebPage.UriStem, hitCount, visitorCount, avgBytes, rank, avgServeSpeed))
            End Select

            rank += 1
        Next

    End Sub

    ''' <summary>
    ''' Web pages go to TopPageViews under the "ReportTopWebPages" definition.
    ''' </summary>
    Private Shared Sub PopulateTopWebPages(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        PopulateTopResourceTypes(AnalysisDataSet, _
                                 s.Tables("TopPageViews"), _
                                 Prj, _
                                 Enumerations.FileTypeEnum.Web_Page.ToString(), _
                                 Prj.ReportOptions.ShowTopNWebPages)
    End Sub

    ''' <summary>
    ''' Lists transactions by descending occurrence count. Percent tests use the sum of all
    ''' occurrences; each row shows hits and page views per occurrence and the average span both as
    ''' a TimeSpan and as hh:mm:ss text.
    ''' </summary>
    Private Shared Sub PopulateTopTransactions(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        Dim transactionSet As DataEntityItem() = AnalysisDataSet.Transactions.GetAllDataItems("NumberOfTransactions:DESC")
        Dim rank As Integer = 1

        Dim totalTransactionCount As ULong = 0

        If Not transactionSet Is Nothing Then

            Dim p As Transaction
            For Each p In transactionSet
                totalTransactionCount += p.NumberOfTransactions
            Next

            Dim rd As ReportDefinition

            rd = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopTransactions")

            Dim totalHits As ULong = 0

            For Each transactionItem As Transaction In transactionSet
                Dim totalHitCount As UInteger = CUInt(transactionItem.NumberOfHits)
                Dim visitorCount As ULong = transactionItem.NumberOfVisitors

                Dim includeRecord As Boolean = False
                Dim finish As Boolean = False

                ' Running sum of occurrences so far, used by the Top N Percent stop test. Example:
                ' total 40, counts 20, 12, 8, threshold 75: 50% then 80%, stopping after two rows.
                totalHits += transactionItem.NumberOfTransactions

                Select Case rd.SelectedOptions.TypeOfThreshold
                    Case ThresholdType.Minimum_Percent_Of_Total
                        ' ULong divided by ULong with / gives a Double, so small shares are not
                        ' lost.
                        If transactionItem.NumberOfTransactions / totalTransactionCount * 100 >= rd.SelectedOptions.ThresholdValue Then
                            includeRecord = True
                        End If
                    Case ThresholdType.Top_N_Percent
                        includeRecord = True
                        If Math.Round(totalHits / totalTransactionCount * 100, 0) >= rd.SelectedOptions.ThresholdValue Then finish = True

                    Case ThresholdType.Top_N_Values
                        includeRecord = True
                        If rank >= rd.SelectedOptions.ThresholdValue Then finish = True
                    Case Else
                        includeRecord = True
                End Select

                If includeRecord Then
                    Dim avgTransactionTime As TimeSpan
                    Dim avgTransactionString As String

                    ' Average span is the summed span divided by the occurrences. Example: 90
                    ' minutes over 4 occurrences gives 22 minutes 30 seconds, shown as "00:22:30".
                    avgTransactionTime = New TimeSpan(CLng(transactionItem.TransactionTimeSpan.Ticks / transactionItem.NumberOfTransactions))
                    avgTransactionString = FormatLeftPad(avgTransactionTime.Hours, "0"c, 2) & ":" & _
                                           FormatLeftPad(avgTransactionTime.Minutes, "0"c, 2) & ":" & _
                                           FormatLeftPad(avgTransactionTime.Seconds, "0"c, 2)

                    ' Values go in column order: name, occurrences, hits per occurrence, page
                    ' views per occurrence, visitors, average span, its text, rank. GetRatio gives
                    ' 0 for a zero occurrence count.
                    s.Tables("TopTransactions").Rows.Add(GetArray(transactionItem.TransactionName, _
                                                                  transactionItem.NumberOfTransactions, _
                                                                  GetRatio(totalHitCount, transactionItem.NumberOfTransactions), _
                                                                  GetRatio(transactionItem.NumberOfPageViews, transactionItem.NumberOfTransactions), _
                                                                  visitorCount, _
                                                                  New TimeSpan(CLng(transactionItem.TransactionTimeSpan.Ticks / transactionItem.NumberOfTransactions)), _
                                                                  avgTransactionString, _
                                                                  rank))

                End If

                ' Rank grows for every row read, including rows the minimum-percent test skips, so
                ' ranks show position in the sorted list.
                If finish Then Exit For
                rank += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes TotalPositions pad characters, appends the value, and keeps the last TotalPositions
    ''' characters. Example: 7 with '0' and 2 gives "007", then "07". A longer value is cut from the
    ''' left: 123 with 2 gives "23". A width below 1 returns the plain value.
    ''' </summary>
    Private Shared Function FormatLeftPad(ByVal Value As Double, ByVal PadChar As Char, ByVal TotalPositions As Integer) As String

        If TotalPositions < 1 Then
            Return Value.ToString
        End If

        Dim s As StringBuilder = New StringBuilder

        s.Append(PadChar, TotalPositions)
        s.Append(Value.ToString)

        Return s.ToString.Substring(s.Length - TotalPositions, TotalPositions)
    End Function

    ''' <summary>
    ''' Reads referral URLs in descending visitor order, while the total, the percent tests and the
    ''' shown hit count use hits. Columns are URL, hits, visitors and rank.
    ''' </summary>
    Private Shared Sub PopulateTopReferralUrls(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)


        Dim referralUrls As DataEntityItem() = AnalysisDataSet.ReferralUrls.GetAllDataItems("NumberOfVisitors:DESC")
        Dim rank As Integer = 1
        Dim totalReferralUrls As ULong = 0
        If Not referralUrls Is Nothing Then

            Dim r As ReferralUrl

            For Each r In referralUrls
                ' Total referral hits, the denominator of both percent modes.
                totalReferralUrls += r.NumberOfHits
            Next

            Dim totalHits As ULong = 0


            Dim rd As ReportDefinition

            rd = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopReferralURLs")

            For Each referralItem As ReferralUrl In referralUrls
                Dim referralUrlValue As String = referralItem.Url
                Dim hitCount As UInteger = CUInt(referralItem.NumberOfHits)
                Dim visitorCount As ULong = referralItem.NumberOfVisitors

                Dim includeRecord As Boolean = False
                Dim finish As Boolean = False


                totalHits += referralItem.NumberOfHits


                Select Case rd.SelectedOptions.TypeOfThreshold
                    Case ThresholdType.Minimum_Percent_Of_Total
                        If referralItem.NumberOfHits / totalReferralUrls * 100 >= rd.SelectedOptions.ThresholdValue Then
                            includeRecord = True
                        End If
                    Case ThresholdType.Top_N_Percent
                        includeRecord = True
                        If Math.Round(totalHits / totalReferralUrls * 100, 0) >= rd.SelectedOptions.ThresholdValue Then finish = True

                    Case ThresholdType.Top_N_Values
                        includeRecord = True
                        If rank >= rd.SelectedOptions.ThresholdValue Then finish = True
                    Case Else
                        includeRecord = True
                End Select

                If includeRecord Then
                    s.Tables("TopReferralURLs").Rows.Add(GetArray(referralUrlValue, hitCount, visitorCount, rank))
                End If

                If finish Then Exit For
                rank += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds one ReferralDomain row per host by merging referral URLs, then lists the domains by
    ''' descending hits with the same threshold modes as the other tables. Domain rows are added to
    ''' AnalysisDataSet.ReferralDomains, and the listing pass reads them back from that set.
    ''' </summary>
    Private Shared Sub PopulateTopReferralDomains(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        Dim totalVisitors As Double = CDbl(AnalysisDataSet.Visitors.Count)


        Dim referralUrls As DataEntityItem() = AnalysisDataSet.ReferralUrls.GetAllDataItems("Url:ASC")
        Dim rank As Integer = 1
        Dim totalReferralUrls As ULong = 0
        If Not referralUrls Is Nothing AndAlso referralUrls.GetLength(0) > 0 Then

            Dim currDomain As String = Nothing
            Dim totalHits As ULong = 0

            Dim visitorList As New ArrayList
            Dim domainRow As Analysis.EntityItems.ReferralDomain
            Dim domain As String
            Dim rd As ReportDefinition


            ' Grouping depends on the sort by domain below, because a domain row is closed only when
            ' the domain changes from one item to the next. Referral URLs of the same domain
            ' must therefore be next to each other.
            Dim domainKeys(referralUrls.GetUpperBound(0)) As String
            ' Each key is the lower-cased host of the URL at the same index, so hosts differing
            ' only in case fall into one domain.
            For keyNdx As Integer = 0 To referralUrls.GetUpperBound(0)
                domainKeys(keyNdx) = DataUtil.GetSafeString(GetDomainFromUrl(DirectCast(referralUrls(keyNdx), ReferralUrl).Url)).ToLower
            Next
            ' Array.Sort with two arrays reorders referralUrls in step with domainKeys.
            Array.Sort(domainKeys, referralUrls)

            For Each referralUrlItem As ReferralUrl In referralUrls

                domain = DataUtil.GetSafeString(GetDomainFromUrl(referralUrlItem.Url)).ToLower

                ' A change of host closes the previous domain: its hit sum and the number of
                ' distinct visitors collected so far are written, and the accumulators reset.
                ' Example: sorted hosts alpha, alpha, beta give one alpha row holding the hits of
                ' the first two URLs.
                If Not currDomain Is Nothing AndAlso Not currDomain.Equals(domain) Then
                    domainRow = New EntityItems.ReferralDomain

                    domainRow.Domain = currDomain
                    domainRow.NumberOfHits = totalHits
                    domainRow.NumberOfVisitors = CULng(visitorList.Count)

                    AnalysisDataSet.ReferralDomains.AddDataItem(domainRow)

                    rank += 1

                    visitorList = New ArrayList
                    totalHits = 0


                End If
                currDomain = domain
                totalHits += referralUrlItem.NumberOfHits
                totalReferralUrls += referralUrlItem.NumberOfHits
                ' Adds this URL's visitors to the domain's list, each visitor index once, so a
                ' visitor referred by two URLs of one host counts once.
                UpdateOtherVisitorList(visitorList, referralUrlItem.Associations.GetAssociatedDataItems(AssociationTypes.Visitor))

            Next


            ' The loop closes a domain only when the host changes, so the last domain is written
            ' here.
            domainRow = New EntityItems.ReferralDomain
            domainRow.Domain = currDomain
            domainRow.NumberOfHits = totalHits
            domainRow.NumberOfVisitors = CULng(visitorList.Count)

            AnalysisDataSet.ReferralDomains.AddDataItem(domainRow)

            ' Rank restarts at 1 for the listing pass.
            rank = 1

            rd = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopReferralDomains")

            Dim referralDomains As DataEntityItem() = AnalysisDataSet.ReferralDomains.GetAllDataItems("NumberOfHits:DESC")

            Dim finish As Boolean
            Dim includeRecord As Boolean
            Dim cumulativeHits As ULong = 0

            For Each domainEntity As EntityItems.ReferralDomain In referralDomains
                finish = False
                includeRecord = False

                ' Running total for Top N Percent, measured against totalReferralUrls, the hit sum
                ' of all referral URLs.
                cumulativeHits += domainEntity.NumberOfHits

                Select Case rd.SelectedOptions.TypeOfThreshold
                    Case ThresholdType.Minimum_Percent_Of_Total
                        If domainEntity.NumberOfHits / totalReferralUrls * 100 >= rd.SelectedOptions.ThresholdValue Then
                            includeRecord = True
                        End If
                    Case ThresholdType.Top_N_Percent
                        includeRecord = True
                        If Math.Round(cumulativeHits / totalReferralUrls * 100, 0) >= rd.SelectedOptions.ThresholdValue Then finish = True

                    Case ThresholdType.Top_N_Values
                        includeRecord = True
                        If rank >= rd.SelectedOptions.ThresholdValue Then finish = True
                    Case Else
                        includeRecord = True
                End Select

                If includeRecord Then
                    s.Tables("TopReferralDomains").Rows.Add(GetArray(domainEntity.Domain, domainEntity.NumberOfHits, domainEntity.NumberOfVisitors, rank))
                End If

                If finish Then Exit For
                rank += 1
            Next

        End If
    End Sub

    Private Shared Function GetDomainFromUrl(ByVal Url As String) As String
        Dim domain As String = String.Empty
        Dim ndx As Integer
        Dim ndx2 As Integer

        If Url Is Nothing Then
            Return Url
        End If

        ndx = Url.IndexOf("//")
        ndx2 = -1

        If ndx > -1 Then
            domain = Url.Substring(ndx + 2)
        Else
            domain = Url
        End If

        ndx2 = domain.IndexOf("/")

        If ndx2 > -1 Then
            domain = domain.Substring(0, ndx2)
        End If

        Return domain
    End Function

    ''' <summary>
    ''' Lists operating systems by the visitor count read from each row's visitor links; rows that
    ''' fail the threshold, and rows with no name, are merged into one "Others" row. Percent columns
    ''' use the number of visitor rows in the set.
    ''' </summary>
    Private Shared Sub PopulateTopOperatingSystems(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        Dim totalVisitors As Double = CDbl(AnalysisDataSet.Visitors.Count)


        Dim operatingSystems As DataEntityItem() = AnalysisDataSet.OperatingSystems.GetAllDataItems("NumberOfVisitors:DESC")
        Dim osItem As EntityItems.OperatingSystem
        Dim rank As Integer = 1
        Dim othersList As New ArrayList
        Dim totalHits As Integer = 0
        Dim runningHits As Integer = 0
        Dim visitorCount As Integer = 0
        Dim percentage As Integer = 0

        Dim includeRecord As Boolean
        Dim os As EntityItems.OperatingSystem
        Dim rd As ReportDefinition

        rd = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopOperatingSystems")

        'If rd is nothing or show report is turned off, we don't need to do anything
        If rd Is Nothing OrElse rd.ShowReport = False Then
            Exit Sub
        End If
   
        If Not operatingSystems Is Nothing Then

            For Each osItem In operatingSystems
                ' totalHits is the sum of linked visitors over all systems; the Top N Percent test
                ' divides the running sum by it.
                totalHits += DirectCast(osItem, DataEntityItem).Associations.GetAssociatedDataItems((New EntityItems.Visitor).DataEntityItemType).GetLength(0)
            Next

            For Each os In operatingSystems
                Dim operatingSystemName As String = os.OperatingSystemName
                visitorCount = DirectCast(os, DataEntityItem).Associations.GetAssociatedDataItems((New EntityItems.Visitor).DataEntityItemType).GetLength(0)


                percentage = 0
                If totalVisitors > 0 Then
                    ' Share of all visitors, rounded. Example: 30 of 120 gives 25.
                    percentage = CInt(visitorCount / totalVisitors * 100)
                End If

                ' Note how total visitors property of the os entity is ignored

                runningHits += visitorCount

                includeRecord = False

                If String.IsNullOrEmpty(operatingSystemName) Then
                    includeRecord = False
                Else
                    ' The limit is rd.ThresholdValue. Minimum percent keeps rows at or above it;
                    ' Top N Percent keeps rows while the running share stays at or below it; Top N
                    ' Values keeps ranks up to it; any other type keeps none. Example with Top N
                    ' Percent 80 and visitors 50, 30, 15, 5 of 100: running 50 and 80 are kept, 95
                    ' and 100 go to Others.
                    Select Case rd.SelectedOptions.TypeOfThreshold
                        Case ThresholdType.Minimum_Percent_Of_Total
                            If totalVisitors > 0 Then
                                If visitorCount / totalVisitors * 100 >= rd.ThresholdValue Then
                                    includeRecord = True
                                End If
                            End If
                        Case ThresholdType.Top_N_Percent
                            If totalHits > 0 Then
                                If runningHits / totalHits * 100 <= rd.ThresholdValue Then
                                    includeRecord = True
                                End If
                            End If
                        Case ThresholdType.Top_N_Values
                            includeRecord = (rank <= rd.ThresholdValue)
                    End Select
                End If


                ' Rank grows only for kept rows, so kept rows are numbered 1, 2, 3 and Others
                ' takes the next number.
                If includeRecord Then
                    s.Tables("TopOperatingSystems").Rows.Add(GetArray(operatingSystemName, visitorCount, percentage, rank))
                    rank += 1
                Else
                    ' Others collects each visitor index once, so a visitor linked to two merged
                    ' systems counts once.
                    UpdateOperatingSystemOtherVisitorList(othersList, DirectCast(os, DataEntityItem).Associations.GetAssociatedDataItems(New EntityItems.Visitor().DataEntityItemType))
                End If

            Next

            If (othersList.Count > 0) Then
                Dim avgPercent As Integer = 0

                If totalVisitors > 0 Then
                    ' Others' share of all visitors. Example: 20 distinct visitors out of 100
                    ' gives 20 and, after two kept rows, rank 3.
                    avgPercent = CInt((othersList.Count / totalVisitors) * 100)
                End If

                s.Tables("TopOperatingSystems").Rows.Add(GetArray("Others", _
                                                          othersList.Count, _
                                                          avgPercent, _
                                                          rank))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same scheme as operating systems, but counts come from each browser's NumberOfVisitors set
    ''' by UpdateVisitorCounts, and includeRecord starts True, so a threshold type not listed keeps
    ''' every named browser. Blank names go to Others.
    ''' </summary>
    Private Shared Sub PopulateTopWebBrowsers(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        Dim totalVisitors As Double = CDbl(AnalysisDataSet.Visitors.Count)

        Dim webBrowsers As DataEntityItem() = AnalysisDataSet.Browsers.GetAllDataItems("NumberOfVisitors:DESC")
        Dim browserItem As EntityItems.Browser
        Dim rank As Integer = 1
        Dim othersList As New ArrayList
        Dim totalHits As Integer = 0
        Dim runningHits As Integer = 0
        Dim visitorCount As Integer = 0
        Dim percentage As Integer = 0

        Dim includeRecord As Boolean
        Dim browserEntity As EntityItems.Browser
        Dim rd As ReportDefinition

        rd = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopWebBrowsers")

        'If rd is nothing or show report is turned off, we don't need to do anything
        If rd Is Nothing OrElse rd.ShowReport = False Then
            Exit Sub
        End If

        If Not webBrowsers Is Nothing Then

            For Each browserItem In webBrowsers
                ' Sum of visitor counts over all browsers, the base for Top N Percent.
                totalHits += browserItem.NumberOfVisitors
            Next

            For Each browserEntity In webBrowsers
                Dim browserName As String = browserEntity.BrowserName

                visitorCount = CInt(browserEntity.NumberOfVisitors)
                percentage = 0
                runningHits += visitorCount

                If totalVisitors > 0 Then
                    percentage = CInt(visitorCount / totalVisitors * 100)
                End If


                includeRecord = True

                If browserName Is Nothing OrElse browserName.Trim.Equals(String.Empty) Then
                    includeRecord = False
                Else
                    Select Case rd.SelectedOptions.TypeOfThreshold
                        Case ThresholdType.Minimum_Percent_Of_Total
                            includeRecord = (totalVisitors > 0 AndAlso visitorCount / totalVisitors * 100 >= rd.ThresholdValue)
                        Case ThresholdType.Top_N_Percent
                            ' Kept while the running share stays at or below the limit. Example:
                            ' limit 80, counts 60, 20, 20 of 100: running 60 and 80 are kept, 100
                            ' goes to Others.
                            includeRecord = (totalHits > 0 AndAlso runningHits / totalHits * 100 <= rd.ThresholdValue)
                        Case ThresholdType.Top_N_Values
                            includeRecord = (rank <= rd.ThresholdValue)
                    End Select
                End If

                If includeRecord Then
                    s.Tables("TopBrowsers").Rows.Add(GetArray(browserName, visitorCount, percentage, rank))
                    rank += 1
                Else
                    UpdateOtherVisitorList(othersList, browserEntity.Associations.GetAssociatedDataItems(New EntityItems.Visitor().DataEntityItemType))
                End If

            Next

            If (othersList.Count > 0) Then

                Dim avgPercent As Integer = 0

                If totalVisitors > 0 Then
                    avgPercent = CInt((othersList.Count / totalVisitors) * 100)
                End If

                s.Tables("TopBrowsers").Rows.Add(GetArray("Others", _
                                                          othersList.Count, _
                                                          avgPercent, _
                                                          rank))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Adds the Index of each visitor row not yet in the list; a Nothing list or array does
    ''' nothing. Contains scans the list, so the cost grows with list size times row count.
    ''' </summary>
    Private Shared Sub UpdateOtherVisitorList(ByRef VisitorIds As ArrayList, ByVal Rows As DataEntityItem())
        If Not VisitorIds Is Nothing AndAlso Not Rows Is Nothing Then
            Dim row As EntityItems.Visitor
            For Each row In Rows

                If Not VisitorIds.Contains(DirectCast(row, DataEntityItem).Index) Then
                    VisitorIds.Add(DirectCast(row, DataEntityItem).Index)
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Same as UpdateOtherVisitorList, used for the operating system Others row.
    ''' </summary>
    Private Shared Sub UpdateOperatingSystemOtherVisitorList(ByRef VisitorIds As ArrayList, ByVal Rows As DataEntityItem())
        If Not VisitorIds Is Nothing AndAlso Not Rows Is Nothing Then
            Dim row As EntityItems.Visitor
            For Each row In Rows

                If Not VisitorIds.Contains(DirectCast(row, DataEntityItem).Index) Then
                    VisitorIds.Add(DirectCast(row, DataEntityItem).Index)
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Same as UpdateOtherVisitorList, used to collect distinct visitors per day and per time slot.
    ''' </summary>
    Private Shared Sub UpdateDateHourVisitorList(ByRef VisitorIds As ArrayList, ByVal Rows As DataEntityItem())
        If Not VisitorIds Is Nothing AndAlso Not Rows Is Nothing Then
            Dim row As EntityItems.Visitor

            For Each row In Rows
                If Not VisitorIds.Contains(DirectCast(row, DataEntityItem).Index) Then
                    VisitorIds.Add(DirectCast(row, DataEntityItem).Index)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes one row per calendar date: hits, page views, distinct visitors, bandwidth in both
    ''' directions, and a rank counting days from 1. Date-hour rows come sorted by date, so all
    ''' hours of a day are adjacent; a change of date writes the day just finished and resets the
    ''' sums.
    ''' </summary>
    Private Shared Sub PopulateDailyActivity(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)


        Dim lastDate As Date = Date.MinValue
        Dim dateHourItems As DataEntityItem() = AnalysisDataSet.DateHour.GetAllDataItems("Date:ASC")
        Dim projectBandwidth As Long = 0
        Dim hitCount As Integer = 0
        Dim pageViews As Integer = 0
        Dim visitorCount As Integer = 0
        Dim uniqueVisitorsToday As New ArrayList
        Dim rank As Integer = 1


        For Each dateHourItem As DataEntityItem In dateHourItems

            With DirectCast(dateHourItem, DateHour)

                If lastDate = Date.MinValue Then
                    lastDate = .Date.Date
                ElseIf Not lastDate = .Date.Date Then
                    ' The row carries lastDate, the day being closed, not the date of the current
                    ' item.
                    s.Tables("DailyActivity").Rows.Add(GetArray(lastDate.Date, hitCount, pageViews, uniqueVisitorsToday.Count, projectBandwidth, rank))
                    rank += 1

                    hitCount = 0
                    pageViews = 0
                    projectBandwidth = 0
                    uniqueVisitorsToday.Clear()

                End If

                hitCount += .NumberOfHits
                pageViews += .NumberOfPageViews
                projectBandwidth += .ClientToServerBytes + .ServerToClientBytes

                UpdateDateHourVisitorList(uniqueVisitorsToday, dateHourItem.Associations.GetAssociatedDataItems((New EntityItems.Visitor).DataEntityItemType))
                lastDate = .Date.Date

            End With

        Next
        ' The last day has no following date to close it, so it is written here; an empty set
        ' writes nothing.
        If lastDate <> Date.MinValue Then s.Tables("DailyActivity").Rows.Add(GetArray(lastDate, hitCount, pageViews, uniqueVisitorsToday.Count, projectBandwidth, rank))


    End Sub

    ''' <summary>
    ''' For each weekday, Sunday to Saturday, averages the date-hour rows falling on it over the
    ''' number of distinct dates with that weekday. Example: two Mondays with 300 and 100 hits give
    ''' 200. The last column is the weekday number, 0 for Sunday up to 6 for Saturday.
    ''' </summary>
    Private Shared Sub PopulateActivityByDayOfWeek(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        Dim dateHourItems As DataEntityItem()
        Dim hitCount As ULong = 0
        Dim pageCount As Integer = 0
        Dim projectBandwidth As Long = 0
        Dim visitorCount As Integer = 0
        Dim dayCount As Integer = 0
        Dim uniqueVisitorsToday As New ArrayList

        dateHourItems = AnalysisDataSet.DateHour.GetAllDataItems("Date:ASC;DayOfWeek:ASC")

        For dw As DayOfWeek = DayOfWeek.Sunday To DayOfWeek.Saturday
            hitCount = 0
            pageCount = 0
            projectBandwidth = 0
            visitorCount = 0
            dayCount = 0
            uniqueVisitorsToday.Clear()

            Dim tempDate As Date = Date.MinValue

            For Each dateHourItem As DataEntityItem In dateHourItems

                If DirectCast(dateHourItem, DateHour).DayOfWeek = dw Then
                    ' A new date is counted each time the date differs from the previous matching
                    ' row; this relies on rows of one date being adjacent, which the date sort
                    ' gives.
                    If Not tempDate.Equals(DirectCast(dateHourItem, DateHour).Date) Then
                        dayCount += 1
                        tempDate = DirectCast(dateHourItem, DateHour).Date
                    End If

                    hitCount += DirectCast(dateHourItem, DateHour).NumberOfHits
                    pageCount += CInt(DirectCast(dateHourItem, DateHour).NumberOfPageViews)
                    projectBandwidth += CLng(DirectCast(dateHourItem, DateHour).ClientToServerBytes + DirectCast(dateHourItem, DateHour).ServerToClientBytes)

                    Dim visitorRows As DataEntityItem() = DirectCast(dateHourItem, DateHour).Associations.GetAssociatedDataItems((New EntityItems.Visitor).DataEntityItemType)

                    UpdateDateHourVisitorList(uniqueVisitorsToday, visitorRows)
                    ' The visitor figure adds the linked visitors of each hour row, so a visitor
                    ' seen in three hours of one day adds three.
                    visitorCount += visitorRows.GetLength(0)
                End If
            Next

            ' A weekday with no rows gets divisor 1, so its averages come out as zero.
            If dayCount = 0 Then dayCount = 1

            s.Tables("DayOfWeekActivity").Rows.Add(GetArray(dw.ToString, (hitCount / dayCount), pageCount / dayCount, visitorCount / dayCount, (projectBandwidth / dayCount), CInt(dw)))
        Next

    End Sub

    ''' <summary>
    ''' For each hour 0 to 23, averages the date-hour rows with that hour over the number of such
    ''' rows; each row is one date, so this is the mean over the days that had a hit in that hour.
    ''' Example: hour 14 on three dates with 30, 60 and 90 hits gives 60. The last column runs 1 to
    ''' 24.
    ''' </summary>
    Private Shared Sub PopulateActivityByHourOfTheDay(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        Dim pageCount As Integer = 0
        Dim hitCount As Integer = 0
        Dim projectBandwidth As Long = 0
        Dim visitorCount As Integer = 0
        Dim dayCount As Integer = 0
        Dim uniqueVisitorsToday As New ArrayList

        Dim dateHourItems As DataEntityItem()

        dateHourItems = AnalysisDataSet.DateHour.GetAllDataItems("Hour:ASC")

        For hr As Integer = 0 To 23

            pageCount = 0
            hitCount = 0
            projectBandwidth = 0
            visitorCount = 0
            dayCount = 0
            uniqueVisitorsToday.Clear()

            'Filter by hour
            For Each dateHourItem As DataEntityItem In dateHourItems
                If DirectCast(dateHourItem, DateHour).Hour = hr Then
                    hitCount += DirectCast(dateHourItem, DateHour).NumberOfHits
                    pageCount += CInt(DirectCast(dateHourItem, DateHour).NumberOfPageViews)
                    projectBandwidth += CLng(DirectCast(dateHourItem, DateHour).ClientToServerBytes + DirectCast(dateHourItem, DateHour).ServerToClientBytes)

                    Dim visitorRows As DataEntityItem() = DirectCast(dateHourItem, DateHour).Associations.GetAssociatedDataItems((New EntityItems.Visitor).DataEntityItemType)

                    UpdateDateHourVisitorList(uniqueVisitorsToday, visitorRows)
                    visitorCount += visitorRows.GetLength(0)
                    dayCount += 1

                End If
            Next

            ' An hour with no rows gets divisor 1, so its averages come out as zero.
            If dayCount = 0 Then dayCount = 1
            s.Tables("HourlyActivity").Rows.Add(GetArray(hr, (hitCount / dayCount), pageCount / dayCount, visitorCount / dayCount, projectBandwidth / dayCount, hr + 1))
        Next

    End Sub

    ''' <summary>
    ''' Images go to TopImagesRequested under the "ReportMostRequestedImages" definition.
    ''' </summary>
    Private Shared Sub PopulateMostRequestedImages(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        PopulateTopResourceTypes(AnalysisDataSet, _
                                 s.Tables("TopImagesRequested"), _
                                 Prj, _
                                 Enumerations.FileTypeEnum.Image.ToString(), _
                                 Prj.ReportOptions.ShowTopNWebPages)

    End Sub

    ''' <summary>
    ''' Other files go to TopOtherFilesRequested under the "ReportMostRequestedFiles" definition.
    ''' </summary>
    Private Shared Sub PopulateMostRequestedOtherFiles(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        PopulateTopResourceTypes(AnalysisDataSet, _
                                 s.Tables("TopOtherFilesRequested"), _
                                 Prj, _
                                 Enumerations.FileTypeEnum.Other.ToString(), _
                                 Prj.ReportOptions.ShowTopNWebPages)

    End Sub

    ''' <summary>
    ''' One StatusCodes row per status in descending hit order, with the code, its description from
    ''' the HttpRequestStatus enum or "Undefined" when the enum has none, and the hit count.
    ''' </summary>
    Private Shared Sub PopulateStatusCodes(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)
        Dim statusId As Int16 = -1
        Dim hitCount As UInteger = 0

        For Each hitStatus As EntityItems.HttpStatus In AnalysisDataSet.HttpStatusCodes.GetAllDataItems("NumberOfHits:DESC")
            ' Rows made by GetHttpStatusRow hold the code as integer text, so the conversion runs
            ' for them; a non-numeric value leaves statusId as it was.
            If IsNumeric(hitStatus.StatusId) Then statusId = CShort(hitStatus.StatusId)
            s.StatusCodes.AddStatusCodesRow(statusId, GeneralHelper.GetEnumDescriptionFromValue(GetType(Enumerations.HttpRequestStatus), CType(statusId, Enumerations.HttpRequestStatus), "Undefined"), hitStatus.NumberOfHits)
        Next
    End Sub

    ''' <summary>
    ''' Lists URL and status pairs with codes 400 to 599 in descending hit order. Percent tests are
    ''' against all hits in the analysis, not only errors, and rank counts only error rows.
    ''' </summary>
    Private Shared Sub PopulateTopErrorHits(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        Dim rank As Integer = 0
        Dim rd As ReportDefinition
        Dim totalHits As ULong = 0

        rd = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopErrorHits")

        Dim currentTotalHits As Integer = GetTotalHits(AnalysisDataSet)

        For Each unsuccessfulHits As EntityItems.HttpStatusUrlIndex In AnalysisDataSet.HttpStatusUrlIndex.GetAllDataItems("NumberOfHits:DESC")
            ' Only error status codes (4xx and 5xx) are listed
            If unsuccessfulHits.HttpStatusCode >= 400 AndAlso unsuccessfulHits.HttpStatusCode < 600 Then
                rank += 1
                totalHits += unsuccessfulHits.NumberOfHits
                Dim uriStem As String = String.Empty

                ' The URL comes from the first URL row linked by AnalyzeRecord; with none, the
                ' text stays empty.
                Dim urlMatches As DataEntityItem() = DirectCast(unsuccessfulHits, DataEntityItem).Associations.GetAssociatedDataItems(AssociationTypes.URL())

                If Not urlMatches Is Nothing AndAlso urlMatches.GetLength(0) > 0 Then
                    uriStem = DirectCast(urlMatches(0), EntityItems.URL).UriStem
                End If


                Dim includeRecord As Boolean = False
                Dim finish As Boolean = False


                Select Case rd.SelectedOptions.TypeOfThreshold
                    Case ThresholdType.Minimum_Percent_Of_Total
                        ' Example: 1000 hits in all, threshold 2, error counts 30, 20, 10: the
                        ' first two (3% and 2%) are kept, the third (1%) is not.
                        If unsuccessfulHits.NumberOfHits / currentTotalHits * 100 >= rd.SelectedOptions.ThresholdValue Then
                            includeRecord = True
                        End If
                    Case ThresholdType.Top_N_Percent
                        includeRecord = True
                        ' Stops once the running error share, rounded, is strictly above the
                        ' limit; the row that crosses it is still added.
                        If Math.Round(totalHits / currentTotalHits * 100, 0) > rd.SelectedOptions.ThresholdValue Then finish = True

                    Case ThresholdType.Top_N_Values
                        includeRecord = True
                        If rank >= rd.SelectedOptions.ThresholdValue Then finish = True
                    Case Else
                        includeRecord = True
                End Select


                If includeRecord Then
                    s.UnsuccessfulHits.AddUnsuccessfulHitsRow(uriStem, unsuccessfulHits.HttpStatusCode, unsuccessfulHits.NumberOfHits, GeneralHelper.GetEnumDescriptionFromValue(GetType(Enumerations.HttpRequestStatus), CType(unsuccessfulHits.HttpStatusCode, Enumerations.HttpRequestStatus), "Undefined"))
                End If

                If finish Then Exit For

            End If

        Next

    End Sub

    ''' <summary>
    ''' Writes group, label and formatted value rows into Statistics. Hits and bytes are summed over
    ''' URL rows; page views are hits on URLs whose stem is a web page, whatever the method; days
    ''' are distinct dates among date-hour rows; visits are summed over visitors. Averages divide
    ''' through GetSafeRatio, so a zero divisor shows 0.
    ''' </summary>
    Private Shared Sub PopulateSummaryStatistics(ByVal AnalysisDataSet As AnalysisEntitySet, ByRef s As GeneralStatisticsDataSet, ByVal Prj As Project)

        Dim totalPageViews As Integer = GetNumberOfPageHits(AnalysisDataSet, Prj)
        Dim daysServed As Integer = GetNumberOfDaysAnalyzed(AnalysisDataSet)
        Dim totalVisitors As Integer = AnalysisDataSet.Visitors.Count
        Dim totalVisits As Integer = 0
        Dim totalHits As Integer = GetTotalHits(AnalysisDataSet)
        Dim totalDownloadBytes As ULong = GetTotalServerToClientBytes(AnalysisDataSet.URLs.GetAllDataItems())
        Dim totalUploadBytes As ULong = GetTotalClientToServerBytes(AnalysisDataSet.URLs.GetAllDataItems())
        Dim totalUniqueIpAddresses As Integer = AnalysisDataSet.IPAddresses.Count

        Dim visitorItem As EntityItems.Visitor

        For Each visitorItem In AnalysisDataSet.Visitors.GetAllDataItems()
            totalVisits += CInt(visitorItem.NumberOfVisits)
        Next

        ' "n0" adds group separators without decimals and "n3" shows three decimals, both in the
        ' current culture. Example: 4500 hits over 3 days gives 1,500.000 per day in an English
        ' culture.
        s.Tables("Statistics").Rows.Add(GetArray("Hits", "Total Hits", totalHits.ToString("n0")))
        s.Tables("Statistics").Rows.Add(GetArray("Hits", "Average Hits Per Day", GetSafeRatio(totalHits, daysServed).ToString("n3")))

        s.Tables("Statistics").Rows.Add(GetArray("Page Views", "Total Page Views", totalPageViews.ToString("n0")))
        s.Tables("Statistics").Rows.Add(GetArray("Page Views", "Average Page Views Per Day", GetSafeRatio(CDbl(totalPageViews), daysServed).ToString("n3")))
        s.Tables("Statistics").Rows.Add(GetArray("Page Views", "Average Page Views Per Visitor", GetSafeRatio(CDbl(totalPageViews), totalVisitors).ToString("n3")))

        s.Tables("Statistics").Rows.Add(GetArray("Visitors", "Total Visitors", totalVisitors.ToString("n0")))
        s.Tables("Statistics").Rows.Add(GetArray("Visitors", "Visitors Per Day", GetSafeRatio(totalVisitors, daysServed).ToString("n3")))
        s.Tables("Statistics").Rows.Add(GetArray("Visitors", "Visits per Visitor", GetSafeRatio(totalVisits, totalVisitors).ToString("n3")))
        s.Tables("Statistics").Rows.Add(GetArray("Visitors", "Unique IP Addresses", totalUniqueIpAddresses.ToString("n0")))


        ' Byte figures go through FormatLargeInteger, which switches to KB, MB or GB by size.
        s.Tables("Statistics").Rows.Add(GetArray("Request Bandwidth", "Total Inbound Request Bytes", FormatLargeInteger(CDbl(totalUploadBytes))))
        s.Tables("Statistics").Rows.Add(GetArray("Request Bandwidth", "Average Inbound Request Bytes Per Hit", FormatLargeInteger(GetSafeRatio(totalUploadBytes, totalHits))))
        s.Tables("Statistics").Rows.Add(GetArray("Request Bandwidth", "Average Inbound Request Bytes Per Visitor", FormatLargeInteger(GetSafeRatio(totalUploadBytes, totalVisitors))))
        s.Tables("Statistics").Rows.Add(GetArray("Request Bandwidth", "Average Inbound Request Bytes Per Day", FormatLargeInteger(GetSafeRatio(totalUploadBytes, daysServed))))

        s.Tables("Statistics").Rows.Add(GetArray("Response Bandwidth", "Total Outbound Response Bytes", FormatLargeInteger(CDbl(totalDownloadBytes))))
        s.Tables("Statistics").Rows.Add(GetArray("Response Bandwidth", "Average Outbound Response Bytes Per Hit", FormatLargeInteger(GetSafeRatio(totalDownloadBytes, totalHits))))
        s.Tables("Statistics").Rows.Add(GetArray("Response Bandwidth", "Average Outbound Response Bytes Per Visitor", FormatLargeInteger(GetSafeRatio(totalDownloadBytes, totalVisitors))))
        s.Tables("Statistics").Rows.Add(GetArray("Response Bandwidth", "Average Outbound Response Bytes Per Day", FormatLargeInteger(GetSafeRatio(totalDownloadBytes, daysServed))))

    End Sub

    ''' <summary>
    ''' Sum of ServerToClientBytes over the rows; with Nothing the function ends without a Return
    ''' and so gives 0.
    ''' </summary>
    Private Shared Function GetTotalServerToClientBytes(ByVal UrlRows As DataEntityItem()) As ULong
        If Not UrlRows Is Nothing Then
            Dim totalBytes As ULong
            Dim urlRow As EntityItems.URL
            For Each urlRow In UrlRows
                totalBytes += urlRow.ServerToClientBytes
            Next
            Return totalBytes
        End If
    End Function

    ''' <summary>
    ''' Sum of ClientToServerBytes over the rows; with Nothing it likewise gives 0.
    ''' </summary>
    Private Shared Function GetTotalClientToServerBytes(ByVal UrlRows As DataEntityItem()) As ULong
        If Not UrlRows Is Nothing Then
            Dim totalBytes As ULong
            Dim urlRow As EntityItems.URL
            For Each urlRow In UrlRows
                totalBytes += urlRow.ClientToServerBytes
            Next
            Return totalBytes
        End If
    End Function

    ''' <summary>
    ''' Sums the hits of URL rows whose stem classifies as a web page.
    ''' </summary>
    Private Shared Function GetNumberOfPageHits(ByVal AnalysisDataSet As AnalysisEntitySet, ByVal Prj As Project) As Integer

        Dim totalPageViews As Integer = 0

        For Each urlItem As EntityItems.URL In AnalysisDataSet.URLs.GetAllDataItems()
            If IsWebPage(urlItem.UriStem, Prj.FileTypeDefinitions) Then
                totalPageViews += urlItem.NumberOfHits
            End If
        Next

        Return totalPageViews

    End Function

    ''' <summary>
    ''' AnalyzeRecord adds each counted hit to exactly one URL row, so this sum equals the number of
    ''' hits counted.
    ''' </summary>
    Private Shared Function GetTotalHits(ByVal AnalysisDataSet As AnalysisEntitySet) As Integer

        Dim totalHits As Integer = 0

        For Each urlItem As EntityItems.URL In AnalysisDataSet.URLs.GetAllDataItems()
            totalHits += urlItem.NumberOfHits
        Next

        Return totalHits

    End Function

    ''' <summary>
    ''' Counts distinct dates by their short date text.
    ''' </summary>
    Private Shared Function GetNumberOfDaysAnalyzed(ByVal AnalysisDataSet As AnalysisEntitySet) As Integer

        Dim uniqueDates As ArrayList = New ArrayList

        For Each dateHourRow As EntityItems.DateHour In AnalysisDataSet.DateHour.GetAllDataItems()
            If Not uniqueDates.Contains(dateHourRow.Date.ToShortDateString) Then
                uniqueDates.Add(dateHourRow.Date.ToShortDateString)
            End If
        Next

        Return uniqueDates.Count

    End Function

    ''' <summary>
    ''' Unlike GetRatio, a negative divisor still divides; only zero gives 0.
    ''' </summary>
    Private Shared Function GetSafeRatio(ByVal top As Double, ByVal bottom As Double) As Double
        If Not bottom = 0 Then
            Return top / bottom
        End If
        Return 0
    End Function


    ''' <summary>
    ''' Uses binary units. Tests are strictly greater, so exactly 1024 prints "1,024" while 1536
    ''' prints "1.500 KB", and 3,221,225,472 prints "3.000 GB".
    ''' </summary>
    Private Shared Function FormatLargeInteger(ByVal n As Double) As String
        Dim gb As Double = 1073741824
        Dim mb As Double = 1048576
        Dim kb As Double = 1024

        If n > gb Then
            Return (n / gb).ToString("n3") & " GB"
        ElseIf n > mb Then
            Return (n / mb).ToString("n3") & " MB"
        ElseIf n > kb Then
            Return (n / kb).ToString("n3") & " KB"
        End If
        Return n.ToString("n0")
    End Function


    ''' <summary>
    ''' Copies the ParamArray into a new Object array, the form DataRowCollection.Add takes for a
    ''' row's values in column order. With Nothing passed, the function ends without a Return and
    ''' gives Nothing.
    ''' </summary>
    Private Shared Function GetArray(ByVal ParamArray args() As Object) As Object()
        Dim objects() As Object
        Dim i As Integer

        If Not args Is Nothing Then
            ReDim objects(args.GetUpperBound(0))

            For i = 0 To args.GetUpperBound(0)
                objects(i) = args(i)

            Next

            Return objects
        End If

    End Function

    ''' <summary>
    ''' Builds the session key from the project's session field setting: ValueField -1 uses the
    ''' client address, 999 uses the address, a dash and the user agent, and any other value reads
    ''' that field from the entry. With no session setting or field the key is an empty string.
    ''' </summary>
    Public Shared Function GetSessionId(ByVal Proj As Project, ByVal Entry As WebLogEntry) As String
        Dim sessionIdValue As String = ""

        If Not Proj.SessionIdentification Is Nothing AndAlso Not Proj.SessionIdentification.SessionFieldId Is Nothing Then
            If Proj.SessionIdentification.SessionFieldId.ValueField = -1 Then
                sessionIdValue = Entry.ClientIPAddress.Address
            ElseIf Proj.SessionIdentification.SessionFieldId.ValueField = 999 Then
                sessionIdValue = Entry.ClientIPAddress.Address & "-" & Entry.UserAgent
            Else
                sessionIdValue = Entry.GetFieldValue(Proj.SessionIdentification.SessionFieldId, True)
            End If
        End If

        Return sessionIdValue
    End Function

    ''' <summary>
    ''' Only sets the flag; the running work sees it at its next test, so a cancel takes effect
    ''' between records or between summary steps.
    ''' </summary>
    Private Shared Sub CancelActionHandler()
        _actionCanceled = True
    End Sub

    ''' <summary>
    ''' Builds the report menu: a Summary section, then Activity, Users, Referrers and HTTP Request
    ''' Status groups with their subsections. The subsection ids are the report paths
    ''' HandleSubreportProcessing answers and the ids the Populate methods look up, so a rename must
    ''' match in every place.
    ''' </summary>
    Public Shared Function GetReportSectionInformation() As ReportSectionCollection
        Dim reportSections As ReportSectionCollection
        Dim activitySection As ReportSection

        reportSections = New ReportSectionCollection

        reportSections.AddReportSection(New ReportSection("ReportSummary", "Summary", "Summary", 1))

        activitySection = New ReportSection("ACT", "Activity", String.Empty, -1)

        activitySection.AddSubSection("ReportTopWebPages", "Top Web Pages", "Top Web Pages", 2)
        activitySection.AddSubSection("ReportMostRequestedImages", "Top Images", "Top Images", 2)
        activitySection.AddSubSection("ReportMostRequestedFiles", "Top Other Files", "Top Other Files", 2)
        activitySection.AddSubSection("ReportTopTransactions", "Top Transactions", "Top Transactions", 2)
        activitySection.AddSubSection("ReportDailyActivity", "Daily Activity", "Daily Activity", 2)
        activitySection.AddSubSection("ReportDayOfWeekActivity", "Activity by Day of Week", "Activity by Day of Week", 2)
        activitySection.AddSubSection("ReportHourlyActivity", "Hourly Activity", "Hourly Activity", 2)

        reportSections.AddReportSection(activitySection)

        activitySection = New ReportSection("USERS", "Users", String.Empty, -1)

        activitySection.AddSubSection("ReportTopWebBrowsers", "Browsers", "Top Browsers", 3)
        activitySection.AddSubSection("ReportTopOperatingSystems", "Operating Systems", "Top Operating Systems", 4)


        reportSections.AddReportSection(activitySection)

        activitySection = New ReportSection("REFERRERS", "Referrers", String.Empty, -1)

        activitySection.AddSubSection("ReportTopReferralURLs", "Referral URLs", "Top Referral URLs", 3)
        activitySection.AddSubSection("ReportTopReferralDomains", "Referral Domains", "Top Referral Domains", 3)

        reportSections.AddReportSection(activitySection)

        activitySection = New ReportSection("ERRORS", "HTTP Request Status", String.Empty, -1)

        activitySection.AddSubSection("ReportHttpStatusCodes", "Status Codes", "HTTP Status Codes", 3)
        activitySection.AddSubSection("ReportTopErrorHits", "Error Hits", "Top Errors by URL", 3)

        reportSections.AddReportSection(activitySection)
        Return reportSections
    End Function

    'Needs to take a set of reports and their corresponding datasets and create report datasources
    Public Sub HandleSubreportProcessing(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)
        ' Maps a subreport path to its table in _reportDataSet under the data source name
        ' "GeneralStatisticsDataSet_" plus the table name; an unknown path adds no data source.
        Select Case e.ReportPath
            Case "ReportSummary"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_Statistics", _reportDataSet.Tables("Statistics")))

            Case "ReportTopWebBrowsers"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_TopBrowsers", _reportDataSet.Tables("TopBrowsers")))

            Case "ReportTopOperatingSystems"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_TopOperatingSystems", _reportDataSet.Tables("TopOperatingSystems")))

            Case "ReportTopWebPages"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_TopPageViews", _reportDataSet.Tables("TopPageViews")))

            Case "ReportDailyActivity"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_DailyActivity", _reportDataSet.Tables("DailyActivity")))

            Case "ReportDayOfWeekActivity"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_DayOfWeekActivity", _reportDataSet.Tables("DayOfWeekActivity")))

            Case "ReportHourlyActivity"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_HourlyActivity", _reportDataSet.Tables("HourlyActivity")))

            Case "ReportMostRequestedImages"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_TopImagesRequested", _reportDataSet.Tables("TopImagesRequested")))

            Case "ReportMostRequestedFiles"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_TopOtherFilesRequested", _reportDataSet.Tables("TopOtherFilesRequested")))

            Case "ReportHttpStatusCodes"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_StatusCodes", _reportDataSet.Tables("StatusCodes")))

            Case "ReportTopErrorHits"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_UnsuccessfulHits", _reportDataSet.Tables("UnsuccessfulHits")))

            Case "ReportTopReferralURLs"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_TopReferralURLs", _reportDataSet.Tables("TopReferralURLs")))

            Case "ReportTopReferralDomains"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_TopReferralDomains", _reportDataSet.Tables("TopReferralDomains")))

            Case "ReportTopTransactions"
                e.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_TopTransactions", _reportDataSet.Tables("TopTransactions")))

        End Select


    End Sub


    ''' <summary>
    ''' Turns the report definitions into report parameters. Only "ReportSummary" adds one,
    ''' ShowSummaryReport carrying its ShowReport value; the other ids listed add nothing, and
    ''' Nothing gives an empty array.
    ''' </summary>
    Public Function GetSubReportParameters(ByVal ReportDefinitions As ReportDefinitionSet) As ReportParameter()
        Dim args As New ArrayList

        If Not ReportDefinitions Is Nothing Then
            For Each rd As ReportDefinition In ReportDefinitions.ReportDefinitions
                Select Case rd.ReportId
                    Case "ReportSummary"
                        args.Add(GetReportParameter("ShowSummaryReport", rd.ShowReport))
                    Case "ReportTopWebPages"
                    Case "ReportMostRequestedImages"
                    Case "ReportMostRequestedFiles"
                    Case "ReportDailyActivity"
                    Case "ReportDayOfWeekActivity"
                    Case "ReportHourlyActivity"
                    Case "ReportTopWebBrowsers"
                    Case "ReportTopOperatingSystems"
                    Case "ReportHttpStatusCodes"
                    Case "ReportTopErrorHits"
                    Case "ReportTopReferralURLs"
                End Select
            Next
        End If
        Return DirectCast(args.ToArray(GetType(ReportParameter)), ReportParameter())
    End Function

    ''' <summary>
    ''' The Boolean is passed as the text "True" or "False".
    ''' </summary>
    Private Function GetReportParameter(ByVal ParmName As String, ByVal Value As Boolean) As ReportParameter
        Return New ReportParameter(ParmName, Value.ToString)
    End Function

#End Region

End Class
