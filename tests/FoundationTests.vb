Imports Xunit
Imports FennoTor.Foundation.Text
Imports FennoTor.Foundation.ExceptionManagement.Windows
Imports ServerZone = FennoTor.Foundation.Types.TimeZoneInfo

' The Foundation classes that log reading, the project editor and the error report rest on.
Public Class FoundationTests

    <Fact>
    Public Sub LogTimeIsConvertedFromTheServerZoneAndBlankMeansThisMachine()
        ' A clock time as written in a log, with no zone attached.
        Dim logTime As New Date(2009, 7, 1, 10, 0, 0)
        ' 10:00 in New York in July (EDT, UTC-4) is 14:00 UTC.
        Assert.Equal(New Date(2009, 7, 1, 14, 0, 0, DateTimeKind.Utc).ToLocalTime(), ServerZone.FromStandardName("America/New_York").GetLocalTime(logTime))
        ' With no zone name, the time is returned unchanged, as if the server ran on this machine.
        Assert.Equal(logTime, ServerZone.FromStandardName(Nothing).GetLocalTime(logTime))
    End Sub

    <Fact>
    Public Sub EveryZoneShownInTheEditorGivesBackItsOwnStandardName()
        For Each zone As ServerZone In ServerZone.GetTimeZones()
            Dim name As String = ServerZone.GetStandardNameFromDisplayName(zone.DisplayName)
            ' Going from display name to standard name and back must return the same zone, because
            ' the editor shows display names but the project keeps standard names.
            Assert.Equal(zone.DisplayName, New ServerZone(name).DisplayName)
        Next
        ' The display name includes the standard name it was built from.
        Assert.Contains("America/New_York", New ServerZone("America/New_York").DisplayName)
    End Sub

    <Fact>
    Public Sub QuotedNcsaFieldsStayWhole()
        Dim line As String = "127.0.0.1 - frank  ""10/Oct/2000:13:55:36 -0700"" ""GET /apache_pb.gif HTTP/1.0"" 200 2326"
        ' As NcsaLogParser.Parse calls it: quotes dropped, the doubled space makes no empty field.
        Dim fields As String() = StringHelper.Split(line, " ", """", False, True)
        Assert.Equal(New String() {"127.0.0.1", "-", "frank", "10/Oct/2000:13:55:36 -0700", "GET /apache_pb.gif HTTP/1.0", "200", "2326"}, fields)
        ' As format detection calls it: 7 fields mean NCSA; the quotes stay.
        fields = StringHelper.Split(line, " ", """", True, True)
        Assert.Equal(7, fields.Length)
        Assert.Equal("""GET /apache_pb.gif HTTP/1.0""", fields(4))
        ' Without merging, every delimiter ends a field.
        Assert.Equal(New String() {"a", "", "b"}, StringHelper.Split("a  b", " ", """", False, False))
    End Sub

    <Fact>
    Public Sub FileTypePatternsMatchTheWholeUri()
        ' The third argument chooses whether case is ignored. With it False, ".ASPX" does not
        ' match "*.aspx".
        Assert.True(StringHelper.WildStrCmp("*.aspx", "/shop/Default.ASPX", True))
        Assert.False(StringHelper.WildStrCmp("*.aspx", "/shop/Default.ASPX", False))
        ' The pattern must cover the whole URI, so trailing text after ".aspx" means no match.
        Assert.False(StringHelper.WildStrCmp("*.aspx", "/default.aspx.bak", True))
        ' The asterisk spans any run of characters, slashes included, while "?" stands for exactly
        ' one character.
        Assert.True(StringHelper.WildStrCmp("*/img/*.g?f", "/site/img/logo.gif", True))
        Assert.False(StringHelper.WildStrCmp("*.htm", "/index.html", True))
    End Sub

    <Fact>
    Public Sub ZippedLogIsReadLineByLine()
        Dim zipPath As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
        ' Disposing the archive also closes the file stream it was given, so the zip is complete
        ' on disk before it is read below.
        Using archive As New System.IO.Compression.ZipArchive(IO.File.Create(zipPath), System.IO.Compression.ZipArchiveMode.Create)
            Using writer As New IO.StreamWriter(archive.CreateEntry("logs/ex090701.log").Open())
                ' One CRLF, one bare LF and no final newline, to check that each ending splits
                ' lines and that the last line is still returned.
                writer.Write("#Fields: date time" & vbCrLf & "2009-07-01 10:00:00" & vbLf & "last line")
            End Using
        End Using
        Try
            Dim entries As FennoTor.Foundation.DataCompression.Interfaces.ZipFileEntry() = New FennoTor.Foundation.DataCompression.Interfaces.ZipFile(zipPath).ZipFileEntries
            Dim entry = entries(0)
            Assert.Equal("logs/ex090701.log", entry.Name)
            Assert.True(entry.OpenRead())
            Assert.Equal("#Fields: date time", entry.ReadLine())
            Assert.Equal("2009-07-01 10:00:00", entry.ReadLine())
            Assert.Equal("last line", entry.ReadLine())
            ' Null marks the end of the entry.
            Assert.Null(entry.ReadLine())
            ' The entry is closed so the file can be deleted in Finally.
            entry.Close()
            ' Naming an entry the archive does not hold fails at construction time.
            Assert.Throws(Of IO.FileNotFoundException)(Function() New FennoTor.Foundation.DataCompression.Interfaces.ZipFileEntry(zipPath, "absent.log"))
        Finally
            IO.File.Delete(zipPath)
        End Try
    End Sub

    <Fact>
    Public Sub UnhandledExceptionReachesTheReportOnlyWhenTheUserSendsIt()
        Dim reported As New List(Of String)
        UnhandledExceptionManager.AddHandler(False)
        ' Collects each report text instead of sending it anywhere.
        UnhandledExceptionManager.SendExceptionReportDelegate = Sub(details) reported.Add(details)

        ' The dialog's answer: Send Report is its AcceptButton, Do Not Send Report its CancelButton.
        Dim send As Boolean
        ' The timer ticks on the UI thread, including inside the modal dialog's message loop, and
        ' there it presses the button for the current answer.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each form As Form In Application.OpenForms
                                           If form.Name = "FormUnhandledException" Then
                                               CType(If(send, form.AcceptButton, form.CancelButton), Button).PerformClick()
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            ' The flag is set before each failure, so each dialog gets the answer meant for it.
            send = True
            Application.OnThreadException(New OverflowException("first failure"))
            send = False
            Application.OnThreadException(New OverflowException("second failure"))
        End Using

        ' Only the first failure was sent, and its report carries the exception type and message.
        Assert.Equal(1, reported.Count)
        Assert.Contains("System.OverflowException: first failure", reported(0))
    End Sub

End Class
