' Base for per-format web log parsers. ParseLogFile opens a file and reads it line by line. Each
' line goes to HandleDirective when IsDirective accepts it; otherwise Parse turns it into an
' entry, which is appended to the caller's LogFile. Subclasses override those three hooks. The
' base versions treat every line as a record and return Nothing from Parse. MapMethodValue is a
' shared request-method mapping for subclasses.
Option Explicit On
Option Strict On

Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.Foundation.Types

Imports System
Imports System.IO
Imports System.Diagnostics.Debug
Imports System.Collections

Public MustInherit Class LogParserBase
    Protected _currentDate As DateTime = DateTime.MinValue
    Protected _timeZone As Foundation.Types.TimeZoneInfo
    Private _fr As StreamReader
    Private _path As String = String.Empty
    Private _allLogFiles As String()
    Private OpenFiles As ArrayList

    Public Sub New()

    End Sub

    Public Sub New(ByVal LogFilePath As String, ByVal TimeZone As Foundation.Types.TimeZoneInfo)
        _path = LogFilePath
        _timeZone = TimeZone
    End Sub

    Public Sub New(ByVal LogFilePaths As String(), ByVal TimeZone As Foundation.Types.TimeZoneInfo)
        _allLogFiles = LogFilePaths
        _timeZone = TimeZone
    End Sub

    Public Overridable Sub SetFieldNames(ByVal FieldNames As String)

    End Sub

    Public Overridable Function Parse(ByVal s As String) As WebLogEntry
        Return Nothing
    End Function

    Public Overridable Function IsDirective(ByVal s As String) As Boolean
        Return False
    End Function

    Public Overridable Sub HandleDirective(ByVal record As String)

    End Sub

    Protected Sub InitializeParser()


    End Sub

    ''' <summary>
    ''' The comparison ignores case, so "get" and "Get" both map to Get. Any other method, including
    ''' Nothing or an empty string, yields NotImplemented.
    ''' </summary>
    Protected Function MapMethodValue(ByVal methodValue As String) As Enumerations.RequestMethod
        If String.Compare(methodValue, "GET", True) = 0 Then
            Return Enumerations.RequestMethod.Get
        ElseIf String.Compare(methodValue, "POST", True) = 0 Then
            Return Enumerations.RequestMethod.Post
        ElseIf String.Compare(methodValue, "HEAD", True) = 0 Then
            Return Enumerations.RequestMethod.Head
        Else
            Return Enumerations.RequestMethod.NotImplemented
        End If
    End Function

    Public Sub SetLogFilePath(ByVal Path As String)
        _path = Path
    End Sub

    Public Sub SetLogFilePath(ByVal Path As String())
        _allLogFiles = Path
    End Sub

    Public Sub SetLocalTimeZone(ByVal TimeZone As Foundation.Types.TimeZoneInfo)
        Me._timeZone = TimeZone
    End Sub

    ''' <summary>
    ''' The LogFile is ByRef, so a caller passing Nothing receives the newly created instance;
    ''' otherwise entries are appended to the existing one.
    ''' </summary>
    Public Sub ParseLogFile(ByVal path As String, ByRef logFile As LogFile)
        Dim FileInfo As New System.IO.FileInfo(path)

        If FileInfo.Exists = False Then Throw New Exception("Log File " & path & "does not exist")

        ' The reader is closed in the Finally block, so it is released even if Parse or
        ' HandleDirective throws.
        _fr = File.OpenText(path)
        If _fr Is Nothing Then
            Throw New Exception("Unable to open file: " & path)
        End If

        Dim record As String
        Dim wle As WebLogEntry
        Try
            If logFile Is Nothing Then
                logFile = New LogFile()
            End If
            While True
                record = _fr.ReadLine()
                ' ReadLine returns Nothing only at end of file; an empty line comes back as an
                ' empty string and still goes to Parse.
                If record Is Nothing Then
                    Exit While
                End If

                If IsDirective(record) = True Then
                    HandleDirective(record)
                Else
                    wle = Parse(record)
                    ' Whatever Parse returns is added, including Nothing when a subclass skips a
                    ' line.
                    logFile.LogEntries.Add(wle)
                End If

            End While

        Finally
            If _fr Is Nothing = False Then
                _fr.Close()
            End If
        End Try
    End Sub


End Class
