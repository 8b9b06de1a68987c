''' <summary>
''' Groups WebLogEntry hits under a session id and a search type, alongside a list of the distinct
''' client address strings found among those hits. The AddHit overloads and RemoveHit keep that list
''' in step with the hits; entries added or removed through the Hits list directly bypass it. First
''' and last hit times are worked out by scanning all hits on each read.
''' </summary>
Public Class HitCollection

  Private _hits As ArrayList
  Private _sessionId As String
  Private _visitorId As String
  Private _collectionDescription As String = String.Empty
  Private _collectionType As Enumerations.LogSearchType
  ''' <summary>
  ''' Holds ClientIPAddress.Address strings, not IPAddress objects; ArrayList.Contains compares them
  ''' with String.Equals, so matching is case-sensitive.
  ''' </summary>
  Private _uniqueIpAddresses As New ArrayList

  Sub New(ByVal CollectionType As Enumerations.LogSearchType, ByVal SessionId As String)
    _collectionType = CollectionType
    _sessionId = SessionId
  End Sub

  ReadOnly Property UniqueIpAddresses() As ArrayList
    Get
      Return _uniqueIpAddresses
    End Get
  End Property

  Property VisitorId() As String
    Get
      Return _visitorId
    End Get
    Set(ByVal Value As String)
      _visitorId = Value
    End Set
  End Property

  ReadOnly Property SessionId() As String
    Get
      Return _sessionId
    End Get
  End Property

  ReadOnly Property CollectionType() As Enumerations.LogSearchType
    Get
      Return _collectionType
    End Get
  End Property

  ReadOnly Property Hits() As ArrayList
    Get
      If _hits Is Nothing Then _hits = New ArrayList
      Return _hits
    End Get
  End Property

  ReadOnly Property FirstHitDateTime() As Date
    Get
      Return EarliestHitDateTime()
    End Get
  End Property

  ReadOnly Property LastHitDateTime() As Date
    Get
      Return LatestHitDateTime()
    End Get
  End Property

  Property CollectionDescription() As String
    Get
      Return _collectionDescription
    End Get
    Set(ByVal Value As String)
      _collectionDescription = Value
    End Set
  End Property

  Sub AddHit(ByVal Hit As WebLogEntry)
    If Not Hit Is Nothing Then
      Hits.Add(Hit)
      If Not Hit.ClientIPAddress Is Nothing AndAlso _
      Not Me.UniqueIpAddresses.Contains(Hit.ClientIPAddress.Address) Then _
          Me.UniqueIpAddresses.Add(Hit.ClientIPAddress.Address)
    End If
  End Sub

  Sub AddHit(ByVal Hit As WebLogEntry, ByVal Index As Integer)
    ' Valid indexes run from 0 to Count inclusive; Index equal to Count appends, and a Nothing hit
    ' or an index outside that range is ignored without error.
    If Not Hit Is Nothing AndAlso Index <= Me.Hits.Count AndAlso Index >= 0 Then
      If Index = Me.Hits.Count Then
        Me.Hits.Add(Hit)
      Else
        Me.Hits.Insert(Index, Hit)
      End If
      If Not Hit.ClientIPAddress Is Nothing AndAlso Not Me.UniqueIpAddresses.Contains(Hit.ClientIPAddress.Address) Then _
      Me.UniqueIpAddresses.Add(Hit.ClientIPAddress.Address)
    End If
  End Sub

  Sub RemoveHit(ByVal Hit As WebLogEntry)
    If Not Hit Is Nothing AndAlso Me.Hits.Contains(Hit) Then
      Me.Hits.Remove(Hit)
      If Hit.ClientIPAddress Is Nothing Then Exit Sub
      ' The address leaves the unique list only when no remaining hit shares it: with hits from A,
      ' A and B, removing one A keeps A listed, and removing the second drops it.
      Dim sourceHit As WebLogEntry
      For Each sourceHit In Me.Hits
        If Not sourceHit.ClientIPAddress Is Nothing AndAlso _
        String.Compare(sourceHit.ClientIPAddress.Address, Hit.ClientIPAddress.Address) = 0 Then
          Exit Sub
        End If
      Next
      If Me.UniqueIpAddresses.Contains(Hit.ClientIPAddress.Address) Then _
      Me.UniqueIpAddresses.Remove(Hit.ClientIPAddress.Address)
    End If

  End Sub

  Private Function EarliestHitDateTime() As Date
    Dim dteEarliestHit As Date = Date.MinValue
    Dim objHit As WebLogEntry
    For Each objHit In Hits
      ' Date.MinValue marks that nothing has been seen yet, so an empty collection returns
      ' Date.MinValue; with entry dates 10:05 then 09:30, the first sets 10:05 and the second
      ' replaces it.
      If dteEarliestHit = Date.MinValue OrElse dteEarliestHit > objHit.EntryDate Then
        dteEarliestHit = objHit.EntryDate
      End If
    Next
    Return dteEarliestHit
  End Function

  Private Function LatestHitDateTime() As Date
    Dim dteLatestHit As Date = Date.MinValue
    Dim objHit As WebLogEntry
    For Each objHit In Me.Hits
      If dteLatestHit = Date.MinValue OrElse dteLatestHit < objHit.EntryDate Then
        dteLatestHit = objHit.EntryDate
      End If
    Next

    Return dteLatestHit

  End Function
End Class
