Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.WebLogParser
Imports FennoTor.WebLogAnalyzer.Types.Exceptions
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.Types.Analysis
Imports FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems
Imports System.Collections
Imports FennoTor.Foundation.Types
Imports System.Data
Imports Microsoft.Reporting.WinForms


''' <summary>
''' Builds performance tallies from log files, turns them into report tables, and supplies those
''' tables to subreports. Processing members are Shared and share one cancel flag.
''' </summary>
Public Class PerformanceAnalysisHelper

    Private _reportDataSet As DataSet

#Region " Constructors "

    ''' <summary>
    ''' _reportDataSet stays Nothing with this constructor, so HandleSubreportProcessing cannot
    ''' serve data from an instance built this way.
    ''' </summary>
    Public Sub New()

        MyBase.New()

    End Sub

    Public Sub New(ByRef ReportDataSet As DataSet)

        MyBase.New()

        _reportDataSet = ReportDataSet

    End Sub


#End Region

#Region " Processing "

    ''' <summary>
    ''' Reads every record once, filters it, and tallies it into URL, visitor and server items.
    ''' Throws LogFileException for unreadable logs and ActionCanceledException on cancel.
    ''' </summary>
    Public Shared Function CompletePerformanceAnalysis(ByVal Proj As Project) As PerformanceEntitySet

        Dim Returner As New PerformanceEntitySet
        Dim Parser As Parser
        Dim Rec As WebLogEntry
        Dim lastProgress As Integer = 0
        Dim logFileValidityMessage As String = String.Empty
        Dim lastStatusUpdateReported As DateTime
        Dim bytesProcessed As UInt64 = 0
        Dim recordBytes As Integer = 0
        Dim totalLogFileSize As UInt64
        Dim useRecord As Boolean
        Dim recordMatchesFilter As Boolean
        Dim totalRecsAnalyzed As Integer = 0

        ' The flag is Shared, so it is reset at the start of each import. A cancel from any
        ' source ends the next loop pass with ActionCanceledException.
        _actionCanceled = False
        ' Any earlier subscription is removed first, so only one stays on the event.
        RemoveHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler
        AddHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler
        ProgressEvents.ReportProgress("Importing/Analyzing Log Files...", 0)

        ' set our initial time this way if it is our first time through
        ' we won't update status on the
        ' basis of the time elapsed
        lastStatusUpdateReported = DateTime.Now

        ' LogFileNames is converted to a String array. The time zone comes from the project's
        ' standard name.
        Parser = New FennoTor.WebLogAnalyzer.WebLogParser.Parser(CType(Proj.LogFileNames.ToArray(GetType(String)), String()), _
            FennoTor.Foundation.Types.TimeZoneInfo.FromStandardName(Proj.ServerTimeZone), Proj.FileTypeDefinitions)

        ' make sure that our parser is actually able to read the log files provided
        ' and that they are each of a valid format
        If Not Parser.IsValid(logFileValidityMessage) Then
            ' Validation happens before any record is read, so no partial tally is returned.
            Throw New LogFileExceptions.LogFileException(logFileValidityMessage)
        End If

        ' get the total size of all log file (so we can report progress accurately)
        totalLogFileSize = Parser.GetTotalLogFileSize()

        ' The loop ends only when the parser returns Nothing or a cancel throws.
        Do While True

            If _actionCanceled Then

                Throw New ActionCanceledException()

            End If

            ' get the next record (by ref methods are NOT CLS compliant so I've
            ' used the old fashion "ByVal" methode of saying that we want to
            ' change the contents of "recordBytes" by passing it explicitly
            ' this makes it clear that it's being changed and this method is
            ' NOT utilizable by any CLS language (pardon me while I vomit!)
            Rec = Parser.GetNextRecord(recordBytes)

            ' if we have a null object, it means we are at the end of the file
            If Rec Is Nothing Then
                Exit Do
            End If


            ' update the total number of bytes processed
            bytesProcessed = bytesProcessed + CType(recordBytes, UInt64)

            ' determine whether or not we are going to use this record
            ' or skip it entirely
            useRecord = True
            If Proj.EnableFilter Then

                ' determine if the record matches the filter conditions
                ' that we have established
                recordMatchesFilter = LogSearcher.SingleHitMatchesConditionSet(Rec, Proj.Filter.FilterConditionset)
                If Proj.Filter.ExcludeItemsThatMatchFilter Then

                    ' if we are explicitly excluding records that match the conditionset
                    ' then basically reverse the logic as to whether we will use this
                    ' record
                    useRecord = Not recordMatchesFilter

                Else

                    ' otherwise, we will only utilize this record if it matches the filter conditions
                    useRecord = recordMatchesFilter

                End If

            End If

            If useRecord Then

                ' analyze this record
                Call AnalyzeRecord(Rec, Returner, Proj)

                ' get the percentage we have currently processed
                Dim percentageProcessed As Integer = CType(bytesProcessed / totalLogFileSize * 100, Integer)

                ' should we display the progress status on the screen
                ' (we don't want to indicate progress too rapidly)
                Dim updateProgress As Boolean
                ' Progress is reported when the percentage rises, or after more than 2 seconds
                ' with no change. This keeps the progress display from being updated on every
                ' record.
                If percentageProcessed <= lastProgress Then

                    ' see if enough time has elapsed
                    Dim currentTime As DateTime = DateTime.Now
                    Dim timeDifference As TimeSpan = currentTime.Subtract(lastStatusUpdateReported)
                    If timeDifference.TotalSeconds > 2 Then

                        ' its been more than two seconds since we last
                        ' updated the screen, update with status anyways even 
                        ' if the percentage hasn't changed

                        updateProgress = True

                    Else

                        ' more than two seconds haven't elapsed and we are the same
                        ' percentage, do NOT update!!

                        updateProgress = False

                    End If

                Else

                    updateProgress = True

                End If

                If updateProgress Then

                    lastProgress = percentageProcessed

                    Call ProgressEvents.ReportProgress("Importing/Analyzing Log Files...", percentageProcessed)
                    lastStatusUpdateReported = DateTime.Now

                End If

                ' increment the number of records that we actually utilized (i.e. not filtered)
                ' and that has "analyzed" (vs. processed)
                totalRecsAnalyzed = totalRecsAnalyzed + 1

            End If

        Loop

        Return Returner

    End Function

    ''' <summary>
    ''' Runs the five summary steps in a fixed order, each filling its own table in a new
    ''' dataset.
    ''' </summary>
    Public Shared Function PopulateOverallAnalysisDataset(ByVal AnalysisDataSet As PerformanceEntitySet, ByVal Prj As Project) As DataSet

        Const NumberOfStepsForCompletion As Integer = 5
        Dim Returner As New PerformanceAnalysisDataSet
        Dim lastProgress As Integer = 0

        RemoveHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler
        AddHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler
        ProgressEvents.ReportProgress("Summarizing data...", 0)

        Call PopulateLongestProcessingPages(AnalysisDataSet, Returner, Prj)
        ' With 5 steps, CType(100 / 5, Integer) is 20, so progress runs 20, 40, 60, 80 and
        ' 100. With 3 steps each increment would be 33 and the total would stop at 99, which
        ' the final report of 100 covers.
        lastProgress = lastProgress + CType(100 / NumberOfStepsForCompletion, Integer)
        Call ProgressEvents.ReportProgress("Summarizing data...", lastProgress)

        ' Cancellation is only checked between steps, so a running step always finishes first.
        ' The flag is not reset in this method.
        If _actionCanceled Then

            Throw New ActionCanceledException()

        End If

        Call PopulateHeaviestRequestPages(AnalysisDataSet, Returner, Prj)
        lastProgress = lastProgress + CType(100 / NumberOfStepsForCompletion, Integer)
        Call ProgressEvents.ReportProgress("Summarizing data...", lastProgress)

        If _actionCanceled Then

            Throw New ActionCanceledException()

        End If

        Call PopulateHeaviestResponsePages(AnalysisDataSet, Returner, Prj)
        lastProgress = lastProgress + CType(100 / NumberOfStepsForCompletion, Integer)
        Call ProgressEvents.ReportProgress("Summarizing data...", lastProgress)

        If _actionCanceled Then

            Throw New ActionCanceledException()

        End If

        Call PopulateServerUtilization(AnalysisDataSet, Returner, Prj)
        lastProgress = lastProgress + CType(100 / NumberOfStepsForCompletion, Integer)
        Call ProgressEvents.ReportProgress("Summarizing data...", lastProgress)

        If _actionCanceled Then

            Throw New ActionCanceledException()

        End If

        Call PopulatePerformanceDegradationReport(AnalysisDataSet, Returner, Prj)
        lastProgress = lastProgress + CType(100 / NumberOfStepsForCompletion, Integer)
        Call ProgressEvents.ReportProgress("Summarizing data...", lastProgress)

        If _actionCanceled Then

            Throw New ActionCanceledException()

        End If


        ' increment our progress indicator to show that we are done
        Call ProgressEvents.ReportProgress("Summarizing data...", 100)

        Return Returner


    End Function


    ''' <summary>
    ''' Adds one hit to its URL, visitor and server items, creating them on first sight.
    ''' </summary>
    Private Shared Sub AnalyzeRecord(ByVal rec As WebLogEntry, _
         ByVal AnalysisDataSet As PerformanceEntitySet, ByVal Prj As Project)

        Dim thisUrlRow As URL = GetUrlRecord(AnalysisDataSet.URLs, rec.UriStem, True)
        Dim visitorID As String
        Dim visitorRow As Visitor
        Dim serverRow As Server

        thisUrlRow.NumberOfHits = thisUrlRow.NumberOfHits + 1
        thisUrlRow.ServerToClientBytes = thisUrlRow.ServerToClientBytes + rec.SourceClientBytes
        thisUrlRow.ClientToServerBytes = thisUrlRow.ClientToServerBytes + rec.ClientToServerBytes
        thisUrlRow.TimeTaken.Accumulate(rec.TimeTaken)

        ' establish the resource type for this record (if it isn't already established)
        ' this is a VERY crude way of doing this (we need a better way of defining resource types)
        If AnalysisHelper.IsWebPage(rec.UriStem, Prj.FileTypeDefinitions) Then

            thisUrlRow.ResourceType = FileTypeEnum.Web_Page.ToString()

        ElseIf AnalysisHelper.IsImage(rec, Prj.FileTypeDefinitions) Then

            thisUrlRow.ResourceType = FileTypeEnum.Image.ToString()

        Else

            thisUrlRow.ResourceType = FileTypeEnum.Other.ToString()

        End If

        ' Now, start populating the date/hour data table 
        thisUrlRow.AddDateHourMetrics(rec.EntryDate, rec.TimeTaken, rec.SourceClientBytes, rec.ClientToServerBytes)

        ' first, get the PK for this visitor field (there may be some other 
        ' user-defined rules that we use to define "uniqueness" for a
        ' visitor than just the IP address (or it may be something other
        ' entirely! i.e. a user id!)
        visitorID = GetVisitorID(rec, Prj)

        ' requests that match with the same visitor and that essentially
        ' have the same IP address
        visitorRow = GetVisitorRow(AnalysisDataSet.Visitors, visitorID, True)
        visitorRow.NumberOfHits = visitorRow.NumberOfHits + 1

        ' determine session time out (default of 60 minutes if none is specified)
        Dim sessionTimeOut As Integer = 60
        If Not Prj.SessionIdentification Is Nothing AndAlso Prj.SessionIdentification.SessionTimeOutMinutes > 0 Then

            sessionTimeOut = Prj.SessionIdentification.SessionTimeOutMinutes

        End If

        ' see if there are currently NO visits. if so, inherently this visit is a unique one.
        ' time comparison should only be done if this visitor has previously visited

        If visitorRow.NumberOfVisits = 0 Then

            visitorRow.NumberOfVisits = 1

        Else

            ' The gap is taken as an absolute value, so a hit dated before the previous one
            ' (records need not arrive in time order) still opens a new visit when it is far
            ' enough away. With the 60-minute default, a last hit at 10:00 and a new one at
            ' 11:00 give a second visit, but 10:59 does not.
            Dim timeDifference As TimeSpan = rec.EntryDate.Subtract(visitorRow.LastHitDateTime)
            If Math.Abs(timeDifference.TotalMinutes) >= sessionTimeOut Then

                ' we are starting a new visit for this unique visitor
                visitorRow.NumberOfVisits = visitorRow.NumberOfVisits + 1

            Else

                ' we are simply adding to the current visit for this unique visitor

            End If

        End If

        ' Always overwritten, so the next gap is measured from the most recently read hit, not
        ' the latest hit by time.
        visitorRow.LastHitDateTime = rec.EntryDate

        ' get the server row
        serverRow = GetServerRow(AnalysisDataSet.Servers, rec.ServerComputerName, rec.ServerIPAddress.Address, True)
        ' retroactively populate the server name (since this may have not been populated when the record was first created
        serverRow.ServerName = rec.ServerComputerName
        ' retroactively populate the IP (since the dodgy server may not have been populated earlier)
        serverRow.ServerIpAddress = New Types.IPAddress(rec.ServerIPAddress.Address)
        serverRow.NumberOfHits = serverRow.NumberOfHits + 1
        serverRow.InboundBytes = serverRow.InboundBytes + CType(rec.ClientToServerBytes, UInt64)
        serverRow.OutboundBytes = serverRow.OutboundBytes + CType(rec.SourceClientBytes, UInt64)
        ' The "/" operator divides as Double, so a TimeTaken of 250 adds 0.25 to the running
        ' total.
        serverRow.ProcessingTime = serverRow.ProcessingTime + (rec.TimeTaken / 1000)

        ' main relationship
        thisUrlRow.AssociateTo(visitorRow)

    End Sub

    Private Shared Function GetVisitorID(ByVal rec As WebLogEntry, ByVal Prj As Project) As String

        Dim Returner As String = "Unknown Visitor"

        ' When no VisitorId is set, every hit shares "Unknown Visitor", so the whole log
        ' counts as one visitor.
        If Not Prj.VisitorId Is Nothing Then

            Select Case Prj.VisitorId.ValueField
                ' -1 and 999 are treated as special selectors here, not as fields read from
                ' the record.
                Case CType(-1, ComparisonDataItem)

                    ' Use IP address for visitor ID

                    Returner = rec.ClientIPAddress.Address

                Case CType(999, ComparisonDataItem)

                    ' User IP address AND browser 

                    Returner = rec.ClientIPAddress.Address & "-" & rec.UserAgent

                Case Else

                    ' assume we should just get the field value from the web log record

                    Returner = rec.GetFieldValue(Prj.VisitorId, True)

            End Select

        End If

        Return Returner

    End Function

    Private Shared Function GetUrlRecord(ByVal URLs As DataEntity, ByVal KeyValue As String, ByVal CreateIfNotExists As Boolean) As URL

        Dim Returner As URL

        Returner = CType(URLs.FindItemByKeyValue(KeyValue), URL)

        ' With CreateIfNotExists False, a missing key returns Nothing.
        If Returner Is Nothing AndAlso CreateIfNotExists Then

            ' the record doesn't exist and we are to create it?
            ' create a blank record
            Returner = New URL()
            Returner.UriStem = KeyValue
            URLs.AddDataItem(Returner)

        End If

        Return Returner

    End Function

    Private Shared Function GetVisitorRow(ByVal Visitors As DataEntity, ByVal KeyValue As String, ByVal CreateIfNotExists As Boolean) As EntityItems.Visitor

        Dim Returner As EntityItems.Visitor

        Returner = CType(Visitors.FindItemByKeyValue(KeyValue), EntityItems.Visitor)

        If Returner Is Nothing AndAlso CreateIfNotExists Then

            ' the record doesn't exist and we are to create it?
            ' create a blank record
            Returner = New EntityItems.Visitor()
            Returner.VisitorValue = KeyValue
            Visitors.AddDataItem(Returner)

        End If

        Return Returner

    End Function

    Private Shared Function GetServerRow(ByVal Servers As DataEntity, ByVal ServerName As String, ByVal IpAddress As String, ByVal CreateIfNotExists As Boolean) As EntityItems.Server

        Dim Returner As EntityItems.Server

        Returner = CType(Servers.FindItemByKeyValue(EntityItems.Server.GetServerKeyValue(ServerName, IpAddress)), EntityItems.Server)

        If Returner Is Nothing AndAlso CreateIfNotExists Then

            ' the record doesn't exist and we are to create it?
            ' create a blank record
            Returner = New EntityItems.Server()
            Returner.ServerName = ServerName
            Returner.ServerIpAddress = New FennoTor.WebLogAnalyzer.Types.IPAddress(IpAddress)
            Servers.AddDataItem(Returner)

        End If

        Return Returner

    End Function

    Private Shared Sub PopulateLongestProcessingPages(ByVal AnalysisDataSet As PerformanceEntitySet, ByRef s As PerformanceAnalysisDataSet, ByVal Prj As Project)

        PopulateTopResourceTypes(AnalysisDataSet, s.Tables("LongestProcessingPages"), Prj, FileTypeEnum.Web_Page.ToString(), "AverageTimeTakenMs:DESC")

    End Sub

    Private Shared Sub PopulateHeaviestRequestPages(ByVal AnalysisDataSet As PerformanceEntitySet, ByRef s As PerformanceAnalysisDataSet, ByVal Prj As Project)

        PopulateTopResourceTypes(AnalysisDataSet, s.Tables("HeaviestRequestPages"), Prj, FileTypeEnum.Web_Page.ToString(), "AverageClientToServerBytes:DESC")

    End Sub

    Private Shared Sub PopulateHeaviestResponsePages(ByVal AnalysisDataSet As PerformanceEntitySet, ByRef s As PerformanceAnalysisDataSet, ByVal Prj As Project)

        PopulateTopResourceTypes(AnalysisDataSet, s.Tables("HeaviestResponsePages"), Prj, FileTypeEnum.Web_Page.ToString(), "AverageServerToClientBytes:DESC")

    End Sub

    ''' <summary>
    ''' Makes two passes: the first totals hits, the second adds rows subject to the threshold.
    ''' </summary>
    Private Shared Sub PopulateServerUtilization(ByVal AnalysisDataset As PerformanceEntitySet, _
        ByRef s As PerformanceAnalysisDataSet, ByVal prj As Project)

        Dim ThresholdDefinition As ReportDefinition = prj.ReportDefinitions.FindReportDefinitionByReportId("ReportPerformanceServerUtilization")

        With s.Tables("ServerUtilization")

            Dim totalHits As UInt64 = 0
            Dim rank As Integer = 1
            Dim row As Server
            Dim rowData() As Object
            Dim totalNumberOfHits As UInt64 = 0

            ' get the total number of hits
            For Each row In AnalysisDataset.Servers.GetAllDataItems()

                totalNumberOfHits = totalNumberOfHits + row.NumberOfHits

            Next

            ' Servers are ranked in the order GetAllDataItems returns them, because no sort is
            ' requested. Cumulative thresholds therefore depend on that order.
            For Each row In AnalysisDataset.Servers.GetAllDataItems()

                ' always increase the total number of hits
                totalHits = totalHits + row.NumberOfHits

                ' Average processing time is the per-hit value. For example, 3 seconds over 12
                ' hits gives 0.25.
                rowData = GeneralHelper.GetArray(row.ServerName, row.ServerIpAddress.Address, row.NumberOfHits, _
                    row.ProcessingTime / row.NumberOfHits, row.InboundBytes, row.OutboundBytes, rank)

                If Not ThresholdDefinition Is Nothing AndAlso Not ThresholdDefinition.SelectedOptions Is Nothing Then

                    Select Case ThresholdDefinition.SelectedOptions.TypeOfThreshold

                        Case ReportOptions.ThresholdType.Minimum_Percent_Of_Total

                            ' The item-wise rule keeps a server whose own share of hits meets
                            ' the threshold. For example, 30 of 200 hits is 15%.
                            If row.NumberOfHits / totalNumberOfHits * 100 >= ThresholdDefinition.SelectedOptions.ThresholdValue Then

                                ' we are including this record by threshold
                                .Rows.Add(rowData)

                            Else

                                ' we are not including this record (below hit threshold)

                            End If

                        ' The row is added before the check, so the row whose hits cross the
                        ' threshold is included. With hits of 120, 50 and 30 out of 200 and a
                        ' threshold of 80, the running shares are 60% and then 85%, so two
                        ' rows are kept.
                        Case ReportOptions.ThresholdType.Top_N_Percent

                            .Rows.Add(rowData)
                            If Math.Round(totalHits / totalNumberOfHits * 100, 0) >= ThresholdDefinition.SelectedOptions.ThresholdValue Then

                                Exit For

                            End If

                        Case ReportOptions.ThresholdType.Top_N_Values

                            .Rows.Add(rowData)
                            ' Stops once the row with the threshold's rank has been added.
                            If rank >= ThresholdDefinition.SelectedOptions.ThresholdValue Then

                                Exit For

                            End If

                        Case Else

                            ' we are including all items (not suitable threshold selected)
                            .Rows.Add(rowData)

                    End Select

                Else

                    ' no report definition established (this shouldn't 
                    ' typically happen) but we will handle it as best we can anyways

                    .Rows.Add(rowData)

                End If

                ' Rank advances even for rows dropped by the item-wise threshold, so the ranks
                ' shown can skip numbers.
                rank = rank + 1

            Next

        End With


    End Sub

    Private Shared Sub PopulatePerformanceDegradationReport(ByVal AnalysisdataSet As PerformanceEntitySet, _
        ByRef s As PerformanceAnalysisDataSet, ByVal prj As Project)

        Dim Exit_Sub As Boolean = False
        ' The degradation report uses the top web pages thresholds, not a definition of its
        ' own.
        Dim ThresholdDefinition As ReportDefinition = prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopWebPages")

        ' end variable declarations
        Dim urlResponseOverallTable As DataTable = s.Tables("UrlResponseOverall")
        Dim totalHits As UInt64 = 0
        Dim rank As Integer = 1
        Dim row As URL
        Dim rowData() As Object
        ' This total counts every URL, while totalHits below counts web pages only. The
        ' percentages are therefore shares of all hits, and a cumulative threshold is reached
        ' only once enough page hits have been seen.
        Dim totalNumberOfHits As UInt64 = 0

        ' get the total number of hits
        For Each row In AnalysisdataSet.URLs.GetAllDataItems()
            totalNumberOfHits = totalNumberOfHits + row.NumberOfHits
        Next

        ' Sorted by hits, highest first, so cumulative thresholds keep the busiest pages.
        For Each row In AnalysisdataSet.URLs.GetAllDataItems("NumberOfHits:DESC")

            ' check to see if we are filtering out records by type
            ' if we are only showing HTML pages, do check for that here
            If AnalysisHelper.IsWebPage(row.UriStem, prj.FileTypeDefinitions) Then

                ' update the total number of hits processed on this report (no matter what the actual hits - i.e. regardless of threshold)
                ' note that we only process the number of hits for web pages
                totalHits = totalHits + row.NumberOfHits

                ' populate both the overall report table
                rowData = GeneralHelper.GetArray(row.UriStem, row.TimeTaken.Average, row.NumberOfHits, rank)
                Dim urlIncludedInReport As Boolean = False

                If Not ThresholdDefinition Is Nothing AndAlso Not ThresholdDefinition.SelectedOptions Is Nothing Then

                    Select Case ThresholdDefinition.SelectedOptions.TypeOfThreshold

                        Case ReportOptions.ThresholdType.Minimum_Percent_Of_Total

                            If row.NumberOfHits / totalNumberOfHits * 100 >= ThresholdDefinition.SelectedOptions.ThresholdValue Then

                                ' we are including this record by threshold
                                urlIncludedInReport = True

                            Else

                                ' we are not including this record (below hit threshold)

                            End If

                        Case ReportOptions.ThresholdType.Top_N_Percent

                            urlIncludedInReport = True
                            If Math.Round(totalHits / totalNumberOfHits * 100, 0) >= ThresholdDefinition.SelectedOptions.ThresholdValue Then

                                ' The exit is deferred, so the row that crosses the threshold
                                ' is still written with its 24 hourly rows before the loop
                                ' ends.
                                Exit_Sub = True

                            End If

                        Case ReportOptions.ThresholdType.Top_N_Values

                            urlIncludedInReport = True
                            If rank >= ThresholdDefinition.SelectedOptions.ThresholdValue Then

                                Exit_Sub = True

                            End If

                        Case Else

                            ' we are including all items (not suitable threshold selected)
                            urlIncludedInReport = True

                    End Select

                Else

                    ' no report definition established (this shouldn't 
                    ' typically happen) but we will handle it as best we can anyways

                    urlIncludedInReport = True

                End If


                If urlIncludedInReport Then

                    ' populate this URL in the overall table
                    urlResponseOverallTable.Rows.Add(rowData)

                    ' populate the breakout time response table
                    Dim breakoutHour As Integer
                    ' Every included URL gets exactly 24 hourly rows. Hours with no data are
                    ' filled with zero time and zero count.
                    For breakoutHour = 0 To 23

                        Dim foundRecForBreakoutHour As Boolean = False
                        Dim dateHourRow As DateHour

                        ' get our date hour rows
                        For Each dateHourRow In row.DateHourRows

                            ' Every DateHour entry whose Hour matches adds its own row, so the
                            ' same hour on several dates gives several rows. The found flag
                            ' only suppresses the zero filler.
                            If dateHourRow.Hour = breakoutHour Then

                                ' we have an entry for the hour we are looking for!
                                foundRecForBreakoutHour = True
                                rowData = GeneralHelper.GetArray(row.UriStem, dateHourRow.Hour, dateHourRow.TimeTaken.Average, dateHourRow.TimeTaken.Count, rank)
                                With s.Tables("UrlResponseByHourOfDay")

                                    .Rows.Add(rowData)

                                End With

                            End If

                        Next

                        If Not foundRecForBreakoutHour Then

                            ' we don't have anything for the url for the current day
                            rowData = GeneralHelper.GetArray(row.UriStem, breakoutHour, 0, 0, rank)
                            With s.Tables("UrlResponseByHourOfDay")

                                .Rows.Add(rowData)

                            End With

                        End If

                    Next


                End If

                rank = rank + 1

                If Exit_Sub Then

                    Exit Sub

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Fills Table with entries of one resource type, ordered by SortSpecification and cut by
    ''' that type's report threshold.
    ''' </summary>
    Private Shared Sub PopulateTopResourceTypes(ByVal AnalysisDataSet As PerformanceEntitySet, _
        ByRef Table As DataTable, ByVal Prj As Project, _
        ByVal ResourceType As String, ByVal SortSpecification As String)

        Dim rank As Integer = 1

        Dim resourceTypeReportDef As ReportDefinition = Nothing
        Select Case ResourceType

            Case FileTypeEnum.Web_Page.ToString()

                resourceTypeReportDef = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportTopWebPages")

            Case FileTypeEnum.Image.ToString()

                resourceTypeReportDef = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportMostRequestedImages")

            Case FileTypeEnum.Other.ToString()

                resourceTypeReportDef = Prj.ReportDefinitions.FindReportDefinitionByReportId("ReportMostRequestedFiles")

        End Select

        ' A missing definition, or one with ShowReport off, leaves the table empty.
        If resourceTypeReportDef Is Nothing OrElse Not resourceTypeReportDef.ShowReport Then

            ' we either couldn't find the report definition for this resource type (very weird. why?)
            ' or the report is NOT set to show in our report definiton
            ' in either case, exit this sub

        Else

            Dim urlHits As Integer = 0
            Dim urlBandwidth As Long = 0
            Dim urlNumberOfVisitors As Integer = 0
            Dim urlAverageBytesPerHit As Integer = 0
            Dim urlAverageServerToClientBytes As Integer = 0
            Dim urlAverageClientToServerBytes As Integer = 0
            Dim urlAverageTimeTakenMs As Integer = 0
            Dim cumulativeHitCount As Integer = 0
            Dim totalHitsForResourceType As Integer = 0
            Dim urlItem As EntityItems.URL
            Dim rowData() As Object

            ' an array list to store keep track of those that have a resource type of 
            ' web page
            Dim matchingUrls As New ArrayList

            ' loop through each entry in the table and establish which ones
            ' are web pages

            For Each urlItem In AnalysisDataSet.URLs.GetAllDataItems(SortSpecification)

                ' Matching ignores case.
                If String.Compare(urlItem.ResourceType, ResourceType, True) = 0 Then

                    ' we have a match, add this to our array list of hits
                    totalHitsForResourceType = totalHitsForResourceType + CType(urlItem.NumberOfHits, Integer)
                    Call matchingUrls.Add(urlItem)

                End If

            Next

            ' loop through each of our weblog records that has a match (and we already
            ' grouped this by page, so each item in the list should represent a unique
            ' page aggregating all matching hits for that page)

            For Each urlItem In matchingUrls

                urlHits = CType(urlItem.NumberOfHits, Integer)
                cumulativeHitCount = cumulativeHitCount + CType(urlItem.NumberOfHits, Integer)
                urlBandwidth = CType(urlItem.ServerToClientBytes + urlItem.ClientToServerBytes, Long)
                ' The new Visitor is created only to read its DataEntityItemType. The result
                ' counts distinct visitors associated with this URL.
                urlNumberOfVisitors = urlItem.Associations.GetAssociatedDataItems(New Visitor().DataEntityItemType).GetLength(0)

                ' the number visitors field will (at least) tell us the number of times this
                ' resource has been requested (this is loosely equivalent to the number of "hits")

                If urlHits > 0 Then

                    ' determine the average bytes per hit
                    urlAverageBytesPerHit = CType(urlBandwidth / urlHits, Integer)

                    ' do we really need the average time taken? in the report?
                    ' determine the average time taken for this bit of content
                    urlAverageTimeTakenMs = CType(urlItem.TimeTaken.Average, Integer)

                    ' set the average server to client bytes and else
                    urlAverageClientToServerBytes = CType(urlItem.ClientToServerBytes / urlHits, Integer)
                    urlAverageServerToClientBytes = CType(urlItem.ServerToClientBytes / urlHits, Integer)

                End If


                ' insert the row
                rowData = GeneralHelper.GetArray(urlItem.UriStem, urlHits, urlNumberOfVisitors, urlAverageClientToServerBytes, urlAverageServerToClientBytes, urlAverageTimeTakenMs, rank)

                ' determine if we are including this item completely, or only partially (based on threshold)
                Select Case resourceTypeReportDef.SelectedOptions.TypeOfThreshold

                    Case ReportOptions.ThresholdType.Minimum_Percent_Of_Total

                        ' The share is taken against hits of this resource type only, not all
                        ' hits.
                        If urlHits / totalHitsForResourceType * 100 >= resourceTypeReportDef.SelectedOptions.ThresholdValue Then

                            'we are including this record
                            Table.Rows.Add(rowData)

                        Else

                            ' we are NOT including this record (below hit threshold)

                        End If

                    Case ReportOptions.ThresholdType.Top_N_Percent

                        ' add our row
                        Table.Rows.Add(rowData)

                        ' we are including this record regardless
                        If Math.Round(cumulativeHitCount / totalHitsForResourceType * 100, 0) >= resourceTypeReportDef.SelectedOptions.ThresholdValue Then

                            Exit For

                        End If

                    Case ReportOptions.ThresholdType.Top_N_Values

                        Table.Rows.Add(rowData)
                        ' With a threshold of 10, rows are added up to and including rank 10.
                        If rank >= resourceTypeReportDef.SelectedOptions.ThresholdValue Then

                            Exit For

                        End If

                    Case Else

                        Table.Rows.Add(rowData)

                End Select

                rank = rank + 1

            Next

        End If

    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Shared across all calls in the process, and set only by the cancel event.
    ''' </summary>
    Private Shared _actionCanceled As Boolean = False

    Private Shared Sub CancelActionHandler()

        _actionCanceled = True

    End Sub

#End Region

#Region " Report Requirements "

    ''' <summary>
    ''' Sub-section ids must match the ReportPath cases in HandleSubreportProcessing. The
    ''' ServerUtilization id is also the id whose thresholds PopulateServerUtilization reads.
    ''' </summary>
    Public Shared Function GetReportSectionInformation() As ReportSectionCollection

        Dim ReturnValue As New ReportSectionCollection
        Dim sect As ReportSection

        ' Response time
        sect = New ReportSection("RT", "Response Time", String.Empty, -1)
        Call sect.AddSubSection("ReportPerformanceLongestProcessingPages", "Longest Processing Pages", "Longest Processing Pages", 1)
        Call sect.AddSubSection("ReportPerformanceResponseDegradation", "Page Response Time by Hour", "Page Response Time by Hour", 2)
        Call ReturnValue.AddReportSection(sect)

        ' bandwidth usage
        sect = New ReportSection("BU", "Bandwidth Usage", String.Empty, -1)
        Call sect.AddSubSection("ReportPerformanceHeaviestRequestPages", "Heaviest Request Pages", "Heaviest Request Pages", 3)
        Call sect.AddSubSection("ReportPerformanceHeaviestResponsePages", "Heaviest Response Pages", "Heaviest Response Pages", 4)
        Call ReturnValue.AddReportSection(sect)

        ' server utilization
        sect = New ReportSection("LD", "Load", String.Empty, -1)
        Call sect.AddSubSection("ReportPerformanceServerUtilization", "Server Utilization", "Server Utilization", 5)
        Call ReturnValue.AddReportSection(sect)

        Return ReturnValue

    End Function

#End Region

#Region " Subreport processing "

    ''' <summary>
    ''' Reads _reportDataSet, which is set only by the constructor that takes a DataSet.
    ''' </summary>
    Public Sub HandleSubreportProcessing(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

        Select Case e.ReportPath

            Case "ReportPerformanceLongestProcessingPages"

                e.DataSources.Add(New ReportDataSource("PerformanceAnalysisDataSet_LongestProcessingPages", _reportDataSet.Tables("LongestProcessingPages")))

            Case "ReportPerformanceHeaviestRequestPages"

                e.DataSources.Add(New ReportDataSource("PerformanceAnalysisDataSet_HeaviestRequestPages", _reportDataSet.Tables("HeaviestRequestPages")))

            Case "ReportPerformanceHeaviestResponsePages"

                e.DataSources.Add(New ReportDataSource("PerformanceAnalysisDataSet_HeaviestResponsePages", _reportDataSet.Tables("HeaviestResponsePages")))

            Case "ReportPerformanceServerUtilization"

                e.DataSources.Add(New ReportDataSource("PerformanceAnalysisDataSet_ServerUtilization", _reportDataSet.Tables("ServerUtilization")))

            Case "ReportPerformanceResponseDegradation"

                ' DataTableCollection tries a case-insensitive match when no exact name
                ' exists. That is how "URLResponseOverall" finds the table filled as
                ' "UrlResponseOverall".
                e.DataSources.Add(New ReportDataSource("PerformanceAnalysisDataSet_URLResponseOverall", _reportDataSet.Tables("URLResponseOverall")))
                e.DataSources.Add(New ReportDataSource("PerformanceAnalysisDataSet_URLResponseByHourOfDay", _reportDataSet.Tables("URLResponseByHourOfDay")))

        End Select

    End Sub

#End Region

End Class
