' Base class that gives subclasses XML persistence through an XmlSerializer built for the runtime
' type, so a derived class such as Project is written with its own public read-write properties.
' Saving serializes to a string and writes that string to disk. Loading reads the file text and
' deserializes it into a new object that the caller must cast, and the current instance is left
' unchanged. Files are written and read with the system default encoding, so both sides use the
' same one.
Imports System.IO
Imports System
Imports System.Xml
Imports System.Text

Public MustInherit Class SerializableGenericObject

    Public Sub SaveToFile(ByVal fileName As String)
        ' Creates the target folder if it is missing; GetFullPath first resolves a relative name
        ' against the current directory.
        Dim dirname As String = Path.GetDirectoryName(Path.GetFullPath(fileName))
        If Not String.IsNullOrEmpty(dirname) AndAlso Not Directory.Exists(dirname) Then Directory.CreateDirectory(dirname)

        Dim xmlText As String = Serialize()
        ' False means overwrite, so an existing file is replaced rather than appended to.
        Using sw As New StreamWriter(fileName, False, System.Text.Encoding.Default)
            sw.Write(xmlText)
        End Using
    End Sub

    'Serialize this object
    Public Function Serialize() As String
        'Serialize object and output this
        Dim oXser As New Xml.Serialization.XmlSerializer(Me.GetType)
        Dim swStringWriter As New IO.StringWriter
        oXser.Serialize(swStringWriter, Me)
        Return swStringWriter.ToString
    End Function

    ''' <summary>
    ''' Every failure, including a missing file, surfaces as a plain Exception that names the file
    ''' and keeps the original as InnerException. The Finally block closes the reader in either
    ''' case.
    ''' </summary>
    Public Function Load(ByVal strFilename As String) As Object
        Dim objectData As Object = Nothing
        Dim InputStream As StreamReader = Nothing
        Dim strXmlDoc As String

        Try
            If File.Exists(strFilename) Then
                InputStream = New StreamReader(strFilename, System.Text.Encoding.Default)

                strXmlDoc = InputStream.ReadToEnd
                objectData = DeSerialize(strXmlDoc)
            Else
                Throw New Exceptions.LogFileExceptions.LogFileException("Unable to open log file: " & strFilename)
            End If

        Catch ex As Exception
            Throw New Exception("Error deserializing from file: " & strFilename & " (" & ex.Message & ")" & vbCrLf & vbCrLf & ex.ToString, ex)
        Finally
            If Not InputStream Is Nothing Then InputStream.Close()
        End Try

        Return objectData

    End Function

    Public Function LoadFromString(ByVal SerializedString As String) As Object

        Try
            Return DeSerialize(SerializedString)

        Catch ex As Exception
            ' The message embeds the whole input string along with the inner exception text.
            Throw New Exception("Error deserializing string: " & SerializedString & " (" & ex.Message & ")" & vbCrLf & vbCrLf & ex.ToString, ex)
        End Try

    End Function

    Public Function DeSerialize(ByVal strXML As String) As Object
        Dim oXser As New Xml.Serialization.XmlSerializer(Me.GetType)

        Dim strmStringReader As New IO.StringReader(strXML)
        'Deserialize an object and output this
        Return oXser.Deserialize(strmStringReader)
    End Function

End Class
