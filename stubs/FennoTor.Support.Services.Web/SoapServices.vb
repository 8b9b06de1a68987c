' Stand-in for the two SOAP web services that part 012's proxies call, answering their document/literal
' SOAP 1.1 messages on 127.0.0.1:
' - .../LicenseManager.asmx (licence server): ActivateLicense and GetEvaluationKey always refuse
'   (Success False, with a message).
' - .../SupportManager.asmx (a small working replacement): CheckForUpdates compares the version it is sent
'   (its numeric part: a build's product version may carry a suffix, e.g. "1.0.0+<commit>") with the newest
'   version kept for the product in the versions file; ReportApplicationException stores
'   each report as a file in the report folder and answers success.

Public Class SoapServices

    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    ' Namespaces of the proxies (012 LicenseManager/Reference.vb, LicenseManager/Messages.vb, SupportManager/Reference.vb).
    Private Const LicenseMethodNs As String = "http://logtools.example/2009/07"
    Private Const LicenseTypeNs As String = "http://vendor.example/2009/07"
    Private Const SupportNs As String = "http://vendor.example/webservices"

    Private Const LicenseRefusal As String = "This license server issues no license: the request is refused."

    Private ReadOnly _listener As New Net.HttpListener
    Private ReadOnly _reportFolder As String
    Private ReadOnly _versionsFile As String

    Public Sub New(ByVal Port As Integer, ByVal ReportFolder As String, ByVal VersionsFile As String)
        _listener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        _reportFolder = ReportFolder
        _versionsFile = VersionsFile
    End Sub

    Public Sub Start()
        _listener.Start()
        Dim worker As New Threading.Thread(AddressOf Listen)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Public Sub [Stop]()
        _listener.Close()
    End Sub

    Private Sub Listen()
        Dim context As Net.HttpListenerContext
        Do
            Try
                context = _listener.GetContext()
            Catch ex As Exception
                Return 'listener closed
            End Try
            Try
                Answer(context)
            Catch ex As Exception
                Console.Error.WriteLine(ex.ToString())
            End Try
        Loop
    End Sub

    Private Sub Answer(ByVal context As Net.HttpListenerContext)
        Dim service As String = IO.Path.GetFileName(context.Request.Url.AbsolutePath)
        Dim action As String = ("" & context.Request.Headers("SOAPAction")).Trim(""""c)
        Dim status As Integer = 200
        Dim body As XElement

        If String.Compare(service, "LicenseManager.asmx", True) <> 0 AndAlso String.Compare(service, "SupportManager.asmx", True) <> 0 Then
            context.Response.StatusCode = 404
            context.Response.Close()
            Return
        End If

        Try
            Dim request As XElement = XDocument.Load(context.Request.InputStream).Root.Element(XName.Get("Body", SoapNs)).Elements().First()
            Select Case service.ToLowerInvariant() & " " & action
                Case "licensemanager.asmx " & LicenseMethodNs & "/ActivateLicense"
                    body = Refusal("ActivateLicense", True)
                Case "licensemanager.asmx " & LicenseMethodNs & "/GetEvaluationKey"
                    body = Refusal("GetEvaluationKey", False)
                Case "supportmanager.asmx " & SupportNs & "/CheckForUpdates"
                    body = CheckForUpdates(Value(request, "ProductName"), Value(request, "CurrentVersion"))
                Case "supportmanager.asmx " & SupportNs & "/ReportApplicationException"
                    body = ReportApplicationException(request)
                Case Else
                    Throw New ArgumentException("Server did not recognize the value of HTTP Header SOAPAction: " & action & ".")
            End Select
        Catch ex As Exception
            status = 500
            body = New XElement(XName.Get("Fault", SoapNs), _
                        New XElement("faultcode", "soap:Server"), _
                        New XElement("faultstring", ex.Message))
        End Try

        Dim envelope As New XElement(XName.Get("Envelope", SoapNs), _
                        New XAttribute(XNamespace.Xmlns + "soap", SoapNs), _
                        New XElement(XName.Get("Body", SoapNs), body))
        Dim bytes() As Byte = New Text.UTF8Encoding(False).GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.StatusCode = status
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    ' Value of the first element of that name in the request (the proxies' element namespaces differ by type).
    Private Shared Function Value(ByVal Request As XElement, ByVal Name As String) As String
        Dim item As XElement = Request.Descendants().FirstOrDefault(Function(e) e.Name.LocalName = Name)
        If item Is Nothing Then Return Nothing
        Return item.Value
    End Function

    Private Shared Function Refusal(ByVal Method As String, ByVal WithLicenseKey As Boolean) As XElement
        Dim result As New XElement(XName.Get(Method & "Result", LicenseMethodNs), _
                        New XElement(XName.Get("Success", LicenseTypeNs), "false"))
        If WithLicenseKey Then result.Add(New XElement(XName.Get("LicenseKey", LicenseTypeNs), ""))
        result.Add(New XElement(XName.Get("Message", LicenseTypeNs), LicenseRefusal), _
                   New XElement(XName.Get("CustomerId", LicenseTypeNs), "0"))
        Return New XElement(XName.Get(Method & "Response", LicenseMethodNs), result)
    End Function

    Private Function CheckForUpdates(ByVal ProductName As String, ByVal CurrentVersion As String) As XElement
        Dim result As New XElement(XName.Get("CheckForUpdatesResult", SupportNs))
        Dim kept() As String = Nothing

        For Each line As String In IO.File.ReadAllLines(_versionsFile)
            Dim fields() As String = line.Split(ControlChars.Tab)
            If Not line.StartsWith("#") AndAlso fields.Length >= 3 AndAlso String.Compare(fields(0), ProductName, True) = 0 Then kept = fields
        Next

        If kept Is Nothing Then
            result.Add(New XElement(XName.Get("Success", SupportNs), "false"), _
                       New XElement(XName.Get("ErrorMessage", SupportNs), "No version is kept for the product '" & ProductName & "'."), _
                       New XElement(XName.Get("IsUpdateAvailable", SupportNs), "false"))
        ElseIf New Version(Text.RegularExpressions.Regex.Match(CurrentVersion, "^\d+(\.\d+)+").Value) < New Version(kept(1)) Then
            result.Add(New XElement(XName.Get("Success", SupportNs), "true"), _
                       New XElement(XName.Get("IsUpdateAvailable", SupportNs), "true"), _
                       New XElement(XName.Get("NewestVersionAvailable", SupportNs), kept(1)), _
                       New XElement(XName.Get("UpdateMessage", SupportNs), kept(2)))
        Else
            result.Add(New XElement(XName.Get("Success", SupportNs), "true"), _
                       New XElement(XName.Get("IsUpdateAvailable", SupportNs), "false"), _
                       New XElement(XName.Get("NewestVersionAvailable", SupportNs), kept(1)))
        End If

        Return New XElement(XName.Get("CheckForUpdatesResponse", SupportNs), result)
    End Function

    Private Function ReportApplicationException(ByVal Request As XElement) As XElement
        Dim fileName As String = "report-" & DateTime.UtcNow.ToString("yyyyMMdd-HHmmss-fff") & "-" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".txt"

        IO.Directory.CreateDirectory(_reportFolder)
        IO.File.WriteAllText(IO.Path.Combine(_reportFolder, fileName), _
            "Product: " & Value(Request, "ProductName") & Environment.NewLine & _
            "Version: " & Value(Request, "ApplicationVersion") & Environment.NewLine & _
            "License key: " & Value(Request, "LicenseKey") & Environment.NewLine & Environment.NewLine & _
            Value(Request, "ErrorDetail"))

        Return New XElement(XName.Get("ReportApplicationExceptionResponse", SupportNs), _
                    New XElement(XName.Get("ReportApplicationExceptionResult", SupportNs), _
                        New XElement(XName.Get("Success", SupportNs), "true"), _
                        New XElement(XName.Get("Message", SupportNs), "Error report " & fileName & " received.")))
    End Function

End Class
