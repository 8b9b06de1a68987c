' Streams parsed web log records from a project's log files and groups them into visit sessions
' keyed by session id, into transactions cut out of those sessions, or into single-hit SQLSelect
' collections. Search then returns the groups that satisfy a condition set, sorted by first hit
' time. Search drives the loop: each record may pass the project filter, then FindHitCollection
' places it in an open session held in a shared Hashtable, or, when it has no session id, in a
' per-IP holding list. CheckForExpiredSessions periodically attaches held hits to open sessions
' with the same IP, closes sessions idle past the timeout, and hands them to
' EvaluateMatchCriteria. Matching recurses through ConditionSet trees down to per-field
' comparisons in CompareDataValues.
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.WebLogParser
Imports FennoTor.WebLogAnalyzer.Types.Exceptions
Imports FennoTor.WebLogAnalyzer.Types.Exceptions.LogFileExceptions

Public Class LogSearcher
    ''' <summary>
    ''' Progress caption sent with the initial 0% report and with every later percentage update.
    ''' </summary>
    Private Const PROGRESS_ACTION As String = "Importing/Analyzing Log Files..."
    ''' <summary>
    ''' Cancellation flag shared by all calls. Search resets it on entry and CancelActionHandler
    ''' sets it. The record loop reads it only between records.
    ''' </summary>
    Private Shared _actionCanceled As Boolean = False

#Region " SortClass"
    ''' <summary>
    ''' Orders HitCollections ascending by FirstHitDateTime and returns 0 for equal start times.
    ''' ArrayList.Sort is not a stable sort, so groups with the same start time may come out in any
    ''' order.
    ''' </summary>
    Public Class HitsSortClass
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim Hits1 As HitCollection = CType(x, HitCollection)
            Dim Hits2 As HitCollection = CType(y, HitCollection)
            If Hits1.FirstHitDateTime < Hits2.FirstHitDateTime Then
                Return -1
            ElseIf Hits1.FirstHitDateTime > Hits2.FirstHitDateTime Then
                Return 1
            Else
                Return 0
            End If
        End Function
    End Class
#End Region

#Region " Search Methods"
    ''' <summary>
    ''' Returns an ArrayList of HitCollection objects. It throws LogFileException when the parser
    ''' rejects the log files and ActionCanceledException when the user cancels. Nothing is returned
    ''' for a cancelled run, even if part of the work was done.
    ''' </summary>
    Public Shared Function Search(ByVal Proj As Project, ByVal SearchCriteria As ConditionSet, ByVal CollectionType As LogSearchType, ByVal IncludeOnlyWebPages As Boolean) As ArrayList
        Dim aryReturn As New ArrayList
        Dim aryIncompleteHits As ArrayList
        Dim OpenHits As New Hashtable
        Dim entry As WebLogEntry
        Dim LogFileName As String
        Dim lastEntryDateTime As DateTime
        Dim recordBytesRead As Integer
        Dim TotalLogFileSize As UInt64
        Dim TotalBytesRead As UInt64
        Dim prevPctComplete As Double

        _actionCanceled = False
        TotalBytesRead = 0
        recordBytesRead = 0
        prevPctComplete = 0
        ' The handler is removed before it is added, so repeated searches keep exactly one
        ' subscription. RemoveHandler does nothing when the handler is not attached.
        RemoveHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler
        AddHandler FormControlEvents.ActionCancelled, AddressOf CancelActionHandler

        lastEntryDateTime = DateTime.MinValue


        'Update the Progress Form:
        ProgressEvents.ReportProgress(PROGRESS_ACTION, 0)

        'Create the log file parser
        Dim prsr As New WebLogParser.Parser(CType(Proj.LogFileNames.ToArray(GetType(System.String)), System.String()), FennoTor.Foundation.Types.TimeZoneInfo.FromStandardName(Proj.ServerTimeZone), Proj.FileTypeDefinitions)
        ' The name starts empty and is handed to IsValid. Whatever it holds afterwards goes into
        ' the exception, to name the file that failed.
        LogFileName = String.Empty
        If Not prsr.IsValid(LogFileName) Then
            Throw New LogFileException(LogFileName)
        End If

        ' Holding list for hits that have no session id. AddNewUnassignedHit groups them by client
        ' IP until a sweep can attach them to a session.
        aryIncompleteHits = New ArrayList

        ' Read records until we reach the end of the log files
        TotalLogFileSize = prsr.GetTotalLogFileSize()

        entry = Nothing
        While Not _actionCanceled
            'Get the next record
            entry = prsr.GetNextRecord(recordBytesRead)

            'Update total bytes to reflect new location in log file stream
            TotalBytesRead = TotalBytesRead + CType(recordBytesRead, UInt64)

            'The parser returns nothing at the end of the file
            If entry Is Nothing Then Exit While
            ' Defaults to True, so when the filter is disabled every record goes on to placement.
            Dim recordMatchesFilter As Boolean = True
            If Proj.EnableFilter Then
                Dim objectMatchesCriteria As Boolean = SingleHitMatchesConditionSet(entry, Proj.Filter.FilterConditionset)
                ' In exclude mode the match result is inverted. A record that meets the filter
                ' conditions is dropped, and every other record is kept.
                If Proj.Filter.ExcludeItemsThatMatchFilter Then
                    'We need the opposite result from the comparison operator
                    recordMatchesFilter = Not objectMatchesCriteria
                Else
                    recordMatchesFilter = objectMatchesCriteria
                End If
            End If

            ' The first record sets the baseline. The first sweep therefore waits until log time
            ' is at least ten minutes past the first record.
            If lastEntryDateTime = DateTime.MinValue Then lastEntryDateTime = entry.EntryDate

            If recordMatchesFilter Then
                ' The timeout sweep runs only when a timeout is configured, and at most once
                ' per 10 minutes of log time. Example: after a sweep at 09:00, a record at
                ' 09:09 skips it and one at 09:10 triggers it. Only records that pass the
                ' filter can trigger it. It runs before the record is placed, so a
                ' record after the timeout does not join the session that has just ended.
                If Proj.SessionIdentification.SessionTimeOutMinutes > 0 AndAlso lastEntryDateTime <> DateTime.MinValue _
                  AndAlso lastEntryDateTime.AddMinutes(10) <= entry.EntryDate Then
                    ' The entry date serves as both the current time and the log time. With
                    ' AllSessionsEnded False, only sessions idle longer than the timeout close,
                    ' and held IP groups whose first hit is within the timeout stay held.
                    CheckForExpiredSessions(OpenHits, entry.EntryDate, aryReturn, SearchCriteria, Proj, CollectionType, False, aryIncompleteHits, entry.EntryDate)
                    lastEntryDateTime = entry.EntryDate
                End If

                'If we are returning only web pages (default) check to see if this entry is a web page
                If (Not IncludeOnlyWebPages) OrElse LogHelperNew.IsWebPage(entry, Proj.FileTypeDefinitions) Then
                    ' The returned collection is ignored here. The call works by changing OpenHits
                    ' and aryIncompleteHits, and by adding SQLSelect results straight to
                    ' aryReturn.
                    FindHitCollection(Proj, OpenHits, entry, CollectionType, SearchCriteria, aryReturn, aryIncompleteHits)
                End If
            End If

            'Force cleanup of the entry object
            entry = Nothing

            'Update UI that we are processing
            UpdateProgress(TotalBytesRead, TotalLogFileSize, prevPctComplete)
        End While

        If _actionCanceled Then
            Throw New ActionCanceledException
        End If

        ' Final sweep with AllSessionsEnded True. Every held IP group becomes an open session, and
        ' every open session is evaluated, so no hit is left unplaced.
        CheckForExpiredSessions(OpenHits, DateTime.MaxValue, aryReturn, SearchCriteria, Proj, CollectionType, True, aryIncompleteHits, DateTime.MaxValue)
        ' Collections are added in the order they close, so sorting by first hit time is what
        ' gives the caller chronological output.
        SortHitsBasedOnStartDate(aryReturn)
        Return aryReturn
    End Function

    Private Shared Sub SortHitsBasedOnStartDate(ByVal Hits As ArrayList)
        If Not Hits Is Nothing Then Hits.Sort(New HitsSortClass)
    End Sub

    ''' <summary>
    ''' Convenience overload that runs a normal sweep with AllSessionsEnded False.
    ''' </summary>
    Public Shared Sub CheckForExpiredSessions(ByVal InProgressHitCollections As Hashtable, ByVal CurrentTime As DateTime, ByVal SuccessCollections As ArrayList, _
                                              ByVal Criteria As ConditionSet, ByVal prj As Project, ByVal CollectionType As LogSearchType, _
                                              ByVal HitsWithNoSessionId As ArrayList, ByVal CurrentLogDateTime As DateTime)
        CheckForExpiredSessions(InProgressHitCollections, CurrentTime, SuccessCollections, Criteria, prj, CollectionType, False, HitsWithNoSessionId, CurrentLogDateTime)
    End Sub
    ''' <summary>
    ''' Order matters. Held unassigned hits are attached first, so a session that closes in this
    ''' sweep still receives them. Closed sessions are gathered in a list and removed afterwards,
    ''' because a Hashtable cannot be changed while its Values are being enumerated.
    ''' </summary>
    Public Shared Sub CheckForExpiredSessions(ByVal InProgressHitCollections As Hashtable, ByVal CurrentTime As DateTime, ByVal SuccessCollections As ArrayList, _
                                              ByVal Criteria As ConditionSet, ByVal prj As Project, ByVal CollectionType As LogSearchType, _
                                              ByVal AllSessionsEnded As Boolean, ByVal HitsWithNoSessionId As ArrayList, _
                                              ByVal CurrentLogDateTime As DateTime)
        'Collect the open sessions that have ended and evaluate them against the criteria
        Dim timedOutHitCollections As New ArrayList

        ' AllSessionsEnded also forces every remaining held IP group to be promoted to an open
        ' session, regardless of age.
        AttemptToAssignUnknownSessionHits(InProgressHitCollections, AllSessionsEnded, HitsWithNoSessionId, CurrentLogDateTime, prj.SessionIdentification.SessionTimeOutMinutes)

        If Not InProgressHitCollections Is Nothing Then
            For Each CurrentHit As HitCollection In InProgressHitCollections.Values
                If AllSessionsEnded OrElse HasSessionTimedOut(CurrentHit, prj.SessionIdentification.SessionTimeOutMinutes, CurrentTime) Then
                    timedOutHitCollections.Add(CurrentHit)
                    ' Evaluation happens once, as the session leaves the open table. In
                    ' transaction mode this also empties the session's hits into the transactions
                    ' it produces.
                    EvaluateMatchCriteria(CurrentHit, SuccessCollections, Criteria, prj, CollectionType)
                End If
            Next
        End If

        'Remove all timed out sessions
        For Each TimedOutHit As HitCollection In timedOutHitCollections
            InProgressHitCollections.Remove(TimedOutHit.SessionId.ToUpper)
        Next
    End Sub

    ''' <summary>
    ''' For each held IP group, collects the open sessions whose IP set contains the group's
    ''' address. Each held entry goes to the matching session whose first hit is nearest in time, at
    ''' the position UnassignedHitMatchesCollection reports. Emptied groups are then dropped.
    ''' Remaining groups become open sessions once their first hit is older than the timeout, or at
    ''' once when CreateNewIfNotFound is set.
    ''' </summary>
    Private Shared Sub AttemptToAssignUnknownSessionHits(ByVal InProgressHitCollections As Hashtable, ByVal CreateNewIfNotFound As Boolean, _
          ByVal HitsWithNoSessionId As ArrayList, ByVal CurrentLogTime As DateTime, ByVal SessionTimeOutMinutes As Integer)
        Dim PotentialHit As HitCollection
        Dim entry As WebLogEntry
        Dim InsertPosition As Integer
        Dim HitsToRemove As New ArrayList
        Dim index As Integer
        Dim closestMatch As HitCollection = Nothing
        Dim InsertIndex As Integer
        Dim OpenHitsWithSameIP As ArrayList
        Dim timeToNextEntry As TimeSpan
        Dim timeToBestMatch As TimeSpan
        Dim NewHitsToAdd As New ArrayList
        If HitsWithNoSessionId Is Nothing OrElse HitsWithNoSessionId.Count = 0 Then Exit Sub

        For Each UnknownHit As HitCollection In HitsWithNoSessionId
            ' A fresh candidate list for each held group, because candidates depend on that
            ' group's IP address.
            OpenHitsWithSameIP = New ArrayList
            'Get all sessions with the same IP address as this hit
            For Each o As HitCollection In InProgressHitCollections.Values
                If o.UniqueIpAddresses.Contains(UnknownHit.VisitorId) Then
                    OpenHitsWithSameIP.Add(o)
                End If
            Next
            For Each entryToMove As WebLogEntry In UnknownHit.Hits
                closestMatch = Nothing
                InsertPosition = -1
                InsertIndex = 0
                ' Ties keep the earlier candidate, because only a strictly shorter distance
                ' replaces it. Example: for an entry at 10:05, session A first hit at 10:00 (5
                ' min) and session B at 10:03 (2 min), B is chosen.
                For Each PotentialHit In OpenHitsWithSameIP
                    If UnassignedHitMatchesCollection(entryToMove, PotentialHit, InsertIndex) Then
                        If Not closestMatch Is Nothing Then
                            timeToNextEntry = entryToMove.EntryDate.Subtract(PotentialHit.FirstHitDateTime)
                            timeToBestMatch = entryToMove.EntryDate.Subtract(closestMatch.FirstHitDateTime)
                            ' Duration is the absolute value, so a session that starts after the
                            ' entry competes by distance just like one that starts before it.
                            If timeToNextEntry.Duration < timeToBestMatch.Duration Then
                                closestMatch = PotentialHit
                                InsertPosition = InsertIndex
                            End If
                        Else
                            closestMatch = PotentialHit
                            InsertPosition = InsertIndex
                        End If
                    End If
                Next

                If Not closestMatch Is Nothing Then
                    'Hit found
                    closestMatch.AddHit(entryToMove, InsertPosition)
                    ' Moved entries are removed only after the For Each over UnknownHit.Hits ends,
                    ' because the collection cannot change while it is being enumerated.
                    HitsToRemove.Add(entryToMove)

                End If
            Next

            ' Remove the transfered hits
            For Each transferedHit As WebLogEntry In HitsToRemove
                UnknownHit.RemoveHit(transferedHit)
            Next

        Next

        Dim HitCount As Integer = HitsWithNoSessionId.Count
        ' Walking backwards keeps the indexes not yet visited valid while RemoveAt shifts later
        ' items down.
        For index = HitCount - 1 To 0 Step -1
            If CType(HitsWithNoSessionId(index), HitCollection).Hits.Count = 0 Then
                HitsWithNoSessionId.RemoveAt(index)
            End If
        Next

        Dim UnmatchedHit As HitCollection
        For Each UnmatchedHit In HitsWithNoSessionId
            ' Groups with no hits were removed above, so index 0 exists. Its date decides the
            ' group's age.
            entry = CType(UnmatchedHit.Hits(0), WebLogEntry)
            ' Example with a 30-minute timeout: a group whose first hit is at 10:15 stays held at
            ' log time 10:40 (25 minutes). At 10:46 (31 minutes) it is promoted.
            If Not CreateNewIfNotFound AndAlso CurrentLogTime.Subtract(entry.EntryDate).TotalMinutes <= SessionTimeOutMinutes Then Continue For
            ' The group is stored under VisitorId, which is its client IP address and SessionId,
            ' in upper case as sessions are removed, and replaces any entry already held under that key.
            InProgressHitCollections(UnmatchedHit.VisitorId.ToUpper) = UnmatchedHit
            ' Promoted groups are gathered and removed from the holding list only after this loop,
            ' since the list is being enumerated.
            NewHitsToAdd.Add(UnmatchedHit)
        Next

        'Remove successful hits
        For Each NewHit As HitCollection In NewHitsToAdd
            HitsWithNoSessionId.Remove(NewHit)
        Next
    End Sub

    'If at least one unassigned hit within the collection has the same unique IP address and the last hit in the collection
    '      occured before the unassigned hit, return true

    Private Shared Function UnassignedHitMatchesCollection(ByVal Hit As WebLogEntry, ByVal Collection As HitCollection, ByRef InsertPosition As Integer) As Boolean
        ' InsertPosition is set to the index of the best matching entry in Collection.Hits. It is
        ' left untouched when nothing matches, and the caller resets it to 0 before each call.
        Dim ReturnValue As Boolean = False
        Dim BestMatch As WebLogEntry = Nothing
        Dim EntryCount As Integer

        If Hit Is Nothing OrElse Collection Is Nothing Then Return ReturnValue

        'Make sure the client ip addresses match
        If Not Collection.UniqueIpAddresses.Contains(Hit.ClientIPAddress.Address) Then Return ReturnValue
        EntryCount = 0

        ' For a typed collection, the scan stops at the first entry dated earlier than the hit.
        ' Example: hit at 10:05 against entries 10:07, 10:12, 10:03: 10:07 becomes the best match
        ' (position 0), 10:12 is further away, and 10:03 ends the scan.
        For Each Entry As WebLogEntry In Collection.Hits
            'Exit when: log file is sorted and the entry's date is earlier than the hit being evaluated:
            If CType(Entry, WebLogEntry).EntryDate < Hit.EntryDate And CType(Collection, HitCollection).CollectionType <> LogSearchType.Undefined Then Exit For
            ' Entries with no client address are skipped. Only an exact IPAddress match can become
            ' the best match.
            If Not Entry.ClientIPAddress Is Nothing AndAlso Entry.ClientIPAddress.Equals(Hit.ClientIPAddress) Then
                ' In an Undefined collection every matching entry replaces the previous one, so
                ' the last match scanned wins. Otherwise the entry with the smallest offset from
                ' the hit wins, and the first one scanned keeps a tie.
                If BestMatch Is Nothing OrElse CType(Collection, HitCollection).CollectionType = LogSearchType.Undefined OrElse BestMatch.EntryDate.Subtract(Hit.EntryDate) > CType(Entry, WebLogEntry).EntryDate.Subtract(Hit.EntryDate) Then
                    'If we get to this point, we have found the best match (the closest logical entry around the hit collection):
                    BestMatch = Entry
                    ReturnValue = True
                    InsertPosition = EntryCount
                End If
            End If
            ' Counted for every scanned entry, so the stored position is a true index into
            ' Collection.Hits.
            EntryCount = EntryCount + 1
        Next

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Session and SQLSelect groups are tested whole. A Transaction group is first split into
    ''' transactions, and each one is tested on its own. Any other collection type adds nothing.
    ''' </summary>
    Private Shared Sub EvaluateMatchCriteria(ByVal SessionCollection As HitCollection, ByVal SuccessCollections As ArrayList, _
                                             ByVal Criteria As ConditionSet, ByVal Prj As Project, ByVal CollectionType As LogSearchType)
        Dim TransactionArray() As HitCollection
        Select Case CollectionType
            Case LogSearchType.Session, LogSearchType.SQLSelect
                If HitCollectionMatchesCriteria(SessionCollection, Criteria) Then SuccessCollections.Add(SessionCollection)
            Case LogSearchType.Transaction
                ' The split moves hits out of SessionCollection, leaving the session's own hit
                ' list empty afterwards.
                TransactionArray = IdentifyTransactionsFromSessionCollection(SessionCollection, Prj.TransactionDefinitions, Prj.FileTypeDefinitions)
                If Not TransactionArray Is Nothing Then
                    For Each trans2 As HitCollection In TransactionArray
                        If HitCollectionMatchesCriteria(trans2, Criteria) Then SuccessCollections.Add(trans2)
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Walks the hits from last to first. A hit matches when it meets a definition's entry-page
    ''' criteria, the definition's additional criteria hold for some hit from this point on, and the
    ''' previous web page was not a redirect. The hits from that point to the end are then cut off
    ''' as a transaction. Example with hits P0..P4 and matches at P3 and P1: the result is
    ''' [T(P3,P4), T(P1,P2), Unknown(P0)].
    ''' </summary>
    Private Shared Function IdentifyTransactionsFromSessionCollection(ByVal SessionCollection As HitCollection, ByVal TransactionDefinitions As TransactionDefinitionSet, ByVal FileTypeDefinitions As FileTypeDefinition()) As HitCollection()
        Dim CurrentIndex As Integer
        Dim CurrentHit As HitCollection = Nothing
        Dim numberOfHits As Integer = SessionCollection.Hits.Count
        ' Reset at every index, because only a cut at index 0 stops the "Unknown Transaction" from
        ' being created.
        Dim successfulTransAssignment As Boolean = False 'figure whether session created successful transaction at start of hitcount

        Dim ReturnValue As New ArrayList

        For CurrentIndex = numberOfHits - 1 To 0 Step -1
            successfulTransAssignment = False
            Dim CurrentEntry As WebLogEntry = DirectCast(SessionCollection.Hits(CurrentIndex), WebLogEntry)
            ' Each cut shortens SessionCollection, so at a lower index the additional criteria see
            ' only the hits up to the previous cut.
            If Not TransactionDefinitions Is Nothing AndAlso Not TransactionDefinitions.Definitions Is Nothing Then
                For Each Transaction As TransactionDefinition In TransactionDefinitions.Definitions
                    If SingleHitMatchesConditionSet(CurrentEntry, Transaction.EntryPageCriteriaDefinition) Then
                        Dim previousPageStatus As Enumerations.HttpRequestStatus = GetPreviousPageStatus(SessionCollection, CurrentIndex, FileTypeDefinitions)
                        ' A definition with no additional criteria never produces a cut. An empty
                        ' additional condition set counts as met, because
                        ' HitCollectionMatchesCriteria returns True for it.
                        If Not Transaction.AdditionalCriteriaDefinition Is Nothing AndAlso HitCollectionMatchesCriteria(SessionCollection, Transaction.AdditionalCriteriaDefinition, CurrentIndex) _
                            AndAlso previousPageStatus <> Enumerations.HttpRequestStatus.Redirect_Moved _
                            AndAlso previousPageStatus <> Enumerations.HttpRequestStatus.Redirect_Found Then
                            successfulTransAssignment = True
                            CurrentHit = MoveRemainingHitsToNewTransaction(SessionCollection, CurrentIndex, Transaction.TransactionName)
                            ReturnValue.Add(CurrentHit)
                            Exit For
                        End If
                    End If
                Next
            End If
            ' found no entry page conditions were raised and we do not have a transaction assigned:
            If CurrentIndex = 0 AndAlso Not successfulTransAssignment Then
                CurrentHit = MoveRemainingHitsToNewTransaction(SessionCollection, CurrentIndex, "Unknown Transaction")
                ReturnValue.Add(CurrentHit)
            End If
        Next

        ' An empty session yields an empty array, because the loop body never runs.
        Return DirectCast(ReturnValue.ToArray(GetType(HitCollection)), HitCollection())
    End Function

    ''' <summary>
    ''' Returns the status code of the nearest earlier hit that counts as a web page, skipping hits
    ''' IsWebPage rejects. It returns UNDEFINED for index 0, for an out-of-range index, or when no
    ''' earlier web page exists.
    ''' </summary>
    Private Shared Function GetPreviousPageStatus(ByVal SessionCollection As HitCollection, ByVal CurrentIndex As Integer, ByVal FileTypeDefinitions As FileTypeDefinition()) As Enumerations.HttpRequestStatus
        Dim CurrentEntry As WebLogEntry

        If SessionCollection Is Nothing OrElse SessionCollection.Hits Is Nothing OrElse SessionCollection.Hits.Count <= CurrentIndex Then Return Enumerations.HttpRequestStatus.UNDEFINED
        CurrentIndex = CurrentIndex - 1 ' Want the page previous to the Transaction Ending Page
        While CurrentIndex >= 0
            CurrentEntry = DirectCast(SessionCollection.Hits(CurrentIndex), WebLogEntry)
            If LogHelperNew.IsWebPage(CurrentEntry, FileTypeDefinitions) Then
                Return CurrentEntry.Status.Code
            End If
            CurrentIndex = CurrentIndex - 1
        End While
        Return Enumerations.HttpRequestStatus.UNDEFINED

    End Function

    ''' <summary>
    ''' Builds a Transaction collection with the source's session and visitor ids, and fills it with
    ''' hits from StartingIndex to the end. The copy is made first and the removal is done in a
    ''' second pass from the end backwards, so the copy loop reads stable indexes. Each RemoveHit is
    ''' given the entry object itself.
    ''' </summary>
    Private Shared Function MoveRemainingHitsToNewTransaction(ByVal SourceCollection As HitCollection, ByVal StartingIndex As Integer, ByVal TransactionName As String) As HitCollection
        Dim NewCollection As New HitCollection(LogSearchType.Transaction, SourceCollection.SessionId)
        Dim CurrentEntry As WebLogEntry
        Dim count As Integer

        NewCollection.VisitorId = SourceCollection.VisitorId
        NewCollection.CollectionDescription = TransactionName

        Dim hitCount As Integer = SourceCollection.Hits.Count
        For count = StartingIndex To hitCount - 1
            CurrentEntry = DirectCast(SourceCollection.Hits(count), WebLogEntry)
            NewCollection.AddHit(CurrentEntry)
        Next
        For count = hitCount - 1 To StartingIndex Step -1
            CurrentEntry = DirectCast(SourceCollection.Hits(count), WebLogEntry)
            SourceCollection.RemoveHit(CurrentEntry)
        Next

        Return NewCollection
    End Function

    ''' <summary>
    ''' Forward-walking variant that leaves SessionCollection unchanged. It opens a new transaction
    ''' at each matching entry page, unless the previous hit's status was Redirect_Found. lastIndex
    ''' always equals CurrentIndex at the check, so the additional criteria look from the current
    ''' hit onward. Hits before the first entry page form an "Unknown Transaction".
    ''' </summary>
    Private Shared Function IdentifyTransactionsFromSessionCollectionOld(ByVal SessionCollection As HitCollection, ByVal TransactionDefinitions As TransactionDefinitionSet) As HitCollection()
        '- loop through session hits collection, it a trans entry page is found, remove entry page from hits collection & create transaction from entry page.
        ' - keep assigning hits to posible transaction hit collection as long as next col hit is not a new trans. page or a sess. terminating condtion
        ' - at end of session loop, all remaining hits in collection must be assigned to a new unknown transaction (identified by the term 'unknown')
        Dim lastIndex As Integer
        Dim CurrentHit As HitCollection = Nothing
        Dim PreviousStatus As Enumerations.HttpRequestStatus

        Dim ReturnValue As New ArrayList
        lastIndex = 0
        PreviousStatus = Enumerations.HttpRequestStatus.UNDEFINED

        For CurrentIndex As Integer = 0 To SessionCollection.Hits.Count - 1
            Dim CurrentEntry As WebLogEntry = DirectCast(SessionCollection.Hits(CurrentIndex), WebLogEntry)
            Dim matchFound As Boolean = False
            Dim newTransactionName As String = Nothing
            If Not PreviousStatus = Enumerations.HttpRequestStatus.Redirect_Found AndAlso Not TransactionDefinitions Is Nothing AndAlso Not TransactionDefinitions.Definitions Is Nothing Then
                For Each Transaction As TransactionDefinition In TransactionDefinitions.Definitions
                    If SingleHitMatchesConditionSet(CurrentEntry, Transaction.EntryPageCriteriaDefinition) Then
                        If Not Transaction.AdditionalCriteriaDefinition Is Nothing AndAlso HitCollectionMatchesCriteria(SessionCollection, Transaction.AdditionalCriteriaDefinition, lastIndex) Then
                            matchFound = True
                            newTransactionName = Transaction.TransactionName
                            Exit For
                        End If
                    End If
                Next
            End If

            If matchFound OrElse CurrentHit Is Nothing Then
                'Create a new transaction
                CurrentHit = New HitCollection(LogSearchType.Transaction, SessionCollection.SessionId)
                CurrentHit.VisitorId = SessionCollection.VisitorId
                If String.IsNullOrEmpty(newTransactionName) Then
                    newTransactionName = "Unknown Transaction"
                End If
                CurrentHit.CollectionDescription = newTransactionName
                ReturnValue.Add(CurrentHit)
            End If
            CurrentHit.AddHit(CurrentEntry)
            lastIndex += 1
            PreviousStatus = CurrentEntry.Status.Code
        Next

        Return DirectCast(ReturnValue.ToArray(GetType(HitCollection)), HitCollection())
    End Function


    ''' <summary>
    ''' Runs on the ActionCancelled event. The search stops before reading its next record, not in
    ''' the middle of one.
    ''' </summary>
    Private Shared Sub CancelActionHandler()
        _actionCanceled = True
    End Sub

    ''' <summary>
    ''' Groups a session-less hit with earlier held hits from the same client address, using a
    ''' case-sensitive String.Compare. HitsWithNoSessionId is ByRef, so a Nothing list is replaced
    ''' with a new one that the caller then sees.
    ''' </summary>
    Private Shared Sub AddNewUnassignedHit(ByVal Hit As WebLogEntry, ByRef HitsWithNoSessionId As ArrayList)
        Dim CurrentHit As HitCollection
        Dim MatchFound As Boolean
        Dim NewHit As HitCollection
        If HitsWithNoSessionId Is Nothing Then HitsWithNoSessionId = New ArrayList

        MatchFound = False
        For Each CurrentHit In HitsWithNoSessionId
            If String.Compare(CurrentHit.VisitorId, Hit.ClientIPAddress.Address) = 0 Then
                CurrentHit.AddHit(Hit)
                MatchFound = True
                Exit For
            End If
        Next

        If Not MatchFound Then
            'Add a new hit collection to capture all hits with no session id until all sessions have been captured
            NewHit = New HitCollection(LogSearchType.Session, Hit.ClientIPAddress.Address)
            NewHit.VisitorId = Hit.ClientIPAddress.Address
            NewHit.AddHit(Hit)
            HitsWithNoSessionId.Add(NewHit)
        End If
    End Sub

    ''' <summary>
    ''' Returns the collection the entry went into. It returns Nothing for a held session-less hit,
    ''' or when no session id could be obtained in session mode. Any collection type other than
    ''' SQLSelect, Session or Transaction throws.
    ''' </summary>
    Public Shared Function FindHitCollection(ByVal Proj As Project, _
     ByVal inProgressHitCollections As Hashtable, _
     ByVal Entry As WebLogEntry, _
        ByVal CollectionType As LogSearchType, _
        ByVal SearchCriteria As ConditionSet, _
      ByVal SuccessfulHits As ArrayList, _
      ByRef HitsWithNoSessionId As ArrayList) As HitCollection

        Dim currentHitCollection As HitCollection = Nothing
        Dim SessionId As String = LogHelperNew.GetSessionId(Proj, Entry)

        Select Case CollectionType
            Case LogSearchType.SQLSelect
                ' A missing id becomes the literal "n/a", so the single-hit collection still
                ' carries a SessionId.
                If SessionId Is Nothing Then SessionId = "n/a"
                currentHitCollection = New HitCollection(CollectionType, SessionId)
                currentHitCollection.AddHit(Entry)
                ' A single hit is complete at once, so it is evaluated here rather than kept
                ' open: a sweep would find it again and add it a second time.
                EvaluateMatchCriteria(currentHitCollection, SuccessfulHits, SearchCriteria, Proj, CollectionType)
            Case LogSearchType.Session, LogSearchType.Transaction
                ' The marker comparison is case-sensitive. A Nothing id passes this test, because
                ' String.Compare ranks Nothing below any string, and is then caught by the next
                ' check, so that entry is placed nowhere.
                If String.Compare(SessionId, "[No Session Id]", False) <> 0 Then
                    If Not SessionId Is Nothing Then
                        'Match up the hit by comparing either the session id to the current session id
                        'Is there an open object this entry should be added to.
                        currentHitCollection = FindSession(SessionId, Entry.ClientIPAddress, inProgressHitCollections)

                        If currentHitCollection Is Nothing Then
                            'Create a new Hitcollection and add it to the InProgressHitCollection List
                            currentHitCollection = New HitCollection(CollectionType, SessionId)
                            currentHitCollection.VisitorId = SearchHelper.GetVisitorID(Entry, Proj)
                            ' Stored upper-cased so the lookup in FindSession and the removal in
                            ' CheckForExpiredSessions use the same key.
                            inProgressHitCollections(SessionId.ToUpper) = currentHitCollection
                        End If

                        'Add the current entry to the appropriate Hit collection
                        currentHitCollection.AddHit(Entry)
                    End If
                Else
                    AddNewUnassignedHit(Entry, HitsWithNoSessionId)
                End If
            Case Else
                Throw New Exception("Invalid Collection Type")
        End Select

        Return currentHitCollection

    End Function

    ''' <summary>
    ''' True as soon as any transaction definition's entry-page criteria match the entry. It returns
    ''' False when there are no definitions.
    ''' </summary>
    Private Shared Function IsEntryPage(ByVal Entry As WebLogEntry, ByVal Proj As Project) As Boolean
        Dim ReturnValue As Boolean = False
        If Not Proj.TransactionDefinitions Is Nothing AndAlso Not Proj.TransactionDefinitions.Definitions Is Nothing Then
            For Each Transaction As TransactionDefinition In Proj.TransactionDefinitions.Definitions
                If SingleHitMatchesConditionSet(Entry, Transaction.EntryPageCriteriaDefinition) Then
                    ReturnValue = True
                    Exit For
                End If
            Next
        End If

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Strictly greater than the timeout. With a 30-minute timeout and a last hit at 10:00, the
    ''' session is still open at 10:30 and expires at 10:31. A MinValue last hit never expires here,
    ''' so only the final forced sweep closes it.
    ''' </summary>
    Private Shared Function HasSessionTimedOut(ByVal Collection As HitCollection, ByVal TimeOutPeriodMinutes As Integer, ByVal CurrentTime As DateTime) As Boolean
        If Not Collection.LastHitDateTime = DateTime.MinValue AndAlso Collection.LastHitDateTime.AddMinutes(TimeOutPeriodMinutes) < CurrentTime Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Starts at True for And and False for any other operator. Under And, specifications stop at
    ''' the first failure. Under Or they accumulate. Sub-sets use the same operator, and And on
    ''' Booleans still evaluates every sub-set. Operators other than And and Or leave the starting
    ''' value. Empty criteria give True under And and False under Or.
    ''' </summary>
    Public Shared Function SingleHitMatchesConditionSet(ByVal Entry As WebLogEntry, ByVal Criteria As ConditionSet) As Boolean
        Dim allSinglesMatched As Boolean = (Criteria.Operator = ConditionGroupOperator.And)
        If Criteria.Specification IsNot Nothing Then
            allSinglesMatched = (Criteria.Operator = ConditionGroupOperator.And)
            For Each resultSpec As ConditionSpecification In Criteria.Specification
                Dim thisConditionResult As Boolean = False
                If SingleHitMatchesCriteria(Entry, resultSpec) Then thisConditionResult = True
                If Criteria.Operator = ConditionGroupOperator.And Then
                    allSinglesMatched = (allSinglesMatched And thisConditionResult)
                    If Not allSinglesMatched Then Exit For
                ElseIf Criteria.Operator = ConditionGroupOperator.Or Then
                    allSinglesMatched = (allSinglesMatched Or thisConditionResult)
                End If
            Next
        End If
        If Criteria.SubConditionSet IsNot Nothing Then
            For Each subconditionset As ConditionSet In Criteria.SubConditionSet
                If Criteria.Operator = ConditionGroupOperator.And Then
                    allSinglesMatched = (allSinglesMatched And SingleHitMatchesConditionSet(Entry, subconditionset))
                ElseIf Criteria.Operator = ConditionGroupOperator.Or Then
                    allSinglesMatched = (allSinglesMatched Or SingleHitMatchesConditionSet(Entry, subconditionset))
                End If
            Next
        End If
        Return allSinglesMatched
    End Function


    ''' <summary>
    ''' Tests the whole collection from its first hit.
    ''' </summary>
    Private Shared Function HitCollectionMatchesCriteria(ByVal Collection As HitCollection, ByVal Criteria As ConditionSet) As Boolean
        Return HitCollectionMatchesCriteria(Collection, Criteria, 0)
    End Function

    ''' <summary>
    ''' Under Some_Pages the result starts True and is And-ed, so every specification must be met by
    ''' at least one hit from StartAtIndex. Under All_Pages it starts False and is Or-ed. Sub-sets
    ''' recurse with the same StartAtIndex. Any other operator needs one hit from StartAtIndex that
    ''' satisfies the whole set on its own.
    ''' </summary>
    Private Shared Function HitCollectionMatchesCriteria(ByVal Collection As HitCollection, ByVal Criteria As ConditionSet, ByVal StartAtIndex As Integer) As Boolean
        Dim ReturnValue As Boolean = False
        Dim ConditionResult As Boolean = True
        Dim ReturnResult As Boolean = False 'We want to do an 'OR' search, so if one entry matches criteria, we are done with this collection.
        Dim count As Integer

        ' Checked before the empty-criteria test, so a collection of 3 hits with StartAtIndex 3
        ' gives False even for empty criteria.
        If Collection.Hits Is Nothing OrElse Collection.Hits.Count < 1 OrElse StartAtIndex >= Collection.Hits.Count Then Return False
        ' return true if ConditionSet is empty (includes empty subconditionsets)
        If (Criteria Is Nothing OrElse ((Criteria.Specification Is Nothing OrElse Criteria.Specification.GetLength(0) = 0) AndAlso _
          (Criteria.SubConditionSet Is Nothing OrElse Criteria.SubConditionSet.GetLength(0) = 0))) Then Return True

        If Criteria.Operator = ConditionGroupOperator.Some_Pages OrElse Criteria.Operator = ConditionGroupOperator.All_Pages Then
            ReturnResult = (Criteria.Operator = ConditionGroupOperator.Some_Pages)
            If Not Criteria.Specification Is Nothing Then
                For Each CurrentConditionSpec As ConditionSpecification In Criteria.Specification
                    ConditionResult = False
                    count = 0
                    For Each Entry As WebLogEntry In Collection.Hits
                        ' count tracks each hit's index, so hits before StartAtIndex are skipped
                        ' without leaving the loop.
                        If count >= StartAtIndex AndAlso SingleHitMatchesCriteria(Entry, CurrentConditionSpec) Then
                            ConditionResult = True
                            Exit For
                        End If
                        count = count + 1
                    Next

                    Select Case Criteria.Operator
                        Case ConditionGroupOperator.Some_Pages
                            ReturnResult = (ReturnResult And ConditionResult)
                            If Not ReturnResult Then
                                'For an AND the entire criteria fails so we don't need to evaluate any more
                                Exit For
                            End If
                        Case ConditionGroupOperator.All_Pages
                            ReturnResult = (ReturnResult Or ConditionResult)
                    End Select
                Next
            End If

            If Not Criteria.SubConditionSet Is Nothing Then
                For Each CurrentSubSet As ConditionSet In Criteria.SubConditionSet
                    ConditionResult = HitCollectionMatchesCriteria(Collection, CurrentSubSet, StartAtIndex)

                    Select Case Criteria.Operator
                        Case ConditionGroupOperator.Some_Pages
                            ReturnResult = (ReturnResult And ConditionResult)
                        Case ConditionGroupOperator.All_Pages
                            ReturnResult = (ReturnResult Or ConditionResult)
                    End Select
                Next
            End If
        Else
            ' Each hit is tested against the whole condition set, and the first hit that passes
            ' ends the search.
            count = 0

            For Each entry As WebLogEntry In Collection.Hits
                If count >= StartAtIndex AndAlso SingleHitMatchesConditionSet(entry, Criteria) Then
                    ReturnResult = True
                    Exit For
                End If
                count = count + 1
            Next
        End If


        Return ReturnResult
    End Function

    ''' <summary>
    ''' List holds the condition's own values and ComparisonValue holds the hit's field value. Date
    ''' values that fail to parse are dropped, and DateItem values are cut to their date part.
    ''' Single-value comparisons use only the first condition value, Between uses exactly two, and
    ''' In_List uses all of them.
    ''' </summary>
    Private Shared Function CompareDataValues(ByVal List As String(), ByVal ComparisonType As ComparisonCondition, ByVal ComparisonDataType As ComparisonItemTypeEnum, ByVal ComparisonValue As Object) As Boolean
        Dim ReturnValue As Boolean
        Dim HitValues As New ArrayList
        If Not List Is Nothing Then
            For Each v As String In List
                Select Case ComparisonDataType
                    Case ComparisonItemTypeEnum.DateTimeItem
                        'Keep the time part so both date and time search values are supported
                        Dim tv As DateTime = DateTime.MinValue
                        If DateTime.TryParse(v, tv) Then HitValues.Add(tv)
                    Case ComparisonItemTypeEnum.DateItem
                        Dim tv As DateTime = DateTime.MinValue
                        If DateTime.TryParse(v, tv) Then HitValues.Add(tv.Date)
                    Case ComparisonItemTypeEnum.StringItem
                        HitValues.Add(v)
                End Select
            Next
        End If

        'Match hasn't been established yet, initialize to true for AND operations
        ReturnValue = True
        Select Case ComparisonType
            Case ComparisonCondition.Between
                ReturnValue = CompareBetween(HitValues, ComparisonValue)
            Case ComparisonCondition.[Equals]
                ReturnValue = (CompareObjects(HitValues(0), ComparisonValue, ComparisonDataType) = 0)
            Case ComparisonCondition.Does_Not_Equal
                ReturnValue = (CompareObjects(HitValues(0), ComparisonValue, ComparisonDataType) <> 0)
            Case ComparisonCondition.Is_Greater_Than
                ' CompareObjects returns the hit's value compared with the condition's value.
                ' String fields compare as text, so a status "404" is greater than "400", but
                ' "1000" is less than "999".
                ReturnValue = (CompareObjects(HitValues(0), ComparisonValue, ComparisonDataType) > 0)
            Case ComparisonCondition.Is_Less_Than
                ReturnValue = (CompareObjects(HitValues(0), ComparisonValue, ComparisonDataType) < 0)
            Case ComparisonCondition.Is_Greater_Than_Or_Equal
                ReturnValue = (CompareObjects(HitValues(0), ComparisonValue, ComparisonDataType) >= 0)
            Case ComparisonCondition.Is_Less_Than_Or_Equal
                ReturnValue = (CompareObjects(HitValues(0), ComparisonValue, ComparisonDataType) <= 0)
            Case ComparisonCondition.In_List
                ReturnValue = CompareInList(HitValues, ComparisonValue)
            Case ComparisonCondition.Ends_With
                ' The hit value is tested against the condition value with both lowered. For
                ' example, a URI stem "/Shop/Cart.aspx" starts with "/shop".
                ReturnValue = CompareEndsWith(HitValues(0), ComparisonValue)
            Case ComparisonCondition.Starts_With
                ReturnValue = CompareStartsWith(HitValues(0), ComparisonValue)
            Case ComparisonCondition.Contains
                ReturnValue = CompareContains(HitValues(0), ComparisonValue)
            Case ComparisonCondition.Does_Not_Contain
                ReturnValue = Not CompareContains(HitValues(0), ComparisonValue)
            Case ComparisonCondition.Exists
                ' Exists and Is_Null look only at whether the hit's field value is Nothing, and
                ' ignore the condition's values.
                ReturnValue = Not ComparisonValue Is Nothing
            Case ComparisonCondition.Is_Null
                ReturnValue = ComparisonValue Is Nothing
        End Select
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Requires exactly two condition values after parsing and throws otherwise. The test is
    ''' inclusive: the first value must be at or below the hit value and the second at or above it.
    ''' Other value types give False.
    ''' </summary>
    Private Shared Function CompareBetween(ByVal Values As ArrayList, ByVal ComparisonValue As Object) As Boolean
        If Values Is Nothing OrElse Values.Count <> 2 Then Throw New Exception("CompareBetween: need 2 values")
        If Not ComparisonValue Is Nothing Then
            If ComparisonValue.GetType Is GetType(DateTime) Then
                Return (DateTime.Compare(CDate(Values(0)), CDate(ComparisonValue)) <= 0 _
                  AndAlso DateTime.Compare(CDate(Values(1)), CDate(ComparisonValue)) >= 0)
            ElseIf ComparisonValue.GetType Is GetType(String) Then
                Return (CType(Values(0), String) <= CType(ComparisonValue, String) _
                  AndAlso CType(Values(1), String) >= CType(ComparisonValue, String))
            End If
        End If
        Return False
    End Function

    'Compares two objects returns 
    '-1 when the defined value is greater than the hit value ex. LogEntry was made before Comparison Entry
    ' 0 when the values are equal
    '1 when the defined value is less than the hit value ex. LogEntry was made after the Comparison Entry
    Private Shared Function CompareObjects(ByVal Value As Object, ByVal ComparisonValue As Object, ByVal ComparisonDataType As ComparisonItemTypeEnum) As Integer
        If ComparisonValue Is Nothing AndAlso Value Is Nothing Then Return 0
        If ComparisonValue Is Nothing AndAlso Not Value Is Nothing Then Return 1
        If Not ComparisonValue Is Nothing AndAlso Value Is Nothing Then Return -1
        Select Case ComparisonDataType
            Case ComparisonItemTypeEnum.DateTimeItem
                ' The hit value comes first. DateItem compares date parts only, strings compare
                ' without case, and an unknown type gives 0.
                Return DateTime.Compare(CDate(ComparisonValue), CDate(Value))
            Case ComparisonItemTypeEnum.DateItem
                Return DateTime.Compare(CDate(ComparisonValue).Date, CDate(Value).Date)
            Case ComparisonItemTypeEnum.StringItem
                Return String.Compare(CStr(ComparisonValue), CStr(Value), True)
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Picks the comparison from the runtime type of ComparisonValue rather than from a declared
    ''' data type. It compares Value to ComparisonValue in that order, and gives 0 for types other
    ''' than DateTime and String.
    ''' </summary>
    Private Shared Function CompareObjects(ByVal Value As Object, ByVal ComparisonValue As Object) As Integer
        If ComparisonValue Is Nothing AndAlso Value Is Nothing Then Return 0
        If ComparisonValue Is Nothing AndAlso Not Value Is Nothing Then Return 1
        If Not ComparisonValue Is Nothing AndAlso Value Is Nothing Then Return -1
        If ComparisonValue.GetType Is GetType(DateTime) Then
            Return DateTime.Compare(CDate(Value), CDate(ComparisonValue))
        ElseIf ComparisonValue.GetType.Equals(GetType(String)) Then
            Return String.Compare(CStr(Value), CStr(ComparisonValue), True)
        End If
        Return 0
    End Function

    Private Shared Function CompareStartsWith(ByVal Value As Object, ByVal ComparisonValue As Object) As Boolean
        If Not ComparisonValue Is Nothing AndAlso Not Value Is Nothing Then
            If ComparisonValue.GetType Is GetType(String) Then
                Return CType(ComparisonValue, String).ToLower.StartsWith(CType(Value, String).ToLower)
            End If
        End If
        Return False
    End Function

    Private Shared Function CompareContains(ByVal Value As Object, ByVal ComparisonValue As Object) As Boolean
        If Not ComparisonValue Is Nothing AndAlso Not Value Is Nothing Then
            If ComparisonValue.GetType Is GetType(String) Then
                Return CType(ComparisonValue, String).ToLower.Contains(CType(Value, String).ToLower)
            End If
        End If
        Return False
    End Function

    Private Shared Function CompareEndsWith(ByVal Value As Object, ByVal ComparisonValue As Object) As Boolean
        If Not ComparisonValue Is Nothing AndAlso Not Value Is Nothing Then
            If ComparisonValue.GetType Is GetType(String) Then
                Return CType(ComparisonValue, String).ToLower.EndsWith(CType(Value, String).ToLower)
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' True when any condition value equals the hit value: an exact DateTime match, or a
    ''' case-insensitive string match.
    ''' </summary>
    Private Shared Function CompareInList(ByVal Values As ArrayList, ByVal ComparisonValue As Object) As Boolean
        Dim match As Boolean = False
        If Not ComparisonValue Is Nothing Then
            For Each v As Object In Values
                If ComparisonValue.GetType Is GetType(DateTime) Then
                    match = (DateTime.Compare(CDate(v), CDate(ComparisonValue)) = 0)
                ElseIf ComparisonValue.GetType.Equals(GetType(DateTime)) Then
                    match = (DateTime.Compare(CDate(v), CDate(ComparisonValue)) <= 0)
                ElseIf ComparisonValue.GetType.Equals(GetType(String)) Then
                    match = (String.Compare(CStr(v), CStr(ComparisonValue), True) = 0)
                End If
                If match Then Return True
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Only the two date fields are compared as dates. Every other field, including status and
    ''' method, is compared as a string.
    ''' </summary>
    Private Shared Function SingleHitMatchesCriteria(ByVal Hit As WebLogEntry, ByVal CriteriaItem As ConditionSpecification) As Boolean
        Dim ReturnValue As Boolean
        Dim ComparisonDataValue As Object = String.Empty

        Dim ComparisonDataType As ComparisonItemTypeEnum

        Select Case CriteriaItem.FieldValue.ValueField
            Case ComparisonDataItem.Hit_Date_And_Time
                ComparisonDataType = ComparisonItemTypeEnum.DateTimeItem
            Case ComparisonDataItem.Hit_Date
                ComparisonDataType = ComparisonItemTypeEnum.DateItem
            Case Else
                ComparisonDataType = ComparisonItemTypeEnum.StringItem
        End Select

        ReturnValue = False
        ComparisonDataValue = String.Empty

        Select Case CriteriaItem.FieldValue.ValueField
            Case ComparisonDataItem.Cookie
                ComparisonDataValue = Hit.GetCookieValue(CriteriaItem.FieldValue.KeyValue)
            Case ComparisonDataItem.URL_Parameter
                ComparisonDataValue = Hit.UriQueryValue(CriteriaItem.FieldValue.KeyValue)
            Case ComparisonDataItem.Client_IP_Address
                ComparisonDataValue = Hit.ClientIPAddress.Address
            Case ComparisonDataItem.Server_IP_Address
                ComparisonDataValue = Hit.ServerIPAddress.Address
            Case ComparisonDataItem.Server_Name
                ComparisonDataValue = Hit.ServerComputerName
            Case ComparisonDataItem.URI_Stem
                ComparisonDataValue = Hit.UriStem
            Case ComparisonDataItem.Hit_Date
                ComparisonDataValue = Hit.EntryDate.Date
            Case ComparisonDataItem.Hit_Date_And_Time
                ComparisonDataValue = Hit.EntryDate
            Case ComparisonDataItem.Object_Name
                ComparisonDataValue = Hit.ObjectName
            Case ComparisonDataItem.HTTP_Request_Status
                ' The status is compared as decimal text, for example 404 becomes "404".
                ComparisonDataValue = CType(Hit.Status.Code, Integer).ToString
            Case ComparisonDataItem.HTTP_Request_Method
                ' Enum.GetName returns Nothing for a value with no named member, and Nothing
                ' counts for Exists and Is_Null.
                ComparisonDataValue = System.Enum.GetName(GetType(RequestMethod), Hit.Method)
        End Select


        Return CompareDataValues(CriteriaItem.ComparisonValues, CriteriaItem.ConditionType, ComparisonDataType, ComparisonDataValue)
    End Function

    Private Shared Function IsObjectHit(ByVal UriStem As String, ByVal ObjectName As String) As Boolean
        ' A match at position 0 does not count. "/cart" in "/cart/view" gives False, while "/cart"
        ' in "/shop/cart" gives True.
        Return (Not UriStem Is Nothing AndAlso UriStem.IndexOf(ObjectName, StringComparison.CurrentCultureIgnoreCase) > 0)
    End Function
#End Region

#Region " Search Progress"


    ''' <summary>
    ''' Reports progress only when the tenth-of-a-percent value rises, which keeps the number of UI
    ''' events low. Example: 12,345 of 100,000 bytes gives 123.45, rounded to 123, reported as 12.3.
    ''' A zero total leaves the value at 0, so nothing is reported.
    ''' </summary>
    Private Shared Sub UpdateProgress(ByVal nTotalBytesRead As UInt64, ByVal nTotalBytesToRead As UInt64, ByRef prevPctComplete As Double)
        Dim BytePctComplete As Double
        If nTotalBytesToRead > 0 Then
            ' Round to a tenth of a percent and keep a running percentage that can be used
            ' in a comparison to request a screen update
            BytePctComplete = CType(CType(nTotalBytesRead / nTotalBytesToRead * 1000, Integer) / 10, Double)
        End If

        If BytePctComplete > prevPctComplete Then
            prevPctComplete = BytePctComplete
            ProgressEvents.ReportProgress(PROGRESS_ACTION, BytePctComplete)
        End If
    End Sub

#End Region

#Region " Session and Transaction Identification Methods"

    ''' <summary>
    ''' A non-blank session id is looked up by its upper-cased key. A blank or whitespace id returns
    ''' the first open collection containing a hit from the same client IP, in Hashtable enumeration
    ''' order.
    ''' </summary>
    Private Shared Function FindSession(ByVal SessionId As String, ByVal ClientIpAddress As IPAddress, ByVal InProgressHitCollections As Hashtable) As HitCollection
        If Not InProgressHitCollections Is Nothing Then
            'Search for the hit in the prior collections
            If SessionId Is Nothing OrElse SessionId.Trim.Equals(String.Empty) Then
                For Each Collection As HitCollection In InProgressHitCollections.Values
                    If ClientIpAddressMatchesHitGroup(ClientIpAddress, Collection) Then Return Collection
                Next
            Else
                Dim obj As Object = InProgressHitCollections(SessionId.ToUpper)
                If Not obj Is Nothing Then
                    Return CType(obj, HitCollection)
                End If
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Checks the group's hits one by one with IPAddress.Equals and returns True on the first
    ''' match.
    ''' </summary>
    Private Shared Function ClientIpAddressMatchesHitGroup(ByVal IpAddress As IPAddress, ByVal HitGroup As HitCollection) As Boolean
        For Each CurrentHit As WebLogEntry In HitGroup.Hits
            If CurrentHit.ClientIPAddress.Equals(IpAddress) Then Return True
        Next
        Return False
    End Function

#End Region

End Class
