Imports System.IO
Imports System.Text
Imports FennoTor.Foundation.DataCompression.Zip

''' <summary>
''' Represents a single file or folder entry in a zip file.
''' </summary>
Public Class ZipFileEntry
#Region " Constants "
    ''' <summary>
    ''' Each read pulls up to 32768 bytes (32 KB) from the entry stream.
    ''' </summary>
    Private Const READ_BUFFER_LENGTH As Integer = 32768
#End Region

#Region " Private Variables "
    Private _zipFile As Zip.ZipFile
    Private _zipInputStream As Stream
    Private _zipEntryIndex As Long
    Private _zipEntry As ZipEntry

    Private _ioStream As Stream
    Private _currentReadBuffer As New StringBuilder
#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Retrieves the name of the entry
    ''' </summary>
    Public ReadOnly Property Name() As String
        Get
            If (_zipEntry Is Nothing) Then
                Return Nothing
            Else
                Return _zipEntry.Name
            End If
        End Get
    End Property

    ''' <summary>
    ''' Retrieves the size in bytes of the entry
    ''' </summary>
    Public ReadOnly Property Size() As Long
        Get
            If (_zipEntry Is Nothing) Then
                ' Nothing converts to 0 for a Long, so this branch reports a size of 0.
                Return Nothing
            Else
                Return _zipEntry.Size
            End If
        End Get
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new instance of a zipped entry
    ''' </summary>
    ''' <param name="ZipFileLocation">Physical file location on disk of the zip file containing this zipped entry</param>
    ''' <param name="ZipEntryName">Name of the entry in the zip file which this instance should represent</param>
    Public Sub New(ByVal ZipFileLocation As String, ByVal ZipEntryName As String)
        If (Not File.Exists(ZipFileLocation)) Then
            Throw New FileNotFoundException("Zip file " & ZipFileLocation & " does not exist.")
        End If

        _zipFile = New Zip.ZipFile(ZipFileLocation)
        _zipEntry = _zipFile.GetEntry(ZipEntryName)

        ' A failed lookup becomes FileNotFoundException, so every constructed instance holds
        ' an entry.
        If (_zipEntry Is Nothing) Then
            Throw New FileNotFoundException("Entry " & ZipEntryName & " not found in zip file " & ZipFileLocation)
        End If
    End Sub


#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Opens this entry's IO stream for reading operations
    ''' </summary>
    ''' <returns>Boolean indicating whether the stream was sucessfully opened</returns>
    Public Function OpenRead() As Boolean
        If (_zipEntry Is Nothing) Then
            Return False
        Else
            ' ReadLine reads from this stream, so OpenRead must return True before the first
            ' ReadLine.
            _zipInputStream = _zipFile.GetInputStream(_zipEntry)

            If (_zipInputStream Is Nothing) Then
                Return False
            End If

            Return True
        End If
    End Function

    ''' <summary>
    ''' Closes this entry's IO stream.  Should be called after all operations on this entry's stream have completed.
    ''' </summary>
    ''' <remarks>Cannot call read/write methods after closing this entry's stream</remarks>
    Public Sub Close()
        If (_zipInputStream IsNot Nothing) Then
            _zipInputStream.Close()
            _zipInputStream = Nothing
        End If

        If (_zipFile IsNot Nothing) Then
            _zipFile.Close()
        End If
    End Sub


    ''' <summary>
    ''' Returns the next line of text in the file or null if at the end of file.
    ''' </summary>
    ''' <returns>Next line of text in the file or null if at the end of file.</returns>
    ''' <remarks>File needs to be opened using OpenRead method before calling ReadLine for the first time.</remarks>
    Public Function ReadLine() As String
        Dim nextLine As String = Nothing

        ' Blocks are appended until a line feed is buffered or the stream is exhausted, so one
        ' line may span several blocks.
        Do While Not FullLineAvailableInBuffer()
            If Not ReadNextBlock() Then
                Exit Do
            End If
        Loop

        If (FullLineAvailableInBuffer()) Then
            nextLine = GetNextLineFromBuffer()
        Else
            ' At end of stream, text with no trailing line feed is returned as the last line.
            ' Only an empty buffer returns Nothing, so a blank line comes back as "".
            If (_currentReadBuffer.Length > 0) Then
                nextLine = GetRemainingTextFromBuffer()
            Else
                nextLine = Nothing
            End If
        End If

        Return nextLine

    End Function
#End Region

#Region " Private Methods "
    Private Function GetRemainingTextFromBuffer() As String
        Dim remainingText As String

        remainingText = _currentReadBuffer.ToString

        ' Emptying the buffer makes the following ReadLine return Nothing.
        _currentReadBuffer.Remove(0, remainingText.Length)

        Return remainingText.Replace(vbCrLf, "").Replace(vbLf, "")

    End Function

    Private Function GetNextLineFromBuffer() As String
        Dim index As Integer
        Dim newLine As String = Nothing
        Dim lineFeed As String = vbLf

        ' Example: buffer "ab" & vbCrLf & "cd" gives index 3. The substring "ab" & vbCrLf
        ' (length 4) is removed, "ab" is returned, and "cd" stays buffered.
        index = _currentReadBuffer.ToString.IndexOf(lineFeed)

        If (index > -1) Then
            newLine = _currentReadBuffer.ToString.Substring(0, index + lineFeed.Length)

            _currentReadBuffer.Remove(0, newLine.Length)
        End If

        If newLine IsNot Nothing Then
            ' Every CR and LF is stripped, so returned lines carry no terminators.
            Return newLine.Replace(vbCr, "").Replace(vbLf, "")
        Else
            Return Nothing
        End If

    End Function

    Private Function FullLineAvailableInBuffer() As Boolean
        ' Only LF ends a line. Text ending in a lone CR waits for more data.
        Return ((_currentReadBuffer.Length > 0) AndAlso _
                (_currentReadBuffer.ToString.IndexOf(vbLf) > -1))
    End Function

    Private Function ReadNextBlock() As Boolean
        Dim blockBuffer(READ_BUFFER_LENGTH) As Byte
        Dim bytesRead As Integer

        bytesRead = _zipInputStream.Read(blockBuffer, 0, READ_BUFFER_LENGTH)

        If bytesRead <= 0 Then
            ' Exit Function returns the Boolean default False, which ends ReadLine's read loop
            ' at end of stream.
            Exit Function
        End If

        ' ASCII decodes one byte per character, so no character is split across blocks. Bytes
        ' above 127 decode as "?".
        _currentReadBuffer.Append(New System.Text.ASCIIEncoding().GetString(blockBuffer, 0, bytesRead))

        Return (bytesRead > 0)

    End Function
#End Region

End Class
