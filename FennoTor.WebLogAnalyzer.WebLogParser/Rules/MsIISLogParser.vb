' Parses one line of the comma-separated IIS log format into a WebLogEntry for
' LogParserBase.ParseLogFile. Each line is split on commas, and each field's position is matched
' against the field enum, so meaning comes from column order alone. Fields that are empty or "-"
' are skipped and leave the entry's defaults. IsDirective always returns False, so every line of a
' file reaches Parse.
Imports FennoTor.WebLogAnalyzer.Types
Imports System

Namespace Rules
    Public Class MsIISLogParser
        Inherits LogParserBase

        ''' <summary>
        ''' Values are zero-based column positions in a split line and must match the column order
        ''' of the log. The Select in Parse compares the loop index against them.
        ''' </summary>
        Private Enum MsIisLogFileFormatFields
            ClientIpAddress = 0
            UserName = 1
            [Date] = 2
            Time = 3
            ServiceAndInstance = 4
            ServerName = 5
            ServerIpAddress = 6
            TimeTaken = 7
            ClientToServerBytes = 8
            ServerToClientBytes = 9
            ServiceStatusCode = 10
            WindowsStatusCode = 11
            RequestType = 12
            TargetOfOperation = 13
            Parameters = 14
        End Enum

        Private _fieldNames As ArrayList

        Public Overloads Overrides Function Parse(ByVal s As String) As WebLogEntry
            ' A null line throws, while a blank or whitespace-only line yields Nothing rather than
            ' an entry.
            If s Is Nothing Then
                Throw New System.Exception("Parse() Exception: No string provided")
            ElseIf s.Trim.Equals(String.Empty) Then
                Return Nothing
            End If

            Dim sa(0) As String
            sa(0) = ","
            ' StringSplitOptions.None keeps empty columns, so a field between two adjacent commas
            ' still occupies its position and later indices stay aligned with the enum.
            Dim saParsedEntry As String() = s.Split(sa, StringSplitOptions.None)
            Dim thisEntry As New WebLogEntry
            For index As Integer = 0 To saParsedEntry.GetLength(0) - 1
                Dim currentElement As String = saParsedEntry(index).Trim()
                If currentElement.Equals(String.Empty) = False AndAlso currentElement.Equals("-") = False Then
                    ' parse field into proper entry type
                    Select Case index
                        Case MsIisLogFileFormatFields.ClientIpAddress
                            thisEntry.ClientIPAddress = New IPAddress(currentElement)
                        Case MsIisLogFileFormatFields.ClientToServerBytes
                            ' The TryParse result is ignored; an unparseable number stores 0 in
                            ' the field.
                            Int32.TryParse(currentElement, thisEntry.ClientToServerBytes)
                        ' Date (column 2) is handled before Time (column 3) because the loop runs
                        ' in ascending order. Date sets EntryDate to midnight of that day, and
                        ' Time then adds its time of day. For example, 3/20/98 and 7:55:20 combine
                        ' into 3/20/98 07:55:20 where the current culture parses both. If the date
                        ' fails to parse, TryParse leaves DateTime.MinValue and the time is added
                        ' to that.
                        Case MsIisLogFileFormatFields.Date
                            DateTime.TryParse(currentElement, thisEntry.EntryDate)
                        Case MsIisLogFileFormatFields.Parameters
                            thisEntry.UriQuery = currentElement
                        Case MsIisLogFileFormatFields.RequestType
                            thisEntry.Method = MapMethodValue(currentElement)
                        Case MsIisLogFileFormatFields.ServerToClientBytes
                            Int32.TryParse(currentElement, thisEntry.SourceClientBytes)
                        Case MsIisLogFileFormatFields.ServerIpAddress
                            thisEntry.ServerIPAddress = New IPAddress(currentElement)
                        Case MsIisLogFileFormatFields.ServerName
                            thisEntry.ServerComputerName = currentElement
                        Case MsIisLogFileFormatFields.ServiceAndInstance
                            ' service instance has no place in the log entry...
                        Case MsIisLogFileFormatFields.ServiceStatusCode
                            thisEntry.Status = New HttpRequestStatus(currentElement)
                        Case MsIisLogFileFormatFields.TargetOfOperation
                            thisEntry.UriStem = currentElement.Replace("'", "")
                        Case MsIisLogFileFormatFields.Time
                            Dim timeValue As New DateTime
                            If DateTime.TryParse(currentElement, timeValue) = True Then
                                thisEntry.EntryDate = thisEntry.EntryDate.Add(timeValue.TimeOfDay)
                            End If
                        Case MsIisLogFileFormatFields.TimeTaken
                            Int32.TryParse(currentElement, thisEntry.TimeTaken)
                        Case MsIisLogFileFormatFields.UserName
                            thisEntry.AuthenticatedUserName = currentElement
                        Case MsIisLogFileFormatFields.WindowsStatusCode
                            thisEntry.Win32Status = currentElement
                    End Select
                Else
                    ' do nothing because value is empty or has no value - invalid value in this field...
                End If
            Next

            Return thisEntry
        End Function

        Public Overrides Function IsDirective(ByVal record As String) As Boolean
            Return False
        End Function

        Public Sub New()
            MyBase.New()
        End Sub
    End Class
End Namespace
