Imports System.IO
Imports FennoTor.Foundation.DataCompression.Zip

''' <summary>
''' Represents a classified collection of files and folders.
''' </summary>
Public Class ZipFile
#Region " Private Variables "
#End Region

#Region " Public Properties "
    Private _zipFileEntries() As ZipFileEntry
    ''' <summary>
    ''' Retrieves the list of entries from the zip file
    ''' </summary>
    Public ReadOnly Property ZipFileEntries() As ZipFileEntry()
        Get
            Return _zipFileEntries
        End Get
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new instance of this ZipFile using the specified zip file on disk
    ''' </summary>
    ''' <param name="ZipFileLocation">Physical file location on disk of the zip file</param>
    Public Sub New(ByVal ZipFileLocation As String)
        ' Checking first reports a missing archive as FileNotFoundException with its path,
        ' before the archive is opened.
        If (Not File.Exists(ZipFileLocation)) Then
            Throw New FileNotFoundException("Zip file " & ZipFileLocation & " does not exist.")
        End If

        Dim zipEntryCount As Integer
        Dim newZipFile As New Zip.ZipFile(ZipFileLocation)

        zipEntryCount = CInt(newZipFile.Count)

        ' An empty archive leaves ZipFileEntries as Nothing rather than an empty array, so
        ' callers must check for Nothing.
        If (zipEntryCount > 0) Then
            ReDim _zipFileEntries(0 To zipEntryCount - 1)

            For i As Integer = 0 To zipEntryCount - 1
                ' Each entry opens its own copy of the archive from the path, so closing
                ' newZipFile below leaves those entries unaffected.
                _zipFileEntries(i) = New ZipFileEntry(ZipFileLocation, newZipFile.EntryByIndex(i).Name)
            Next
        End If

        newZipFile.Close()
    End Sub
#End Region

End Class
