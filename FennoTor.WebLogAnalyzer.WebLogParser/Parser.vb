Option Strict On
Option Explicit On

' this class implements a coordinator for parallel log files as well as a collection
' of parsers according to a modular design with a loosely-coupled ParserBase to which
' distinct, per-log-type parsers may adapt themselves so as to provide an interface
' to this parser class
Public Class Parser

    Private _logFiles As New ArrayList
    Private _timeZone As Foundation.Types.TimeZoneInfo
    Private _fileTypeDefinitions() As WebLogAnalyzer.Types.FileTypeDefinition


    ''' <summary>
    ''' Returns False only when no file passed validation. Message is left untouched when the
    ''' result is True.
    ''' </summary>
    Public Function IsValid(ByRef Message As String) As Boolean
        If _logFiles Is Nothing OrElse _logFiles.Count = 0 Then
            Message = "No valid log files provided."
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Files whose IsValid is False are dropped without error. A Nothing array yields a parser
    ''' with no files.
    ''' </summary>
    Public Sub New(ByVal LogFileNames() As String, ByVal TimeZone As Foundation.Types.TimeZoneInfo, ByVal FileTypeDefinitions() As WebLogAnalyzer.Types.FileTypeDefinition)
        If LogFileNames Is Nothing = False Then
            For Each FilePath As String In LogFileNames
                Dim thisFile As New ExternalLogFile(FilePath, TimeZone, FileTypeDefinitions)
                If thisFile Is Nothing = False AndAlso thisFile.IsValid = True Then _logFiles.Add(thisFile)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sums LogFileSize over the accepted files only.
    ''' </summary>
    Public Function GetTotalLogFileSize() As ULong
        Dim total As ULong
        For Each thisFile As ExternalLogFile In _logFiles
            total += thisFile.LogFileSize
        Next

        Return total

    End Function

    ''' <summary>
    ''' Merges the files by time by returning the current entry with the earliest EntryDate
    ''' among the open files. The strict "&gt;" keeps the earlier file in list order on ties.
    ''' Returns Nothing with BytesReadIn 0 once every file is closed.
    ''' </summary>
    Public Function GetNextRecord(ByRef BytesReadIn As Integer) As WebLogAnalyzer.Types.WebLogEntry
        Dim nextEntry As WebLogAnalyzer.Types.WebLogEntry = Nothing

        BytesReadIn = 0

        Dim nextFile As ExternalLogFile = Nothing
        For Each thisFile As ExternalLogFile In _logFiles
            If thisFile.IsOpen _
                AndAlso (nextFile Is Nothing OrElse nextFile.CurrentEntry.EntryDate > thisFile.CurrentEntry.EntryDate) _
                Then nextFile = thisFile
        Next

        If nextFile Is Nothing = False Then
            nextEntry = nextFile.CurrentEntry
            BytesReadIn = nextFile.BytesReadIn
            ' Advancing must come after the entry and byte count are read, or the following
            ' record would be returned instead.
            nextFile.AdvanceToNextRecordAutoDetect()
        End If

        Return nextEntry
    End Function

End Class
