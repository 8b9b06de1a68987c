' Reads a web server log, either a plain text file or the first entry of a .zip archive, one line
' at a time and turns each data line into a WebLogEntry. The constructor opens the source and
' immediately advances to the first record, so CurrentEntry is ready once it returns.
' AdvanceToNextRecordAutoDetect reads lines until one yields an entry, detecting the format from
' the first suitable line and then creating the matching parser, which also receives directive
' lines. Reaching end of input closes the reader, clears CurrentEntry and makes IsOpen false,
' which stops further reads.
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.Foundation.Text
Imports FennoTor.Foundation.Types
Imports FennoTor.Foundation.DataCompression.Interfaces
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.WebLogParser.Rules
Imports FennoTor.WebLogAnalyzer.Types.Exceptions
Imports FennoTor.WebLogAnalyzer.Types.Exceptions.LogFileExceptions

Public Class ExternalLogFile
    Private _currentRecord As String
    Private _file As System.IO.StreamReader
    Private _filePath As String
    ''' <summary>
    ''' Characters consumed by the last advance, summed from line lengths without line terminators;
    ''' reset to 0 at the start of each advance.
    ''' </summary>
    Private _bytesReadIn As Integer
    Private _currentEntry As WebLogEntry
    Private _format As Enumerations.LogFileFormat
    Private _parser As LogParserBase
    Private _isValid As Boolean = False
    Private _isZipArchive As Boolean = False
    ''' <summary>
    ''' Set only for .zip input, where it is read in place of _file.
    ''' </summary>
    Private _zipFileEntry As ZipFileEntry
    Private _serverTimeZone As TimeZoneInfo
    ''' <summary>
    ''' Stays NotDetected until a line of more than two characters is recognised; once set it is
    ''' never reset, so one parser serves the rest of the file.
    ''' </summary>
    Private _detectedFormat As Enumerations.LogFileFormat = WebLogAnalyzer.Types.Enumerations.LogFileFormat.NotDetected
    Private _fileTypeDefinitions As FileTypeDefinition()


    ''' <summary>
    ''' _isValid reflects only whether Open returned True, so a file with no data lines is still
    ''' valid with CurrentEntry Nothing; exceptions thrown by Open propagate out of the constructor.
    ''' </summary>
    Public Sub New(ByVal FilePath As String, ByVal TimeZone As TimeZoneInfo, ByVal FileTypeDefinitions As FileTypeDefinition())
        _filePath = FilePath
        _serverTimeZone = TimeZone
        _fileTypeDefinitions = FileTypeDefinitions

        If Open() Then
            AdvanceToNextRecordAutoDetect()
            _isValid = True
        Else
            _isValid = False
        End If
    End Sub


    Public ReadOnly Property IsValid() As Boolean
        Get
            Return _isValid
        End Get
    End Property


    Public ReadOnly Property CurrentEntry() As WebLogEntry
        Get

            Return _currentEntry
        End Get
    End Property


    Public ReadOnly Property BytesReadIn() As Integer
        Get
            Return _bytesReadIn
        End Get
    End Property


    ''' <summary>
    ''' For a zip this is the reported size of the entry being read, otherwise the file's length on
    ''' disk; it is 0 when neither is available, for example once a zip has been fully read and its
    ''' entry cleared.
    ''' </summary>
    Public ReadOnly Property LogFileSize() As ULong
        Get
            Dim File As System.IO.FileInfo

            If _isZipArchive Then
                If Not _zipFileEntry Is Nothing Then
                    Return CULng(_zipFileEntry.Size)
                End If

            Else

                If Not _filePath Is Nothing Then
                    File = New System.IO.FileInfo(_filePath)
                    If Not File Is Nothing AndAlso File.Exists Then
                        Return CULng(File.Length)
                    End If
                End If
            End If

            Return 0
        End Get
    End Property


    ''' <summary>
    ''' True while the active reader is set; ProcessEndOfFile clears it at end of input.
    ''' </summary>
    Public ReadOnly Property IsOpen() As Boolean
        Get

            If _isZipArchive Then
                Return Not _zipFileEntry Is Nothing

            Else

                Return Not _file Is Nothing
            End If
        End Get
    End Property


    ''' <summary>
    ''' Setting a new path does not reopen anything, since Open runs only from the constructor; it
    ''' only changes what LogFileSize measures for non-zip input.
    ''' </summary>
    Public Property FilePath() As String
        Get

            Return _filePath
        End Get

        Set(ByVal Value As String)
            _filePath = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns True when a reader was set up or a .zip was opened; an archive with no entries still
    ''' returns True but leaves IsOpen false. Failures go to the access-error event, whose answer
    ''' decides the outcome.
    ''' </summary>
    Private Function Open() As Boolean
        Dim FileInformation As System.IO.FileInfo

        Try

            If _filePath Is Nothing Then
                Throw New Exception("Empty file path provided.")
            End If

            If Not System.IO.File.Exists(_filePath) Then
                Throw New Exception("File " & _filePath & " does not exist.")
            End If

            FileInformation = New System.IO.FileInfo(_filePath)

            ' The extension test ignores case, so .ZIP is also read as an archive.
            If Not FileInformation Is Nothing AndAlso String.Compare(FileInformation.Extension, ".zip", True) = 0 Then
                _isZipArchive = True

                OpenZipArchive()

            Else
                _file = System.IO.File.OpenText(_filePath)
                If _file Is Nothing Then
                    Throw New Exception("File " & _filePath & " does not exist.")
                End If
            End If

        Catch ex As Exception
            Dim selectedAction As LogFileEvents.AvailableActions
            Dim handled As Boolean = False

            ' inform users of this error
            Call LogFileEvents.RaiseLogFileAccessErrorEvent(ex.Message, LogFileEvents.AvailableActions.Retry Or LogFileEvents.AvailableActions.Cancel, selectedAction, handled)

            ' An error no handler reports as handled becomes a LogFileAccessException; a handled
            ' error answered with Retry or any other action except Cancel makes Open return False.
            If handled Then

                ' check if we are supposed to retry
                If selectedAction = LogFileEvents.AvailableActions.Retry Then

                    _file = Nothing

                    ' check if we are supposed to abort
                ElseIf selectedAction = LogFileEvents.AvailableActions.Cancel Then
                    Throw New ActionCanceledException

                End If

            Else

                ' we can't recover from this, just abort
                Throw New LogFileAccessException(ex.Message)
            End If

            Return False

        End Try

        Return True
    End Function


    ''' <summary>
    ''' Gives the same values as CurrentEntry and BytesReadIn, but Nothing and 0 once the reader is
    ''' closed.
    ''' </summary>
    Public Function GetCurrentRecord(ByRef BytesReadIn As Integer) As WebLogEntry

        If IsOpen Then

            BytesReadIn = _bytesReadIn
            Return _currentEntry

        Else

            BytesReadIn = 0
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Lines read before a format is detected are consumed without being parsed. Directive
    ''' lines feed the parser and reading goes on, blank lines are passed over, and the first
    ''' other line becomes CurrentEntry. For example, a 40-character directive followed by a
    ''' 120-character entry leaves BytesReadIn at 160.
    ''' </summary>
    Public Sub AdvanceToNextRecordAutoDetect()

        _bytesReadIn = 0

        ' The loop ends either at end of input or when an entry is produced; if the reader is
        ' already closed, only the byte count is reset and the previous CurrentEntry is left as it
        ' was.
        Do While IsOpen

            If _isZipArchive Then
                _currentRecord = _zipFileEntry.ReadLine()

            Else
                _currentRecord = _file.ReadLine()
            End If

            If _currentRecord Is Nothing Then

                ProcessEndOfFile()
                Exit Sub

            Else

                _bytesReadIn += _currentRecord.Length
            End If

            ' Lines of two characters or fewer never take part in detection, and before a format
            ' is known they are skipped.
            If _detectedFormat = WebLogAnalyzer.Types.Enumerations.LogFileFormat.NotDetected AndAlso _currentRecord.Length > 2 Then
                ' Each branch builds a fresh parser and hands it the server time zone before any
                ' line is parsed.
                Select Case DetermineLogFileFormatFromCurrentRecord(_currentRecord)

                    Case WebLogAnalyzer.Types.Enumerations.LogFileFormat.ExtendedW3CLogFormat
                        _detectedFormat = WebLogAnalyzer.Types.Enumerations.LogFileFormat.ExtendedW3CLogFormat
                        _parser = New MsIISLogParser()
                        _parser.SetLocalTimeZone(_serverTimeZone)

                    Case WebLogAnalyzer.Types.Enumerations.LogFileFormat.NcsaLogFormat
                        _detectedFormat = WebLogAnalyzer.Types.Enumerations.LogFileFormat.NcsaLogFormat
                        _parser = New NcsaLogParser()
                        _parser.SetLocalTimeZone(_serverTimeZone)

                    Case WebLogAnalyzer.Types.Enumerations.LogFileFormat.W3CLogFormat
                        _detectedFormat = WebLogAnalyzer.Types.Enumerations.LogFileFormat.W3CLogFormat
                        _parser = New W3CLogParser()
                        _parser.SetLocalTimeZone(_serverTimeZone)

                End Select
            End If

            ' The line that triggered detection also falls through here, so it reaches the new
            ' parser instead of being discarded.
            If Not _detectedFormat = WebLogAnalyzer.Types.Enumerations.LogFileFormat.NotDetected Then
                ' Directives update parser state instead of producing an entry, so they must reach
                ' the same parser instance that later parses the data lines.
                If _parser.IsDirective(_currentRecord) Then
                    _parser.HandleDirective(_currentRecord)

                ElseIf _currentRecord.Trim.Length > 0 Then
                    _currentEntry = _parser.Parse(_currentRecord)
                    SetAdditionalAttributes(_currentEntry)

                    Exit Sub
                End If
            End If
        Loop
    End Sub


    ''' <summary>
    ''' Sets _detectedFormat directly as well as returning it. A line starting with '#' selects
    ''' W3CLogFormat; otherwise the field count decides, and any count other than 15 or 7 leaves the
    ''' format unchanged so the next line is tried.
    ''' </summary>
    Private Function DetermineLogFileFormatFromCurrentRecord(ByVal CurrentRecord As String) As Enumerations.LogFileFormat
        Dim Parts() As String

        If Not CurrentRecord Is Nothing Then

            If CurrentRecord.StartsWith("#") Then
                _detectedFormat = WebLogAnalyzer.Types.Enumerations.LogFileFormat.W3CLogFormat

            Else

                ' Square brackets are rewritten as double quotes so a bracketed timestamp is
                ' grouped like quoted text; an NCSA line of host, ident, user, [time], "request",
                ' status and bytes then gives 7 parts.
                Parts = StringHelper.Split(CurrentRecord.Replace("[", """").Replace("]", """"), Space(1), """", True, True)

                With Parts.GetLength(0)

                    If .Equals(15) Then
                        ' 15 Possible Fields
                        _detectedFormat = WebLogAnalyzer.Types.Enumerations.LogFileFormat.ExtendedW3CLogFormat

                    ElseIf .Equals(7) Then
                        _detectedFormat = WebLogAnalyzer.Types.Enumerations.LogFileFormat.NcsaLogFormat
                    End If
                End With
            End If
        End If

        Return _detectedFormat
    End Function


    ''' <summary>
    ''' Clearing _currentEntry is how callers see end of input, and the cleared reader turns IsOpen
    ''' false, which stops the advance loop.
    ''' </summary>
    Private Sub ProcessEndOfFile()

        If _isZipArchive Then
            _zipFileEntry.Close()
            _zipFileEntry = Nothing

        Else
            _file.Close()
            _file = Nothing
        End If

        _currentRecord = Nothing
        _currentEntry = Nothing
    End Sub


    ''' <summary>
    ''' Only the first entry of the archive is read; with no entries, _zipFileEntry stays Nothing
    ''' and the file is treated as closed.
    ''' </summary>
    Private Sub OpenZipArchive()
        Dim ZipEntries As ZipFileEntry()
        Dim Archive As ZipFile

        Archive = New ZipFile(_filePath)
        ZipEntries = Archive.ZipFileEntries

        If Not ZipEntries Is Nothing AndAlso ZipEntries.GetLength(0) > 0 Then

            ' for now, just open the first zip file
            _zipFileEntry = ZipEntries(0)
            _zipFileEntry.OpenRead()
        End If
    End Sub


    ''' <summary>
    ''' Without definitions, FileType keeps whatever value the parser gave it.
    ''' </summary>
    Private Sub SetAdditionalAttributes(ByVal Entry As WebLogEntry)

        If Not _fileTypeDefinitions Is Nothing Then
            Entry.FileType = GetObjectType(Entry.UriStem, _fileTypeDefinitions)
        End If
    End Sub


    ''' <summary>
    ''' Definitions are tried in array order and the first whose pattern matches the URI stem wins;
    ''' a Nothing URI or no match gives Other.
    ''' </summary>
    Private Function GetObjectType(ByVal URI As String, ByVal FileTypeDefinitions As FileTypeDefinition()) As Enumerations.FileTypeEnum

        If Not FileTypeDefinitions Is Nothing AndAlso Not URI Is Nothing Then

            For Each definition As FileTypeDefinition In FileTypeDefinitions
                If StringHelper.WildStrCmp(definition.FilePattern, URI, True) Then
                    Return definition.FileType
                End If

            Next
        End If

        Return WebLogAnalyzer.Types.Enumerations.FileTypeEnum.Other
    End Function
End Class
