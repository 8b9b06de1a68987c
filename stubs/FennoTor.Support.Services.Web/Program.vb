' Stand-in for the SOAP web services host of LicenseManager.asmx and SupportManager.asmx (see SoapServices.vb).
' Usage: mono FennoTor.Support.Services.Web.exe <port> <report folder> [<versions file>]
' It listens on http://127.0.0.1:<port>/ until the process is ended.

Public Module Program

    Public Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("Usage: FennoTor.Support.Services.Web.exe <port> <report folder> [<versions file>]")
            Return 2
        End If

        Dim versionsFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "versions.txt")
        If args.Length > 2 Then versionsFile = args(2)

        Dim services As New SoapServices(Integer.Parse(args(0)), args(1), versionsFile)
        services.Start()
        Console.WriteLine("Listening on http://127.0.0.1:" & args(0) & "/ (reports in " & args(1) & ")")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
        Return 0
    End Function

End Module
