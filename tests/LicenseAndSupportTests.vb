Imports Xunit
Imports FennoTor.Foundation.LicenseManager
Imports FennoTor.Foundation.Types
Imports FennoTor.WebLogAnalyzer.ServiceAgents
Imports FennoTor.Support.Services.Web

' Licence and support jobs: update check (J41), error report (J44), trial request and activation (J4, J5) through
' the service agents against the stand-in services on a free loopback port, and the licence checks at start (J2).
Public Class LicenseAndSupportTests

    Private Const Product As String = "FennoTor Log Detective"

    ' Starts the stand-in services on a free 127.0.0.1 port; gives back its base address.
    Private Shared Function StartServices(ByVal folder As String, ByRef services As SoapServices) As String
        Dim port As Integer = FreePort()
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "versions.txt"), Product & vbTab & "2.0.0.0" & vbTab & "<b>2.0 is out</b>")
        services = New SoapServices(port, IO.Path.Combine(folder, "reports"), IO.Path.Combine(folder, "versions.txt"))
        services.Start()
        Return "http://127.0.0.1:" & port & "/Fennotor.Support.Services.Web/2009.07/"
    End Function

    Private Shared Function FreePort() As Integer
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
    End Function

    ' The agents keep one proxy, made from the configured address; the test puts in one with its own Url.
    Private Shared Sub PointAgent(ByVal agent As Type, ByVal proxy As Object)
        agent.GetField("_manager", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, proxy)
    End Sub

    Private Shared Function TempFolder() As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), "fennotor-tests-" & Guid.NewGuid().ToString("N"))
    End Function

    <Fact>
    Public Sub UpdateCheckReportsNewerVersionOrNoneNewer()
        Dim services As SoapServices = Nothing
        Dim baseUrl As String = StartServices(TempFolder(), services)
        Dim message As String = Nothing, newest As String = Nothing
        Try
            PointAgent(GetType(SupportManagerServiceAgent), New Global.SupportManager.SupportManager With {.Url = baseUrl & "SupportManager.asmx"})
            Assert.True(New SupportManagerServiceAgent().CheckForUpdates(Product, "1.0.0.0", Nothing, message, newest))
            Assert.Equal("<b>2.0 is out</b>", message)
            Assert.Equal("2.0.0.0", newest)

            message = Nothing
            Assert.False(New SupportManagerServiceAgent().CheckForUpdates(Product, "2.0.0.0", Nothing, message, newest))
            Assert.Null(message)
        Finally
            services.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCheckGivesTheErrorWhenTheServiceIsStopped()
        Dim message As String = Nothing, newest As String = Nothing
        PointAgent(GetType(SupportManagerServiceAgent), New Global.SupportManager.SupportManager With {.Url = "http://127.0.0.1:" & FreePort() & "/SupportManager.asmx"})
        Assert.False(New SupportManagerServiceAgent().CheckForUpdates(Product, "1.0.0.0", Nothing, message, newest))
        Assert.False(String.IsNullOrEmpty(message))
    End Sub

    <Fact>
    Public Sub ErrorReportLandsInTheServiceFolder()
        Dim services As SoapServices = Nothing
        Dim folder As String = TempFolder()
        Dim baseUrl As String = StartServices(folder, services)
        Try
            PointAgent(GetType(SupportManagerServiceAgent), New Global.SupportManager.SupportManager With {.Url = baseUrl & "SupportManager.asmx"})
            Call New SupportManagerServiceAgent().SendExceptionReport(Product, "1.0.0.0", "KEY-1", "System.OverflowException: test")
            Dim reports() As String = IO.Directory.GetFiles(IO.Path.Combine(folder, "reports"))
            Assert.Single(reports)
            Dim report As String = IO.File.ReadAllText(reports(0))
            Assert.Contains("System.OverflowException: test", report)
            Assert.Contains("KEY-1", report)
        Finally
            services.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TrialRequestAndActivationAreRefusedWithTheServiceMessage()
        Dim services As SoapServices = Nothing
        Dim baseUrl As String = StartServices(TempFolder(), services)
        Dim info As New UserRegistrationInformation With {.FirstName = "Ann", .Email = "ann@example.org"}
        Dim message As String = Nothing, computerKey As String = Nothing
        Try
            PointAgent(GetType(LicenseManagerServiceAgent), New Global.LicenseManager.LicenseManager With {.Url = baseUrl & "LicenseManager.asmx"})
            Assert.False(New LicenseManagerServiceAgent().ActivateEvaluationLicense(info, "CPU1", "host", Nothing, message))
            Assert.Contains("refused", message)

            message = Nothing
            Assert.False(New LicenseManagerServiceAgent().ActivateLicense(info, "A1234-56789", "CPU1", "host", Nothing, message, computerKey))
            Assert.Contains("refused", message)
            Assert.True(String.IsNullOrEmpty(computerKey))
        Finally
            services.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub LicenceChecksAtStartRefuse()
        Dim message As String = Nothing
        LicenseHelper.InitializeLicenseManager(1, Product, 1, 0, "LICENSE_PASSPHRASE_PLACEHOLDER", "{00000000-0000-0000-0000-000000000000}")
        Assert.True(String.IsNullOrEmpty(LicenseHelper.GetLicenseKey("FennoTor Consulting Services, Inc.", Product)))
        For Each key As String In New String() {"ABCDE-FGHIJ-KLMNO", LicenseHelper.GenerateEvaluationLicenseKey(30), Nothing}
            Assert.False(LicenseHelper.IsLicenseValid(key, message))
            Assert.False(String.IsNullOrEmpty(message))
            Assert.False(LicenseHelper.IsEvaluationLicense(key))
        Next
    End Sub

End Class
