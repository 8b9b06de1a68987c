Imports System.IO

Imports System.Reflection

Public Module ReportHelper

    ''' <summary>
    ''' Returns a report definition from the Reports project as a MemoryStream.  This stream
    ''' is then used in some way (passed to a file or to the result rendering output stream).
    ''' </summary>
    ''' <param name="ReportName">The name of the report to be returned from the Reports folder</param>
    ''' <returns>MemoryStream</returns>
    Public Function GetReportDefinition(ByVal ReportName As String) As MemoryStream

        Dim bytes As Byte()
        Dim returnXML As String = String.Empty
        ' The caller owns this stream and must dispose it.
        Dim mReturnStream As MemoryStream
        Dim oReportReader As StreamReader

        'Get the current assembly
        Dim myAssembly As Assembly = Assembly.GetExecutingAssembly()

        'Create a stream from a resource of a report being returned
        oReportReader = New StreamReader(myAssembly.GetManifestResourceStream(ReportName))
        ' An unknown or misspelled resource name makes GetManifestResourceStream return
        ' Nothing, so the StreamReader above throws ArgumentNullException.
        returnXML = oReportReader.ReadToEnd()
        oReportReader.Close()
        oReportReader.Dispose()

        'Create a stream of the report
        bytes = System.Text.Encoding.UTF8.GetBytes(returnXML)
        ' The reader decoded the resource as UTF-8 unless it has a byte order mark, and the
        ' text is encoded back as UTF-8 so non-ASCII characters are kept.
        mReturnStream = New MemoryStream()
        mReturnStream.Write(bytes, 0, bytes.Length)

        'Set the position of the last action at 0 so it will not raise an error
        mReturnStream.Position = 0

        'Return the report definition as a memorystream
        Return mReturnStream

    End Function

End Module
