' Turns the lines of a W3C extended web server log into WebLogEntry objects, one entry per data
' line. IsDirective picks out lines starting with "#", and HandleDirective handles them: a
' "#Fields:" line sets the column order that Parse later reads by position, and a "#Date:" line
' sets the date each entry starts from. Parse splits a data line on spaces and converts each
' column according to its mapped field. The User-Agent column goes through a chain of helpers that
' cut the agent string into product tokens, choose a browser and an operating system from them,
' and translate both through shared lookup tables. A "#Fields:" directive must be handled before
' Parse is called, otherwise Parse throws.
#Region " Imports "

Imports System
Imports System.Collections
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.WebLogParser.Types.Enumerations


#End Region

Namespace Rules

    Public Class W3CLogParser : Inherits LogParserBase


#Region " Constructors "

        ''' <summary>
        ''' Both lookup tables are Shared, so only the first instance constructed builds them; later
        ''' instances find them already set and reuse them.
        ''' </summary>
        Public Sub New()
            If _browserNameMappingTable Is Nothing Then
                CreateBrowserNameMappingTable()
            End If

            If _operatingSystemMappingTable Is Nothing Then
                CreateOperatingSystemMappingTable()
            End If
        End Sub

#End Region

#Region " Private Methods "

        ''' <summary>
        ''' Keys are raw platform tokens such as "Windows NT 5.1". FindTokenInHashTable looks them
        ''' up with the Hashtable's default comparer, so a key matches only when case and spacing
        ''' agree exactly; "windows nt 5.1" finds nothing and the raw token is kept.
        ''' </summary>
        Private Sub CreateOperatingSystemMappingTable()
            _operatingSystemMappingTable = New Hashtable
            _operatingSystemMappingTable("Windows NT 6.0") = "Windows Vista"
            _operatingSystemMappingTable("Windows NT 5.2") = "Windows Server 2003; Windows XP x64 Edition"
            _operatingSystemMappingTable("Windows NT 5.1") = "Windows XP"
            _operatingSystemMappingTable("Windows NT 5.01") = "Windows 2000"
            _operatingSystemMappingTable("Windows NT 5.0") = "Windows 2000"
            _operatingSystemMappingTable("Windows NT 4.0") = "Microsoft Windows NT 4.0"
            _operatingSystemMappingTable("Windows NT") = "Microsoft Windows NT 4.0"
            _operatingSystemMappingTable("WinNT") = "Microsoft Windows NT 4.0"
            _operatingSystemMappingTable("WinNT4.0") = "Microsoft Windows NT 4.0"
            _operatingSystemMappingTable("Win 9x 4.90") = "Windows Millenium Edition (Windows ME)"
            _operatingSystemMappingTable("Windows 98") = "Windows 98"
            _operatingSystemMappingTable("Win98") = "Windows 98"
            _operatingSystemMappingTable("Win32") = "Win95/98/ME/NT/2000/XP"
            _operatingSystemMappingTable("Windows 95") = "Windows 95"
            _operatingSystemMappingTable("Win95") = "Windows 95"
            _operatingSystemMappingTable("Windows CE") = "Windows CE"
        End Sub

        ''' <summary>
        ''' Keys are browser tokens as GetInfoFromUserAgentString produces them, such as "MSIE 6.0"
        ''' taken from a "compatible" comment; ParseUserAgentInfo keeps any token that has no entry
        ''' unchanged.
        ''' </summary>
        Private Sub CreateBrowserNameMappingTable()
            _browserNameMappingTable = New Hashtable
            _browserNameMappingTable("MSIE 8.0") = "Internet Explorer 8"
            _browserNameMappingTable("MSIE 7.0") = "Internet Explorer 7"
            _browserNameMappingTable("MSIE 7.0b") = "Internet Explorer 7"
            _browserNameMappingTable("MSIE 6.0") = "Internet Explorer 6"
            _browserNameMappingTable("MSIE 6.0b") = "Internet Explorer 6"
            _browserNameMappingTable("MSIE 5.5") = "Internet Explorer 5.5"
            _browserNameMappingTable("MSIE 5.01") = "Internet Explorer 5"
            _browserNameMappingTable("MSIE 5.0") = "Internet Explorer 5"
            _browserNameMappingTable("MSIE 5.00") = "Internet Explorer 5"
            _browserNameMappingTable("MSIE 5.0b1") = "Internet Explorer 5"
            _browserNameMappingTable("MSIE 4.01") = "Internet Explorer 4"
            _browserNameMappingTable("WebCapture 3.0") = "WebCapture Bot"
            _browserNameMappingTable("AOL 9.0") = "America Online 9.0"
            _browserNameMappingTable("Crazy Browser 1.0.5") = "Crazy Browser 1.0"
            _browserNameMappingTable("Crazy Browser 1.0.1") = "Crazy Browser 1.0"
            _browserNameMappingTable("Crazy Browser 2.0.0 Beta 1") = "Crazy Browser 2.0"
            _browserNameMappingTable("Avant Browser [avantbrowser.com]") = "Avant"
        End Sub

#End Region

#Region " IWebLogParser Implementations "

        ''' <summary>
        ''' Replaces the whole column list, so a later "#Fields:" line governs all lines after it.
        ''' Names are split on single spaces after trimming, so two adjacent spaces produce an empty
        ''' name and GetFieldEnumByName throws. A Nothing argument leaves an empty array, which
        ''' Parse rejects.
        ''' </summary>
        Public Overrides Sub SetFieldNames(ByVal FieldNames As String)
            Dim fields As New ArrayList
            Dim sfield As String

            If FieldNames IsNot Nothing Then
                For Each sfield In FieldNames.Trim.Split(" "c)
                    fields.Add(GetFieldEnumByName(sfield.Trim))
                Next
            End If

            ' Each field's position in this array is the column index Parse reads its value from.
            _logFileFields = DirectCast(fields.ToArray(GetType(LogFileField)), LogFileField())
        End Sub

        ''' <summary>
        ''' Matching is exact and case-sensitive on the W3C field identifiers. Any unlisted
        ''' identifier, including an empty one, throws, which rejects the whole "#Fields:" line
        ''' instead of skipping that one column.
        ''' </summary>
        Public Function GetFieldEnumByName(ByVal FieldName As String) As LogFileField
            Select Case FieldName
                Case "date" : Return LogFileField.EntryDate
                Case "time" : Return LogFileField.EntryTime
                Case "c-ip" : Return LogFileField.ClientIPAddress
                Case "s-ip" : Return LogFileField.ServerIPAddress
                Case "cs-method" : Return LogFileField.Method
                Case "cs-uri-stem" : Return LogFileField.UriStem
                Case "cs-uri-query" : Return LogFileField.UriQuery
                Case "sc-status" : Return LogFileField.Status
                Case "sc-bytes" : Return LogFileField.SourceClientBytes
                Case "cs-bytes" : Return LogFileField.ClientToServerBytes
                Case "cs-username" : Return LogFileField.AuthenticatedUserName
                Case "time-taken" : Return LogFileField.TimeTaken
                Case "cs-version" : Return LogFileField.HttpVersion
                Case "cs-host" : Return LogFileField.Host
                Case "cs(User-Agent)" : Return LogFileField.UserAgent
                Case "cs(Cookie)" : Return LogFileField.Cookies
                Case "cs(Referer)" : Return LogFileField.Referrer
                Case "s-port" : Return LogFileField.ServerPort
                Case "sc-substatus" : Return LogFileField.SubStatus
                Case "sc-win32-status" : Return LogFileField.Win32Status
                Case "s-sitename" : Return LogFileField.ServerSiteName
                Case "s-computername" : Return LogFileField.ServerComputerName

                Case Else : Throw New System.Exception("Unknown Field Name: " + FieldName)
            End Select
        End Function

        ' Parses weblog entries of this format (default IIS Log format + Host header):
        Public Overrides Function Parse(ByVal s As String) As WebLogEntry
            ' Columns are read by position: the n-th space-separated value is converted according
            ' to the n-th entry of _logFileFields. Values beyond the field count are ignored,
            ' while a line with fewer values than fields throws.
            Dim logentry As WebLogEntry
            Dim entryvalues() As String
            Dim sfieldvalue As String
            Dim fieldIndex As Integer
            Dim chsep() As Char
            Dim litem As Integer
            Dim uaLogField As LogFileField

            ' A Nothing line is an error, whereas a blank line returns Nothing below.
            If s Is Nothing Then
                Throw New System.Exception("Parse() Exception: No string provided")
            End If

            ' An empty array comes from SetFieldNames(Nothing). A "#Fields:" line with no names
            ' after it throws in GetFieldEnumByName before it can get here.
            If _logFileFields Is Nothing Then
                Throw New System.Exception("Parse() Exception: No field name mappings provided")
            ElseIf _logFileFields.GetLength(0) = 0 Then
                Throw New System.Exception("Parse() Exception: No field name mappings provided")
            End If

            ' Blank or whitespace-only lines give Nothing instead of an entry, so callers must
            ' allow for a Nothing result.
            If s.Trim.Equals(String.Empty) Then
                Return Nothing
            End If

            ' Splitting is on single spaces, so no column value can contain a space. The cookie
            ' and user-agent helpers turn "+" back into a space or strip it.
            entryvalues = s.Split(New Char() {" "c})
            logentry = New WebLogEntry
            ' The entry starts on the date from the last "#Date:" directive, so lines without a
            ' date column still get a full timestamp once the time column adds its time of day.
            logentry.EntryDate = _currentDate.Date

            For fieldIndex = 0 To (_logFileFields.GetLength(0) - 1)
                ' Checked before indexing so a short line raises a descriptive exception instead
                ' of an index error; with three mapped fields, a two-value line fails at
                ' fieldIndex 2.
                If entryvalues.GetLength(0) - 1 < fieldIndex Then
                    Throw New System.Exception("Parse() Exception: Value not found for parameter number " + fieldIndex.ToString)
                End If

                ' Retrieve current parameter value
                sfieldvalue = entryvalues(fieldIndex).Trim

                ' Only process non-empty parameter values
                If Not sfieldvalue Is Nothing AndAlso Not sfieldvalue.Equals("-") AndAlso Not sfieldvalue.Equals(String.Empty) Then
                    ' Values equal to "-" never reach this Select, so those properties keep their
                    ' defaults.
                    Select Case _logFileFields(fieldIndex)
                        Case LogFileField.EntryTime
                            ' Adds the logged time of day to whatever date EntryDate holds at this
                            ' point, then converts the sum with _timeZone.GetLocalTime. The date
                            ' case keeps only the date part, so a date column listed after the
                            ' time column would discard this time; date must come before time in
                            ' "#Fields:" for both to take effect.
                            logentry.EntryDate = _timeZone.GetLocalTime(logentry.EntryDate.Add(Convert.ToDateTime(sfieldvalue).TimeOfDay))

                        Case LogFileField.EntryDate
                            ' Only the date part is kept; the time case adds the time of day.
                            logentry.EntryDate = Convert.ToDateTime(sfieldvalue).Date

                        Case LogFileField.ClientIPAddress
                            logentry.ClientIPAddress = New IPAddress(sfieldvalue)

                        Case LogFileField.UriStem
                            ' Apostrophes are removed from the stem, so "/a'b.htm" is stored as
                            ' "/ab.htm".
                            logentry.UriStem = sfieldvalue.Replace("'", "")

                        Case LogFileField.Method
                            logentry.Method = MapMethodValue(sfieldvalue)

                        Case LogFileField.Status
                            logentry.Status = New HttpRequestStatus(sfieldvalue)

                        Case LogFileField.AuthenticatedUserName
                            logentry.AuthenticatedUserName = sfieldvalue

                        Case LogFileField.ClientToServerBytes
                            ' Convert.ToInt32 throws on non-numeric text or on values outside the
                            ' Int32 range, which aborts the whole line; the same holds for the
                            ' sc-bytes and time-taken columns.
                            logentry.ClientToServerBytes = Convert.ToInt32(sfieldvalue)

                        Case LogFileField.Cookies
                            logentry.Cookies = ParseCookies(sfieldvalue)

                        Case LogFileField.Host
                            logentry.Host = sfieldvalue

                        Case LogFileField.HttpVersion
                            logentry.HttpVersion = sfieldvalue

                        Case LogFileField.Referrer
                            logentry.Referrer = sfieldvalue

                        Case LogFileField.ServerIPAddress
                            logentry.ServerIPAddress = New IPAddress(sfieldvalue)

                        Case LogFileField.SourceClientBytes
                            logentry.SourceClientBytes = Convert.ToInt32(sfieldvalue)

                        Case LogFileField.TimeTaken
                            logentry.TimeTaken = Convert.ToInt32(sfieldvalue)

                        Case LogFileField.UriQuery
                            logentry.UriQuery = sfieldvalue

                        Case LogFileField.UserAgent
                            ' Both outputs are written through ByRef, so the entry gets the mapped
                            ' browser and operating system, while the raw agent text is stored
                            ' separately on the next line.
                            ParseUserAgentInfo(sfieldvalue, logentry.BrowserTypeVersion, logentry.OperatingSystem)
                            logentry.UserAgent = sfieldvalue

                        Case LogFileField.ServerPort
                            logentry.ServerPort = sfieldvalue

                        Case LogFileField.SubStatus
                            logentry.SubStatus = sfieldvalue

                        Case LogFileField.Win32Status
                            logentry.Win32Status = sfieldvalue

                        Case LogFileField.ServerSiteName
                            logentry.ServerSiteName = sfieldvalue

                        Case LogFileField.ServerComputerName
                            logentry.ServerComputerName = sfieldvalue

                    End Select
                End If
            Next

            Return logentry
        End Function

        ''' <summary>
        ''' Splits on ";" and keys each cookie by the text before its first "=", so a value may
        ''' itself contain "=". Tokens without "=" are dropped, and a repeated name keeps its last
        ''' value. Example: "a=1;+b=x=y;flag" gives a→"1" and b→"x=y". Nothing gives an empty table.
        ''' </summary>
        Private Function ParseCookies(ByVal CookiesString As String) As Hashtable
            Dim cookies As New Hashtable
            Dim cookiestokens() As String
            Dim equalsIndex As Integer
            Dim cookielabel As String
            Dim cookievalue As String

            If Not (CookiesString Is Nothing) Then
                cookiestokens = CookiesString.Split(New Char() {";"c})

                For Each cookietoken As String In cookiestokens
                    equalsIndex = cookietoken.IndexOf("=")

                    If equalsIndex > -1 Then
                        Dim nameStart As Integer = 0

                        ' A single leading "+" is left out of the name, so "+b=2" is stored under
                        ' "b"; any "+" inside the value is kept.
                        If cookietoken.StartsWith("+") Then
                            nameStart = 1
                        End If

                        cookielabel = cookietoken.Substring(nameStart, equalsIndex - nameStart)
                        cookievalue = cookietoken.Substring(equalsIndex + 1)

                        cookies(cookielabel) = cookievalue
                    End If
                Next
            End If

            Return cookies
        End Function

        ''' <summary>
        ''' Derives readable browser and OS names from an agent string. GetInfoFromUserAgentString
        ''' extracts raw tokens, then each token is translated through its shared Hashtable, and the
        ''' raw token is kept when no key matches. Example:
        ''' "Mozilla/4.0+(compatible;+MSIE+6.0;+Windows+NT+5.1)" gives the raw tokens "MSIE 6.0" and
        ''' "Windows NT 5.1", which map to "Internet Explorer 6" and "Windows XP".
        ''' </summary>
        Private Sub ParseUserAgentInfo(ByVal UserAgent As String, ByRef BrowserTypeVersion As String, ByRef OperatingSystem As String)
            ' Mapping of browser product names and versions to internal representation
            Dim chsep() As Char
            Dim agentinf As String
            Dim commentinfo As String
            Dim platformInfo As String
            Dim platformmajorver As String
            Dim platformver As String

            ' A Nothing or blank agent returns before any assignment, leaving both ByRef outputs
            ' as they were.
            If UserAgent Is Nothing OrElse UserAgent.Trim.Equals(String.Empty) Then
                Return
            End If

            ' Both values are always replaced by the lookups below.
            BrowserTypeVersion = UserAgent
            OperatingSystem = UserAgent

            chsep = New Char() {"+"c, "("c, ")"c, ";"c}

            agentinf = String.Empty
            commentinfo = String.Empty
            platformver = String.Empty
            platformmajorver = String.Empty
            platformInfo = String.Empty

            ' agentinf and platformInfo start as String.Empty, so if no product token is found
            ' both outputs end up empty rather than holding the raw agent.
            GetInfoFromUserAgentString(UserAgent, agentinf, platformInfo)

            ' Exact-key lookup; Nothing means there is no mapping, and the next step falls back to
            ' the raw token.
            BrowserTypeVersion = FindTokenInHashTable(agentinf, _browserNameMappingTable)

            If BrowserTypeVersion Is Nothing Then
                BrowserTypeVersion = agentinf
            End If

            ' Same lookup for the platform token: "Windows NT 5.1" becomes "Windows XP" and
            ' "WinNT" becomes "Microsoft Windows NT 4.0".
            OperatingSystem = FindTokenInHashTable(platformInfo, _operatingSystemMappingTable)

            If OperatingSystem Is Nothing Then
                OperatingSystem = platformInfo
            End If

            If Not commentinfo.Equals(String.Empty) Then
                BrowserTypeVersion = MapBrowserNameVersion(commentinfo)
            End If

            If Not platformmajorver.Equals(String.Empty) Then
                OperatingSystem = MapOperatingSystemVersion(platformmajorver)
            End If
        End Sub

#Region " IWebLogParser Implementation "

        ''' <summary>
        ''' Only "#Fields:" and "#Date:" records have an effect; other directives are ignored.
        ''' record must not be Nothing, because StartsWith is called on it directly, so callers test
        ''' it with IsDirective first.
        ''' </summary>
        Public Overrides Sub HandleDirective(ByVal record As String)
            If record.StartsWith("#Fields: ") Then
                ' "Fields: ".Length is 8, one less than the length of "#Fields: ", so the
                ' substring keeps a leading space. "#Fields: date time" passes " date time", and
                ' SetFieldNames trims it before splitting.
                SetFieldNames(record.Substring("Fields: ".Length))
            ElseIf record.StartsWith("#Date: ") Then
                ' Only the date part is kept, and Parse adds each line's time of day to it.
                ' Convert.ToDateTime reads the text with the current culture and throws on text it
                ' cannot parse.
                _currentDate = Convert.ToDateTime(record.Substring("#Date: ".Length)).Date
            End If
        End Sub

        ''' <summary>
        ''' Any line beginning with "#" counts as a directive; a Nothing record returns False
        ''' instead of throwing.
        ''' </summary>
        Public Overrides Function IsDirective(ByVal record As String) As Boolean
            Return Not record Is Nothing AndAlso record.StartsWith("#")
        End Function

#End Region


        ' This function maps a browser-exposed client browser name and version to an internally accepted representation
        Private Shared Function MapBrowserNameVersion(ByVal Browser As String) As String

            ' Linear, case-insensitive scan of the shared array; the first matching row wins, and
            ' a name with no match is returned unchanged.
            For ict As Integer = 0 To _browserNameMapping.GetLength(0) - 1
                If String.Compare(Browser, _browserNameMapping(ict, 0), True) = 0 Then
                    Return _browserNameMapping(ict, 1)
                End If
            Next

            Return Browser

        End Function

        ''' <summary>
        ''' Same first-match, case-insensitive scan over _operatingSystemMapping; input with no
        ''' matching row comes back as given.
        ''' </summary>
        Private Shared Function MapOperatingSystemVersion(ByVal OS As String) As String

            For ict As Integer = 0 To _operatingSystemMapping.GetLength(0) - 1
                If String.Compare(OS, _operatingSystemMapping(ict, 0), True) = 0 Then
                    Return _operatingSystemMapping(ict, 1)
                End If
            Next

            Return OS

        End Function

        ''' <summary>
        ''' A Nothing table or a missing key gives Nothing, which callers treat as the signal to
        ''' keep the untranslated token. tok must not be Nothing, because the Hashtable indexer
        ''' rejects a Nothing key.
        ''' </summary>
        Private Shared Function FindTokenInHashTable(ByVal tok As String, ByVal table As Hashtable) As String
            Dim translation As Object = Nothing

            If Not table Is Nothing Then
                translation = table(tok)
            End If

            If Not translation Is Nothing Then
                Return CStr(translation)
            End If

            Return Nothing
        End Function

        ''' <summary>
        ''' Compares trimmed text case-insensitively. The loop does not stop at a hit, so the last
        ''' matching row wins, and Nothing is returned when no row matches. tok and every key must
        ''' be non-Nothing, because Trim is called on them.
        ''' </summary>
        Private Shared Function FindTokenInTable(ByVal tok As String, ByVal table As String(,)) As String
            Dim ict As Integer
            Dim translation As String

            translation = Nothing

            For ict = 0 To table.GetLength(0) - 1
                If String.Compare(tok.Trim, table(ict, 0).Trim, True) = 0 Then
                    translation = table(ict, 1)
                End If
            Next

            Return translation
        End Function

        ' This method retrieves a set of information from a given
        Private Function ExtractProductsFromAgentString(ByVal UserAgent As String) As String()
            ' Tokens are defined as:
            ' token = product [ '/' product-version ]
            ' product = [A-Za-z][^/]*
            ' product-version = [A-Za-z][^\s]*

            ' Comment portions are between (), comment-like delimiters may be used between them.  They are used to label the tokens.

            ' Examples:
            ' Mozilla/4.0 (compatible; MSIE 4.01; Windows 98)
            ' Mozilla/5.0 (Windows; U; Windows NT 5.1; en-US; rv:1.8.1) Gecko/20061208 Firefox/2.0.0
            ' NCSA_Mosaic/2.0 (Windows 3.1)
            ' Lynx/2.8.5rel.1 libwww-FM/2.14
            ' MSNBOT_0.9
            ' Mozilla/3.0Gold (Win16; I)
            ' Mozilla/4.0 (Win16; I)
            ' Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; .NET CLR 1.1.4322; .NET CLR 2.0.50727; .NET CLR 3.0.4506.2152; .NET CLR 3.5.30729; Alexa Toolbar)
            ' Mozilla/5.0 (Windows; U; Windows NT 5.1; en-US; rv:1.8.0.1) Gecko/20060111 Firefox/1.5.0.1
            ' Mozilla/5.0 (Windows; U; Windows NT 5.1; en-US; rv:1.9) Gecko/2008052906 Firefox/3.0
            ' Mozilla/4.0 (compatible; MSIE 4.01; Windows 95)
            ' Mozilla/4.0 (compatible; MSIE 4.01; Windows 98)
            ' Mozilla/4.0 (compatible; MSIE 4.01; Windows NT)
            ' Mozilla/4.0 (compatible; MSIE 4.01; Windows NT 5.0)
            ' Mozilla/4.5 [en]C-Cera2 (WinNT; I)
            ' Mozilla/4.5 [en]C-Dase2 (Win98; I)
            ' Mozilla/4.5 [en]C-Vase2 (Win95; I)
            ' Mozilla/4.5 [en]Cera2 (Win98; U)
            ' Mozilla/4.7 (Macintosh; U; PPC)
            ' Mozilla/4.7 (WinNT; I)
            ' Mozilla/5.0 (compatible; MSIE 6.1; Windows XP; .NET CLR 1.1.4322; .NET CLR 2.0.50727)
            ' Mozilla/5.0 (compatible; MSIE 7.0; Windows NT 6.0; WOW64; SLCC1; .NET CLR 2.0.50727; Media Center PC 5.0; .NET CLR 1.1.4322; .NET CLR 3.5.30729; .NET CLR 3.0.04506; .NET4.0C)
            ' Mozilla/5.0 (iPhone; U; CPU iOS 2_0 like Mac OS X; ja-jp) AppleWebKit/525.18.1 (KHTML, like Gecko) Version/3.1.1 Mobile/XXXXXX Safari/525.20
            ' Opera/8.01 (J2ME/MIDP; Opera Mini/1.0.1479/HiFi; SonyEricsson P900; no; U; ssr/1.33; Profile/MIDP-2.0 Configuration/CLDC-1.1; en; ) Opera 8.01

            ' Mozilla/4.0 (PDA; AvantGo 6.0; Nokia-7650/2.0; Linux 2.2.5-rmk1-embeddix) NetFront/2.2 AvantGo-JP/3.2

            ' -- Yahoo Crawlers --
            ' YahooSeeker/1.0 (compatible; Mozilla 4.0; MSIE 5.5; yahooseeker at yahoo-inc dot com ; http://help.yahoo.com/help/us/shop/merchant/)
            ' Mozilla/2.0 (compatible; Ask Jeeves/Teoma; http://sp.ask.com/docs/about/tech_crawling.html)
            ' msnbot/1.0 (+http://search.msn.com/msnbot.htm)
            ' MSNBot/0.9 (MSNBOT_0.9 site verification; +http://search.msn.com/msnbot.htm)

            ' Mozilla/4.0 (MobilePhone MC2139/05.21u) NetFront/2.0
            ' Opera/9.02 (Windows NT 5.1; U; ja)
            ' Mozilla/4.0 (PDA; PalmOS/sony/model prmr/Revision:1.1.30 (en)) NetFront/3.0
            ' DoCoMo/2.0 P900i(c100;TB;W24H17)
            ' Vodafone/1.0/V903T/TJPJC2351587/7.0.4 Browser/VF-NetFront/3.3 Profile/MIDP-1.0 Configuration/CLDC-1.0 Ext-J-PB
            ' SEC-SGHT809/1.0 NetFront/3.3 Profile/MIDP-2.0 Configuration/CLDC-1.1 Ext-J-PB
            ' Mozilla/4.0 (PDA; KDDI-SA32; U; NetFront/1.1)/G'zOne TS13
            ' SoftBank/1.0/910T/TJ001/SN111111111111111 Browser/NetFront/3.4 Profile/MIDP-2.0 Configuration/CLDC-1.1

            ' AppleCoreMedia/1.0.0.7O11 (iPhone; U; CPU like Mac OS X; ja_jp)

            ' Remove + from the user agent string
            UserAgent = UserAgent.Replace("+", " ")

            ' Each match takes a product name up to "/" or whitespace, an optional "/version", an
            ' optional two-letter bracketed tag such as "[en]", and the first following
            ' parenthesized comment without nested parentheses. Example: "Lynx/2.8.5rel.1
            ' libwww-FM/2.14" gives the tokens "Lynx/2.8.5rel.1" and "libwww-FM/2.14".
            Dim reg As New Regex("^([^/\s]*)(/([^\s]*))?([\s]*\[[a-zA-Z][a-zA-Z]\])?[\s]*(\(([^()])*\))?")

            Dim al As New ArrayList

            ' Process user agent string and identify the 

            While Not UserAgent Is Nothing AndAlso UserAgent.Length > 0
                Dim mtch As Match

                mtch = reg.Match(UserAgent)

                ' Any non-empty remainder starts with a character the pattern consumes (a name
                ' character, "/" or whitespace), so each pass shortens the string and the loop
                ' ends. The match is anchored at the start, so IndexOf finds it at position 0.
                If mtch.Success Then
                    ' Add the found token to the results
                    al.Add(mtch.Value.Trim)
                    ' Advance the pointer into the original string
                    UserAgent = UserAgent.Substring(UserAgent.IndexOf(mtch.Value) + mtch.Value.Length).Trim
                Else
                    Exit While
                End If
            End While

            Return DirectCast(al.ToArray(GetType(String)), String())
        End Function

        ' This method tokenizes a useragent string from an http request to extract its product/version machinereadable segments of data.
        Private Sub GetInfoFromUserAgentString(ByVal UserAgent As String, ByRef BrowserVersion As String, ByRef OperatingSystem As String)
            ' A Static local in an instance method, so each parser instance keeps its own cache.
            ' It is keyed by the exact raw agent string and holds "browser;os" as found before
            ' table mapping. Entries are never removed.
            Static uaanalysis As New Hashtable
            Dim result As String
            Dim uaproducts() As String
            Dim tokens() As String
            Dim comments() As String
            Dim browserproductversioninfo As String

            result = Nothing

            If Not uaanalysis(UserAgent) Is Nothing Then
                result = CType(uaanalysis(UserAgent), String)

                tokens = result.Split(New Char() {";"c})

                ' A cached pair is used only when it splits into exactly two parts; if either part
                ' contains ";", the agent is analyzed again and its entry rewritten.
                If tokens.GetLength(0) = 2 Then
                    BrowserVersion = tokens(0)
                    OperatingSystem = tokens(1)
                    Return
                End If
            End If

            uaproducts = ExtractProductsFromAgentString(UserAgent)

            If Not uaproducts Is Nothing AndAlso uaproducts.GetLength(0) > 0 Then
                ' Only the first product token's comment drives browser and OS detection; comments
                ' in later tokens are never examined.
                comments = GetCommentsFromProductInformation(uaproducts(0))

                BrowserVersion = String.Empty

                ' Retrieve browser product/version
                ' - Mozilla-compatible browsers use first field if alpha = 'mozilla' as a version identifier in a string formatted as product[/version]
                If uaproducts(0).StartsWith("Mozilla", StringComparison.CurrentCultureIgnoreCase) AndAlso Not comments Is Nothing AndAlso comments.GetLength(0) > 0 AndAlso String.Compare(comments(0), "compatible", True) = 0 Then
                    ' Note that for compatible browsers, the third field is the product information (except for Netscape, where version info is found in same as Mozilla icompatible)
                    If comments.GetLength(0) >= 2 Then
                        ' For "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1)" this takes
                        ' "MSIE 6.0". If "compatible" is the only comment, nothing is set here and
                        ' the checks below run.
                        BrowserVersion = comments(1)
                    End If
                End If

                ' AndAlso short-circuits: the explicit-name check runs only when no compatible
                ' token was found, and the cloak check runs only when that one fails. Each check
                ' writes BrowserVersion only when it returns True. For a Firefox agent, the
                ' separate "Firefox/2.0.0" token is chosen by the explicit check.
                If BrowserVersion.Equals(String.Empty) AndAlso Not ExplicitlyIdentifiedBrowserProduct(uaproducts, BrowserVersion) AndAlso Not CheckForCloakedProducts(uaproducts, BrowserVersion) Then
                    If uaproducts(0).StartsWith("Mozilla", StringComparison.CurrentCultureIgnoreCase) Then
                        browserproductversioninfo = GetProductVersionFromProductString(uaproducts(0))

                        ' The versions are compared as strings, character by character, so "4.7"
                        ' sorts before "5.0" and "Mozilla/4.7 (WinNT; I)" reports "Netscape/4.7".
                        If browserproductversioninfo < "5.0" Then
                            BrowserVersion = String.Format("Netscape/{0}", browserproductversioninfo)
                        Else
                            BrowserVersion = String.Format("Mozilla/{0}", browserproductversioninfo)
                        End If
                    Else
                        ' Takes the first token's text up to its first whitespace and removes
                        ' every "/", so "msnbot/1.0 (...)" gives "msnbot1.0".
                        BrowserVersion = GetProductVersionFromProductStringWithoutComments(uaproducts(0))
                    End If
                End If

                ' Runs for every agent with at least one token, including Firefox agents whose
                ' first comment is "Windows".
                OperatingSystem = GetOperatingSystemFromComments(comments)
            End If

            ' Written even when no product was found, in which case the empty pair ";" is cached.
            uaanalysis(UserAgent) = String.Format("{0};{1}", BrowserVersion, OperatingSystem)
        End Sub

        ''' <summary>
        ''' Collects each comment that starts, case-insensitively, with one of the OS prefixes. A
        ''' single hit is returned as is; otherwise GetMostRelevantOperatingSystem chooses, and it
        ''' returns String.Empty when there are no hits. Comments must not be Nothing.
        ''' </summary>
        Private Function GetOperatingSystemFromComments(ByVal Comments() As String) As String
            Dim oslist() As String
            Dim matches As ArrayList

            oslist = New String() {"win", "linux", "macintosh", "mac os x", "freebsd", "netbsd", "openbsd", "sunos", "Amiga", "BeOS", "IRIX", "OS/2", "Warp"}
            matches = New ArrayList

            For Each comm As String In Comments
                For Each osi As String In oslist
                    If comm.StartsWith(osi, StringComparison.CurrentCultureIgnoreCase) Then
                        matches.Add(comm)
                    End If
                Next
            Next

            If matches.Count = 1 Then
                Return CStr(matches(0))
            End If

            Return GetMostRelevantOperatingSystem(matches)
        End Function

        ''' <summary>
        ''' Keeps the last match that is not exactly "Windows" (case-insensitive); a bare "Windows"
        ''' is kept only while nothing has been chosen yet. Both {"Windows", "Windows NT 5.1"} and
        ''' {"Windows NT 5.1", "Windows"} give "Windows NT 5.1".
        ''' </summary>
        Private Function GetMostRelevantOperatingSystem(ByVal matches As ArrayList) As String
            Dim windowsversion As String

            windowsversion = String.Empty

            For Each osmatch As String In matches
                ' Give windows identifier preference
                If windowsversion.Equals(String.Empty) OrElse String.Compare(osmatch, "Windows", True) <> 0 Then
                    windowsversion = osmatch
                End If
            Next

            Return windowsversion
        End Function

        Private Function GetProductVersionFromProductString(ByVal ProductString As String) As String
            ' Returns the text from the first "/" up to the next whitespace, with slashes removed;
            ' "Mozilla/4.7 (WinNT; I)" gives "4.7". With no "/", the result is String.Empty.
            Dim reg As New Regex("(/[^\s]*)")
            Return reg.Match(ProductString).Value.Replace("/", String.Empty)
        End Function

        Private Function GetProductVersionFromProductStringWithoutComments(ByVal ProductString As String) As String
            ' The pattern matches at position 0 and stops at the first whitespace, so a following
            ' comment is left out; every "/" in that text is removed, not just the first.
            Dim reg As New Regex("([^\s]*)")
            Return reg.Match(ProductString).Value.Replace("/", String.Empty)
        End Function

        ''' <summary>
        ''' Looks for the listed wrapper browser names anywhere inside any product token,
        ''' case-insensitively. Tokens are scanned in order, and the first hit sets the output to
        ''' that whole token, parentheses included.
        ''' </summary>
        Private Function CheckForCloakedProducts(ByVal ProductList() As String, ByRef ProductNameVersion As String) As Boolean
            Dim cloaks() As String = New String() {"Avant Browser", "Crazy Browser", "AOL", "America Online"}

            If ProductList Is Nothing Then
                Return False
            End If

            For Each prod As String In ProductList
                For Each cloak As String In cloaks
                    If prod.IndexOf(cloak, StringComparison.CurrentCultureIgnoreCase) > -1 Then
                        ProductNameVersion = prod

                        Return True
                    End If
                Next
            Next

            Return False
        End Function

        ''' <summary>
        ''' A token qualifies only if it starts with one of the names (case-insensitive); tokens are
        ''' scanned in order and the first hit wins. The output is the token's text before any "(",
        ''' trailing space included, so "Opera/9.02 (Windows NT 5.1; U; ja)" gives "Opera/9.02 ".
        ''' </summary>
        Private Function ExplicitlyIdentifiedBrowserProduct(ByVal ProductList() As String, ByRef ProductNameVersion As String) As Boolean
            Dim uniquebrowsernames() As String = New String() {"FireFox", "NetScape", "Safari", "Camino", "Mosaic", "Opera", "Galeon"}
            Dim reg As Regex

            reg = New Regex("([^(])*")

            For Each prod As String In ProductList
                For Each uniquebrowsername As String In uniquebrowsernames
                    If prod.StartsWith(uniquebrowsername, StringComparison.CurrentCultureIgnoreCase) Then
                        ProductNameVersion = reg.Match(prod).Value

                        Return True
                    End If
                Next
            Next

            Return False
        End Function

        Private Function GetCommentsFromProductInformation(ByVal ProductInfo As String) As String()
            ' Changed to first occurence only

            Dim reg As New Regex("(\(([^()])*\))")
            ' Only the first parenthesized group without nested parentheses is used. Its text is
            ' split on ";", trimmed, and empty pieces are dropped, so "(compatible; MSIE 6.0; )"
            ' gives "compatible" and "MSIE 6.0". No group gives an empty array, never Nothing.
            Dim comments As New ArrayList
            Dim commentmatch As Match
            Dim tokens() As String

            ' Extract '(...)' sequences
            ' Tokenize each sequence with ';' and combine results into the resulting collection
            commentmatch = reg.Match(ProductInfo)

            If commentmatch.Success Then
                tokens = commentmatch.Value.Replace("(", String.Empty).Replace(")", String.Empty).Split(New Char() {";"c})

                For Each token As String In tokens
                    If Not token Is Nothing AndAlso Not token.Trim().Equals(String.Empty) Then
                        comments.Add(token.Trim)
                    End If
                Next
            End If

            Return DirectCast(comments.ToArray(GetType(String)), String())
        End Function

#End Region

#Region " Private Declarations "

        ''' <summary>
        ''' Column-to-field map set by SetFieldNames; until a "#Fields:" directive arrives it is
        ''' Nothing, and Parse throws.
        ''' </summary>
        Private _logFileFields() As LogFileField

        ''' <summary>
        ''' Shared by all instances and built once by the first constructor call; ParseUserAgentInfo
        ''' uses them for exact-key lookups.
        ''' </summary>
        Private Shared _browserNameMappingTable As Hashtable
        Private Shared _operatingSystemMappingTable As Hashtable

        ''' <summary>
        ''' Used by MapBrowserNameVersion for case-insensitive, first-match lookups.
        ''' </summary>
        Private Shared _browserNameMapping(,) As String = {{"MSIE 8.0", "Internet Explorer 8"}, _
                                                           {"MSIE 7.0", "Internet Explorer 7"}, _
                                                           {"MSIE 7.0b", "Internet Explorer 7"}, _
                                                           {"MSIE 6.0", "Internet Explorer 6"}, _
                                                           {"MSIE 6.0b", "Internet Explorer 6"}, _
                                                           {"MSIE 5.5", "Internet Explorer 5.5"}, _
                                                           {"MSIE 5.01", "Internet Explorer 5"}, _
                                                           {"MSIE 5.0", "Internet Explorer 5"}, _
                                                           {"MSIE 5.00", "Internet Explorer 5"}, _
                                                           {"MSIE 5.0b1", "Internet Explorer 5"}, _
                                                           {"MSIE 4.01", "Internet Explorer 4"}, _
                                                           {"WebCapture 3.0", "WebCapture Bot"}, _
                                                           {"AOL 9.0", "America Online 9.0"}, _
                                                           {"Crazy Browser 1.0.5", "Crazy Browser 1.0"}, _
                                                           {"Crazy Browser 1.0.1", "Crazy Browser 1.0"}, _
                                                           {"Crazy Browser 2.0.0 Beta 1", "Crazy Browser 2.0"}, _
                                                           {"Avant Browser [avantbrowser.com]", "Avant"}}


        ''' <summary>
        ''' Used by MapOperatingSystemVersion in the same way.
        ''' </summary>
        Private Shared _operatingSystemMapping(,) As String = {{"Windows NT 6.0", "Windows Vista"}, _
                                                               {"Windows NT 6.1", "Windows 7"}, _
                                                               {"Windows NT 5.2", "Windows Server 2003; Windows XP x64 Edition"}, _
                                                               {"Windows NT 5.1", "Windows XP"}, _
                                                               {"Windows NT 5.01", "Windows 2000"}, _
                                                               {"Windows NT 5.0", "Windows 2000"}, _
                                                               {"Windows NT 4.0", "Microsoft Windows NT 4.0"}, _
                                                               {"Windows NT", "Microsoft Windows NT 4.0"}, _
                                                               {"WinNT", "Microsoft Windows NT 4.0"}, _
                                                               {"WinNT4.0", "Microsoft Windows NT 4.0"}, _
                                                               {"Win 9x 4.90", "Windows Millenium Edition (Windows ME)"}, _
                                                               {"Windows 98", "Windows 98"}, _
                                                               {"Win98", "Windows 98"}, _
                                                               {"Win32", "Win95/98/ME/NT/2000/XP"}, _
                                                               {"Windows 95", "Windows 95"}, _
                                                               {"Win95", "Windows 95"}, _
                                                               {"Windows CE", "Windows CE"}}


        Private Shared SPACE_SEPARATOR_STRING() As String = New String() {" "}
#End Region
    End Class

End Namespace
