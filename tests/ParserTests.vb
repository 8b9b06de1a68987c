Imports Xunit
Imports System.Linq
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.Types.Exceptions
Imports FennoTor.WebLogAnalyzer.Types.Exceptions.LogFileExceptions
Imports FennoTor.WebLogAnalyzer.WebLogParser

' Log reading as the analysis and search helpers drive it: New Parser(files, server zone, file types),
' then GetNextRecord until Nothing. Logs are written by each test into a folder of its own; the blank lines in
' them are passed over.
Public Class ParserTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own instance of the class, so each gets a fresh folder named by a GUID
    ''' without dashes. Dispose deletes the folder with everything in it.
    ''' </summary>
    Private ReadOnly _dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
    ''' <summary>
    ''' Only these two patterns are mapped, .aspx to Web_Page and .gif to Image. The file type
    ''' assertions in the tests depend on them.
    ''' </summary>
    Private ReadOnly _types As FileTypeDefinition() = {New FileTypeDefinition("*.aspx", FileTypeEnum.Web_Page), New FileTypeDefinition("*.gif", FileTypeEnum.Image)}

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(_dir, True)
    End Sub

    ''' <summary>
    ''' Each argument becomes one line of the file, so an empty string gives a blank line. The full
    ''' path is returned for Parser.
    ''' </summary>
    Private Function WriteLog(ByVal name As String, ByVal ParamArray lines As String()) As String
        Dim path As String = IO.Path.Combine(_dir, name)
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    ''' <summary>
    ''' All given files go into one Parser, which is read until GetNextRecord returns Nothing. bytes
    ''' is set on each call but never checked.
    ''' </summary>
    Private Function ReadAll(ByVal zone As String, ByVal ParamArray files As String()) As List(Of WebLogEntry)
        Dim p As New Parser(files, FennoTor.Foundation.Types.TimeZoneInfo.FromStandardName(zone), _types)
        Dim result As New List(Of WebLogEntry)
        Dim bytes As Integer
        Dim e As WebLogEntry = p.GetNextRecord(bytes)
        Do While e IsNot Nothing
            result.Add(e)
            e = p.GetNextRecord(bytes)
        Loop
        Return result
    End Function

    <Fact>
    Public Sub W3CExtendedLogIsReadByItsFieldsDirectiveInTheServerZone()
        ' Columns are taken from the #Fields directive in order, and values are split on spaces,
        ' so the user agent keeps its plus signs. The blank lines yield no entries, which is why
        ' two entries are expected.
        Dim log As String = WriteLog("ex090701.log", "#Software: IIS", "#Date: 2009-07-01 10:00:00",
            "#Fields: date time s-ip cs-method cs-uri-stem cs-uri-query c-ip cs(User-Agent) cs(Cookie) cs(Referer) sc-status sc-bytes cs-bytes time-taken s-computername",
            "2009-07-01 10:00:00 10.0.0.1 GET /default.aspx - 192.168.1.5 Mozilla/4.0+(compatible;+MSIE+7.0;+Windows+NT+5.1) ASP.NET_SessionId=abc http://www.example.com/ 200 5120 300 150 WEB1",
            "",
            "2009-07-01 10:01:00 10.0.0.1 POST /logo.gif id=7 192.168.1.6 Mozilla/5.0+(Windows;+U;+Windows+NT+5.1;+en-US;+rv:1.8.1)+Gecko/20061208+Firefox/2.0.0 a=1;+b=2 - 302 400 900 220 WEB1",
            "")

        Dim entries As List(Of WebLogEntry) = ReadAll("America/New_York", log)

        Assert.Equal(2, entries.Count)
        Dim first As WebLogEntry = entries(0)
        ' Worked value: 10:00 in New York on 1 July 2009 is 14:00 UTC (daylight time, UTC-4), then
        ' shifted to the machine's local zone. Because of that shift the assertion holds whatever
        ' zone the test machine uses.
        Assert.Equal(System.TimeZoneInfo.ConvertTime(New Date(2009, 7, 1, 10, 0, 0), System.TimeZoneInfo.FindSystemTimeZoneById("America/New_York"), System.TimeZoneInfo.Local), first.EntryDate)
        Assert.Equal("192.168.1.5", first.ClientIPAddress.Address)
        Assert.Equal("10.0.0.1", first.ServerIPAddress.Address)
        Assert.Equal(RequestMethod.GET, first.Method)
        Assert.Equal("/default.aspx", first.UriStem)
        Assert.Equal(200, CInt(first.Status.Code))
        ' sc-bytes, cs-bytes and time-taken land in SourceClientBytes, ClientToServerBytes and
        ' TimeTaken: 5120, 300 and 150.
        Assert.Equal({5120, 300, 150}, {first.SourceClientBytes, first.ClientToServerBytes, first.TimeTaken})
        Assert.Equal("Mozilla/4.0+(compatible;+MSIE+7.0;+Windows+NT+5.1)", first.UserAgent)
        Assert.Equal("Internet Explorer 7", first.BrowserTypeVersion)
        Assert.Equal("Windows XP", first.OperatingSystem)
        Assert.Equal("abc", first.GetCookieValue("ASP.NET_SessionId"))
        Assert.Equal("http://www.example.com/", first.Referrer)
        Assert.Equal("WEB1", first.ServerComputerName)
        Assert.Equal(FileTypeEnum.Web_Page, first.FileType)
        Dim second As WebLogEntry = entries(1)
        ' On the second line the cookie field a=1;+b=2 must yield 2 for b. The Firefox agent must
        ' give Firefox/2.0.0 as browser type and version.
        Assert.Equal({"id=7", "Firefox/2.0.0", "2"}, {second.UriQuery, second.BrowserTypeVersion, second.GetCookieValue("b")})
        Assert.Equal(RequestMethod.POST, second.Method)
        Assert.Equal(FileTypeEnum.Image, second.FileType)
    End Sub

    <Fact>
    Public Sub MicrosoftIisCommaLogIsReadByColumnPosition()
        ' This format has no header line, so fields are read by position. Client IP, user, date
        ' and time come first, then service, server name, server IP, time taken, bytes in, bytes
        ' out and status; method, stem and query come last. The line of a single space must be
        ' skipped like an empty one.
        Dim log As String = WriteLog("in010320.log",
            "192.168.114.201, -, 03/20/01, 7:55:20, W3SVC2, SALES1, 172.21.13.45, 4502, 163, 3223, 200, 0, GET, /DeptLogo.gif, -,",
            " ",
            "192.168.110.54, user1, 03/20/01, 8:00:01, W3SVC2, SALES1, 172.21.13.45, 20, 300, 100, 404, 2, POST, /Default.aspx, id=3,")

        Dim entries As List(Of WebLogEntry) = ReadAll("", log)

        Assert.Equal(2, entries.Count)
        Dim e As WebLogEntry = entries(0)
        ' 03/20/01 is read as month/day/two-digit year, which gives 20 March 2001 with the time
        ' unchanged.
        Assert.Equal(New Date(2001, 3, 20, 7, 55, 20), e.EntryDate)
        Assert.Equal({"192.168.114.201", "172.21.13.45", "SALES1", "/DeptLogo.gif"}, {e.ClientIPAddress.Address, e.ServerIPAddress.Address, e.ServerComputerName, e.UriStem})
        ' In this layout time taken (4502) comes before the two byte counts (163 in, 3223 out),
        ' and the status code is 200.
        Assert.Equal({4502, 163, 3223, 200}, {e.TimeTaken, e.ClientToServerBytes, e.SourceClientBytes, CInt(e.Status.Code)})
        Assert.Equal(FileTypeEnum.Image, e.FileType)
        Assert.Equal({"user1", "id=3", "POST", "Web_Page"}, {entries(1).AuthenticatedUserName, entries(1).UriQuery, entries(1).Method.ToString, entries(1).FileType.ToString})
    End Sub

    <Fact>
    Public Sub NcsaCommonLogIsReadWithBracketedDateAndQuotedRequest()
        ' The date sits in brackets with a zone offset. The quoted request holds the method, the
        ' path and the HTTP version.
        Dim log As String = WriteLog("access.log",
            "127.0.0.1 - frank [10/Oct/2000:13:55:36 -0700] ""GET /apache_pb.gif HTTP/1.0"" 200 2326",
            "",
            "127.0.0.2 - - [11/Oct/2000:00:00:10 -0700] ""POST /index.aspx?a=1 HTTP/1.1"" 500 12")

        Dim entries As List(Of WebLogEntry) = ReadAll("", log)

        Assert.Equal(2, entries.Count)
        Dim e As WebLogEntry = entries(0)
        ' The expected time is 13:55:36 exactly as written, so the -0700 offset does not shift it
        ' here.
        Assert.Equal(New Date(2000, 10, 10, 13, 55, 36), e.EntryDate)
        Assert.Equal({"127.0.0.1", "frank", "/apache_pb.gif", "HTTP/1.0"}, {e.ClientIPAddress.Address, e.AuthenticatedUserName, e.UriStem, e.HttpVersion})
        Assert.Equal({200, 2326}, {CInt(e.Status.Code), e.SourceClientBytes})
        Assert.Equal(FileTypeEnum.Image, e.FileType)
        ' "/index.aspx?a=1" is split at the question mark into the stem /index.aspx and the query
        ' a=1.
        Assert.Equal({"/index.aspx", "a=1", "POST"}, {entries(1).UriStem, entries(1).UriQuery, entries(1).Method.ToString})
    End Sub

    <Fact>
    Public Sub TwoFilesAreMergedInTimeOrder()
        Dim a As String = WriteLog("a.log", "#Fields: date time cs-uri-stem", "2009-07-01 10:00:00 /a1.aspx", "2009-07-01 10:02:00 /a2.aspx")
        ' The records of both files are interleaved by timestamp, not read file by file. That
        ' gives b1 at 09:59, a1 at 10:00, b2 at 10:01, a2 at 10:02 and b3 at 10:03.
        Dim b As String = WriteLog("b.log", "#Fields: date time cs-uri-stem", "2009-07-01 09:59:00 /b1.aspx", "2009-07-01 10:01:00 /b2.aspx", "2009-07-01 10:03:00 /b3.aspx")

        Dim stems As String() = ReadAll("", a, b).Select(Function(e) e.UriStem).ToArray

        Assert.Equal({"/b1.aspx", "/a1.aspx", "/b2.aspx", "/a2.aspx", "/b3.aspx"}, stems)
    End Sub

    ' A line that ends in LF alone stays a line of its own, also before one that ends in CR LF.
    <Fact>
    Public Sub ZippedLogIsReadFromTheArchive()
        Dim zipPath As String = IO.Path.Combine(_dir, "logs.zip")
        ' Both Using blocks must close before the parser runs, so that the entry and the archive
        ' are complete on disk.
        Using archive As New IO.Compression.ZipArchive(IO.File.Create(zipPath), IO.Compression.ZipArchiveMode.Create)
            Using w As New IO.StreamWriter(archive.CreateEntry("ex090701.log").Open())
                w.Write("#Fields: date time c-ip cs-uri-stem" & vbLf & "2009-07-01 10:00:00 1.2.3.4 /a.aspx" & vbCrLf & "2009-07-01 10:00:01 1.2.3.4 /b.gif" & vbCrLf)
            End Using
        End Using

        ' The .zip path is passed just like a log path, and the parser reads the log entry inside
        ' it.
        Dim entries As List(Of WebLogEntry) = ReadAll("", zipPath)

        Assert.Equal({"/a.aspx", "/b.gif"}, entries.Select(Function(e) e.UriStem).ToArray)
        Assert.Equal("1.2.3.4", entries(1).ClientIPAddress.Address)
    End Sub

    <Fact>
    Public Sub UnknownFieldNameAndShortLineStopTheRead()
        Dim unknown As String = WriteLog("u.log", "#Fields: date time x-custom", "2009-07-01 10:00:00 1")
        Dim shortLine As String = WriteLog("s.log", "#Fields: date time c-ip sc-status", "2009-07-01 10:00:00 1.2.3.4")

        ' A field name the parser does not know stops the read with the first message. In the
        ' second file, four fields but only three values leave parameter number 3 (counted from
        ' zero, sc-status) without a value. Both messages are matched exactly.
        Assert.Equal("Unknown Field Name: x-custom", Assert.ThrowsAny(Of Exception)(Function() ReadAll("", unknown)).Message)
        Assert.Equal("Parse() Exception: Value not found for parameter number 3", Assert.ThrowsAny(Of Exception)(Function() ReadAll("", shortLine)).Message)
    End Sub

    ''' <summary>
    ''' _answer is the reply the handler gives; zero leaves the event unhandled. _messages keeps
    ''' every error message raised, in order.
    ''' </summary>
    Private _answer As LogFileEvents.AvailableActions
    Private _messages As New List(Of String)

    ''' <summary>
    ''' Handled and SelectedAction are only set when an answer has been chosen. Otherwise the parser
    ''' goes on as if no handler had answered.
    ''' </summary>
    Private Sub AnswerAccessError(ByVal ErrorMessage As String, ByVal AvailableActions As Integer, ByRef SelectedAction As LogFileEvents.AvailableActions, ByRef Handled As Boolean)
        _messages.Add(ErrorMessage)
        If _answer <> 0 Then
            SelectedAction = _answer
            Handled = True
        End If
    End Sub

    <Fact>
    Public Sub MissingLogOrZipAsksTheHandlerToRetryOrCancel()
        Dim missingLog As String = IO.Path.Combine(_dir, "gone.log")
        Dim missingZip As String = IO.Path.Combine(_dir, "gone.zip")
        Dim good As String = WriteLog("ok.log", "#Fields: date time cs-uri-stem", "2009-07-01 10:00:00 /a.aspx")
        Dim message As String = Nothing
        Dim zone As FennoTor.Foundation.Types.TimeZoneInfo = FennoTor.Foundation.Types.TimeZoneInfo.FromStandardName("")
        ' The event is reached through the LogFileEvents type rather than an instance, so the
        ' handler must be removed in Finally. Otherwise it would still answer in later tests.
        AddHandler LogFileEvents.OnLogFileAccessError, AddressOf AnswerAccessError
        Try
            ' Not handled: the read stops with the message.
            Assert.Equal("File " & missingZip & " does not exist.", Assert.Throws(Of LogFileAccessException)(Function() New Parser({missingZip}, zone, _types)).Message)

            ' Retry: the missing file is dropped and the others are read.
            _answer = LogFileEvents.AvailableActions.Retry
            ' With Retry the only file is dropped, so IsValid is False with the no-files message.
            ' Given a missing zip plus a good log, the good log's one record is still read.
            Assert.False(New Parser({missingLog}, zone, _types).IsValid(message))
            Assert.Equal("No valid log files provided.", message)
            Assert.Equal(1, ReadAll("", missingZip, good).Count)

            ' Cancel: the action is cancelled.
            _answer = LogFileEvents.AvailableActions.Cancel
            ' With Cancel, the constructor itself throws ActionCanceledException.
            Assert.Throws(Of ActionCanceledException)(Function() New Parser({missingLog}, zone, _types))
        Finally
            RemoveHandler LogFileEvents.OnLogFileAccessError, AddressOf AnswerAccessError
        End Try
        ' Four messages are expected, one per missing file per Parser built: the unhandled zip,
        ' the log under Retry, the zip under Retry, and the log under Cancel.
        Assert.Equal({"File " & missingZip & " does not exist.", "File " & missingLog & " does not exist.", "File " & missingZip & " does not exist.", "File " & missingLog & " does not exist."}, _messages)
    End Sub

End Class
