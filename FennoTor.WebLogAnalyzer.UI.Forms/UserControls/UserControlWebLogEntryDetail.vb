' Shows one web log entry as label/value rows in DataGridView1. Assigning CurrentHit stores the
' entry and rebuilds the grid, sending each field through an AddDataItemToRow overload that
' decides whether a blank value still gets a row. Query parameters and cookies follow the fixed
' fields, one row per key. The Resize handler keeps the grid filling the control inside a fixed
' margin.
Imports FennoTor.WebLogAnalyzer.Types

Namespace UserControls
Public Class UserControlWebLogEntryDetail

    ''' <summary>
    ''' Backing field, written only by the CurrentHit setter, so it matches what the grid shows.
    ''' </summary>
    Private _currentHit As WebLogEntry


    Public Property CurrentHit() As WebLogEntry
        Get
            Return _currentHit
        End Get
        Set(ByVal value As WebLogEntry)

            _currentHit = value
            ' The grid is rebuilt on every assignment, even when the same entry is set again.
            SetCurrentHitValue(value)
        End Set
    End Property

    Private Sub SetCurrentHitValue(ByVal Value As WebLogEntry)

        Dim UriQuery As String
        Dim CookieName As String

        ' Clearing first means assigning Nothing leaves an empty grid rather than the previous
        ' entry's rows.
        DataGridView1.Rows.Clear()

        If (Not Value Is Nothing) Then


            'Add a row for each data item;
            AddDataItemToRow("Date/Time", Value.EntryDate)
            ' These fields pass False, so a blank or missing value gets no row, while the date row
            ' above always appears.
            AddDataItemToRow("Method", Value.Method.ToString(), False)
            AddDataItemToRow("URI Stem", Value.UriStem, False)
            AddDataItemToRow("Client IP Address", Value.ClientIPAddress.Address, False)
            AddDataItemToRow("Authenticated User Name", Value.AuthenticatedUserName, False)
            AddDataItemToRow("Server IP Address", Value.ServerIPAddress.Address, False)
            AddDataItemToRow("Status", Value.Status.FormattedValue(), False)
            AddDataItemToRow("Sub-Status", Value.SubStatus, False)
            AddDataItemToRow("HTTP Version", Value.HttpVersion, False)
            AddDataItemToRow("Browser Type", Value.BrowserTypeVersion, False)
            AddDataItemToRow("Operating System", Value.OperatingSystem, False)
            AddDataItemToRow("Referrer", Value.Referrer, False)
            AddDataItemToRow("Server Computer Name", Value.ServerComputerName, False)
            AddDataItemToRow("Server Port", Value.ServerPort, False)
            AddDataItemToRow("Server Site Name", Value.ServerSiteName, False)
            AddDataItemToRow("Win32 Status", Value.Win32Status, False)
            AddDataItemToRow("Hostname", Value.Host, False)
            AddDataItemToRow("Client->Server Bytes", Value.ClientToServerBytes, False)
            AddDataItemToRow("Server->ClientBytes", Value.SourceClientBytes, False)
            AddDataItemToRow("Time Taken (ms)", Value.TimeTaken, False)

            'Add each URI query parameter:
            For Each UriQuery In Value.UriQueryValues.Keys
                ' Parameter and cookie rows use the default AddIfEmpty of True, so a key with an
                ' empty value still shows with a blank cell.
                AddDataItemToRow("URL Parameter: " & UriQuery, CStr(Value.UriQueryValues(UriQuery)))
            Next UriQuery

            'Add the cookie values:
            For Each CookieName In Value.Cookies.Keys
                AddDataItemToRow("Cookie: " & CookieName, CStr(Value.Cookies(CookieName)))
            Next CookieName

        End If

    End Sub


    Private Sub AddDataItemToRow(ByVal Label As String, ByVal Value As String, Optional ByVal AddIfEmpty As Boolean = True)

        ' A row is added when the value has non-whitespace text or AddIfEmpty is True; for example
        ' "  " is skipped with False but added with True.
        If (Not Value Is Nothing AndAlso Value.Trim().Length > 0) _
                OrElse _
                (AddIfEmpty) Then

            DataGridView1.Rows.Add(New String() {Label, Value})

        End If
    End Sub

    Private Sub AddDataItemToRow(ByVal Label As String, ByVal Value As Date)

        ' Date.MinValue counts as no date and shows as an empty cell, but the row is still added.
        If (Value.Equals(Date.MinValue)) Then

            AddDataItemToRow(Label, "", True)

        Else

            AddDataItemToRow(Label, Value.ToString(), True)

        End If

    End Sub

    Private Sub AddDataItemToRow(ByVal Label As String, ByVal Value As Integer, Optional ByVal BlankIfZero As Boolean = True)

        ' The number is always added, so zero shows as "0".
        AddDataItemToRow(Label, Value.ToString(), True)

    End Sub

    Private Const MARGIN_TO_EDGE As Integer = 2
    Private Sub UserControlWebLogEntryDetail_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' For a 200x100 control the grid sits at (2,2) and is sized 196x96.
        DataGridView1.Location = New Point(MARGIN_TO_EDGE, MARGIN_TO_EDGE)
        DataGridView1.Height = Me.Height - (MARGIN_TO_EDGE * 2)
        DataGridView1.Width = Me.Width - (MARGIN_TO_EDGE * 2)

    End Sub
End Class
End Namespace
