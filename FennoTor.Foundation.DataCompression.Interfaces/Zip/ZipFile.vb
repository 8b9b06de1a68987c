Namespace Global.FennoTor.Foundation.DataCompression.Zip

    ''' <summary>
    ''' A zip archive on disk, read through System.IO.Compression. The archive file stays open
    ''' until Close.
    ''' </summary>
    Public Class ZipFile

        Private _archive As System.IO.Compression.ZipArchive

        Public Sub New(ByVal Path As String)
            _archive = New System.IO.Compression.ZipArchive(System.IO.File.OpenRead(Path), System.IO.Compression.ZipArchiveMode.Read)
        End Sub

        Public ReadOnly Property Count() As Long
            Get
                Return _archive.Entries.Count
            End Get
        End Property

        Public Function EntryByIndex(ByVal Index As Integer) As ZipEntry
            Return New ZipEntry(_archive.Entries(Index))
        End Function

        ''' <summary>
        ''' Returns the entry with this full name, or Nothing when the archive has none.
        ''' </summary>
        Public Function GetEntry(ByVal Name As String) As ZipEntry
            Dim entry As System.IO.Compression.ZipArchiveEntry = _archive.GetEntry(Name)
            If entry Is Nothing Then Return Nothing
            Return New ZipEntry(entry)
        End Function

        ''' <summary>
        ''' Opens the uncompressed contents of an entry of this archive for reading.
        ''' </summary>
        Public Function GetInputStream(ByVal Entry As ZipEntry) As System.IO.Stream
            Return Entry.ArchiveEntry.Open()
        End Function

        Public Sub Close()
            _archive.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' One entry of a ZipFile.
    ''' </summary>
    Public Class ZipEntry

        Friend ReadOnly ArchiveEntry As System.IO.Compression.ZipArchiveEntry

        Friend Sub New(ByVal Entry As System.IO.Compression.ZipArchiveEntry)
            ArchiveEntry = Entry
        End Sub

        ''' <summary>
        ''' The full name of the entry inside the archive, with its folders.
        ''' </summary>
        Public ReadOnly Property Name() As String
            Get
                Return ArchiveEntry.FullName
            End Get
        End Property

        ''' <summary>
        ''' The uncompressed size in bytes.
        ''' </summary>
        Public ReadOnly Property Size() As Long
            Get
                Return ArchiveEntry.Length
            End Get
        End Property

    End Class

End Namespace
