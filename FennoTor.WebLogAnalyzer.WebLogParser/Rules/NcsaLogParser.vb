' Parses one line of the NCSA Common log format into a WebLogEntry: remote host, log name, user,
' bracketed timestamp, quoted request line, status and byte count. Parse turns brackets into
' double quotes, passes the line to StringHelper.Split with a space and a double quote, then
' dispatches each element by its position. ParseRequestAndProtocolInformation breaks the request
' line into method, stem, query and HTTP version. ParseDateTime rebuilds the timestamp with help
' from GetMonthNumber. Unlike the IIS parser, a blank line throws LogRecordFormatException instead
' of yielding Nothing.
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Exceptions

Namespace Rules
    Public Class NcsaLogParser
        Inherits LogParserBase

        ''' <summary>
        ''' The enum expects the bracketed timestamp as a single element at position 3 and the
        ''' quoted request line as a single element at position 4.
        ''' </summary>
        Private Enum NcsaLogFileFormatFields
            RemoteHostAddress = 0
            RemoteLogName = 1
            UserName = 2
            DateTimeGMT = 3
            RequestAndProtocolVersion = 4
            ServiceStatus = 5
            BytesSent = 6
        End Enum

        Private _fieldNames As ArrayList

        Public Overloads Overrides Function Parse(ByVal s As String) As WebLogEntry
            If s Is Nothing OrElse s.Trim.Equals(String.Empty) = True Then
                Throw New LogRecordFormatException("Parse() Exception: No string provided")
            End If

            ' convert field-grouping symbols (string vs. phrase) to common separators
            s = s.Replace("[", """").Replace("]", """")

            Dim saParsedEntry As String() = Foundation.Text.StringHelper.Split(s, " ", """", False, True)
            Dim thisEntry As New WebLogEntry
            For index As Integer = 0 To saParsedEntry.GetLength(0) - 1
                Dim currentElement As String = saParsedEntry(index).Trim()
                ' A "-" placeholder, which NCSA logs use for a missing user or byte count, is
                ' skipped so the entry keeps its default.
                If currentElement.Equals(String.Empty) = False AndAlso currentElement.Equals("-") = False Then
                    ' parse field into proper entry type
                    Select Case index
                        Case NcsaLogFileFormatFields.BytesSent
                            ' An unparseable byte count stores 0.
                            Int32.TryParse(currentElement, thisEntry.SourceClientBytes)
                        Case NcsaLogFileFormatFields.DateTimeGMT ' handled separately by parsing both 
                            thisEntry.EntryDate = ParseDateTime(currentElement)
                        Case NcsaLogFileFormatFields.RemoteHostAddress
                            thisEntry.ClientIPAddress = New IPAddress(currentElement)
                        Case NcsaLogFileFormatFields.RemoteLogName
                            ' not entirely sure what this field is...
                        Case NcsaLogFileFormatFields.RequestAndProtocolVersion
                            ParseRequestAndProtocolInformation(currentElement, thisEntry)
                        Case NcsaLogFileFormatFields.ServiceStatus
                            thisEntry.Status = New HttpRequestStatus(currentElement)
                        Case NcsaLogFileFormatFields.UserName
                            thisEntry.AuthenticatedUserName = currentElement

                    End Select
                Else
                    ' do nothing because value is empty or has no value - invalid value in this field...
                End If
            Next

            Return thisEntry
        End Function

        ''' <summary>
        ''' The value must have at least three space-separated parts. For example, "GET
        ''' /a/b.html?x=1 HTTP/1.0" gives method GET, stem /a/b.html, query x=1 and version
        ''' HTTP/1.0. With fewer parts the method returns without setting anything.
        ''' </summary>
        Private Sub ParseRequestAndProtocolInformation(ByVal CurrentValue As String, ByVal Entry As WebLogEntry)
            Dim Method As String = String.Empty
            Dim URL As String = String.Empty
            Dim queryStartIndex As Integer
            Dim Protocol As String = String.Empty
            Dim qsPart As String = String.Empty
            Dim UriStem As String = String.Empty

            If CurrentValue Is Nothing OrElse CurrentValue.Trim.Equals(String.Empty) = True Then Exit Sub
            CurrentValue = CurrentValue.Trim
            Dim requestParts() As String = CurrentValue.Split(New Char() {" "c})
            ' Parts past the third are ignored. So "GET /a b HTTP/1.0" yields URL "/a" and
            ' protocol "b".
            If requestParts.GetLength(0) >= 3 Then
                Method = requestParts(0)
                URL = requestParts(1)
                Protocol = requestParts(2)
            Else
                Exit Sub
            End If

            ' Only the first "?" splits the URL; everything after it, including further "?"
            ' characters, becomes the query. A URL without one leaves the query empty.
            queryStartIndex = URL.IndexOf("?")
            If queryStartIndex > -1 Then
                qsPart = URL.Substring(queryStartIndex + 1)
                URL = URL.Substring(0, queryStartIndex)
            End If

            UriStem = URL

            Entry.HttpVersion = Protocol

            Entry.Method = MapMethodValue(Method)
            Entry.UriQuery = qsPart
            Entry.UriStem = UriStem
        End Sub

        ''' <summary>
        ''' A direct DateTime.TryParse with the current culture is tried first; only if it fails is
        ''' the NCSA layout taken apart by hand.
        ''' </summary>
        Public Function ParseDateTime(ByVal DateTimeString As String) As DateTime
            Dim result As New DateTime

            '  quick attempt to parse datetime fields - if it works,
            '  then huzzah...
            If DateTime.TryParse(DateTimeString, result) = True Then
                Return result
            End If


            ' Example: for "10/Oct/2000:13:55:36 -0700" the slash, slash, colon and space indices
            ' are 2, 6, 11 and 20. That gives day "10", month "Oct", year "2000" and time
            ' "13:55:36", so the result is 10 Oct 2000 13:55:36.
            Dim firstSlashIndex, firstColonIndex, lastSlashIndex, firstSpaceIndex As Integer
            Dim day, month, year As String
            Dim dayValue, yearValue As Integer
            Dim TimeValue As DateTime
            Dim timeString, TZ As String

            ' in NCSA Common and Combined log files, date parts are delimited
            ' by slashes, the year is followed by a colon and the time, and the
            ' timezone is separated from the time by a space. So, basically,
            ' the format is:
            ' (dd)/(month)/(YYYY):(HH):(MM):(SS)[ ](TZ)
            firstSlashIndex = DateTimeString.IndexOf("/")
            lastSlashIndex = DateTimeString.LastIndexOf("/")
            firstColonIndex = DateTimeString.IndexOf(":")
            firstSpaceIndex = DateTimeString.IndexOf(" ")

            ' the first forward slash (index = firstSlashIndex) must precede the last
            ' forward slash (index = lastSlashIndex) and the last one must lie past the
            ' start of the string in order for a parsing attempt to be made
            If firstSlashIndex < lastSlashIndex AndAlso lastSlashIndex > 0 Then

                day = DateTimeString.Substring(0, firstSlashIndex)
                Int32.TryParse(day, dayValue)

                month = DateTimeString.Substring(firstSlashIndex + 1, lastSlashIndex - firstSlashIndex - 1)

                year = DateTimeString.Substring(lastSlashIndex + 1, firstColonIndex - lastSlashIndex - 1)
                Int32.TryParse(year, yearValue)

                timeString = DateTimeString.Substring(firstColonIndex + 1, firstSpaceIndex - firstColonIndex - 1)
                ' If the time part fails to parse, TimeValue keeps its default, so nothing is
                ' added and the result stays at midnight.
                DateTime.TryParse(timeString, TimeValue)

                TZ = DateTimeString.Substring(firstSpaceIndex + 1)

                ' A day or year that failed to parse is 0, and an unknown month gives 0 or -1. Any
                ' of these makes the DateTime constructor throw ArgumentOutOfRangeException.
                result = New DateTime(yearValue, GetMonthNumber(month), dayValue)
                result = result.Add(TimeValue.TimeOfDay)
            Else
                Throw New LogRecordFormatException("NCSA Log File Format: Unrecognized Date/Time Format """ & DateTimeString & """")
            End If

            Return result
        End Function

        ''' <summary>
        ''' Matches on the first three letters without regard to case, so "Oct" and "October" both
        ''' give 10. Nothing or blank gives -1, and any other text falls through to the default 0.
        ''' </summary>
        Private Function GetMonthNumber(ByVal MonthName As String) As Integer
            Dim result As Integer

            If MonthName Is Nothing OrElse MonthName.Trim.Equals(String.Empty) = True Then
                result = -1
            ElseIf MonthName.ToLower.StartsWith("jan") = True Then
                result = 1
            ElseIf MonthName.ToLower.StartsWith("feb") = True Then
                result = 2
            ElseIf MonthName.ToLower.StartsWith("mar") = True Then
                result = 3
            ElseIf MonthName.ToLower.StartsWith("apr") = True Then
                result = 4
            ElseIf MonthName.ToLower.StartsWith("may") = True Then
                result = 5
            ElseIf MonthName.ToLower.StartsWith("jun") = True Then
                result = 6
            ElseIf MonthName.ToLower.StartsWith("jul") = True Then
                result = 7
            ElseIf MonthName.ToLower.StartsWith("aug") = True Then
                result = 8
            ElseIf MonthName.ToLower.StartsWith("sep") = True Then
                result = 9
            ElseIf MonthName.ToLower.StartsWith("oct") = True Then
                result = 10
            ElseIf MonthName.ToLower.StartsWith("nov") = True Then
                result = 11
            ElseIf MonthName.ToLower.StartsWith("dec") = True Then
                result = 12
            End If

            Return result

        End Function
        ''' <summary>
        ''' Always False, so ParseLogFile sends every line of an NCSA file to Parse.
        ''' </summary>
        Public Overrides Function IsDirective(ByVal record As String) As Boolean
            Return False
        End Function

        Public Sub New()
            MyBase.New()

        End Sub
    End Class
End Namespace
