Imports Xunit
Imports FennoTor.Foundation.LicenseManager
Imports FennoTor.Foundation.Types
Imports FennoTor.WebLogAnalyzer.ServiceAgents
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.Support.Services.Web

' Licence and support jobs: update check, error report, trial request and activation through
' the helpers the program calls (UpdateHelper, SupportHelper, ActivationHelper) and their service agents against
' the stand-in services on a free loopback port, and the licence checks at start.
Public Class LicenseAndSupportTests

    <Fact>
    Public Sub UpdateCheckReportsNewerVersionOrNoneNewer()
        Dim services As SoapServices = Nothing
        ' services starts as Nothing and StartServices fills it through its second argument. The
        ' Finally block relies on that so it can stop the services even when an assertion fails.
        Dim baseUrl As String = StartServices(TempFolder(), services)
        Dim message As String = Nothing, newest As String = Nothing
        Try
            ' The agent is pointed at the running SupportManager endpoint before the helper is
            ' used, because UpdateHelper reaches the service through SupportManagerServiceAgent.
            PointAgent(GetType(SupportManagerServiceAgent), New Global.SupportManager.SupportManager With {.Url = baseUrl & "SupportManager.asmx"})
            Assert.True(New UpdateHelper().CheckForUpdates(Product, "1.0.0.0", Nothing, message, newest))
            Assert.Equal("<b>2.0 is out</b>", message)
            Assert.Equal("2.0.0.0", newest)

            ' message is reset so the Null assertion checks what the second call leaves, not the
            ' text left by the first call.
            message = Nothing
            Assert.False(New UpdateHelper().CheckForUpdates(Product, "2.0.0.0", Nothing, message, newest))
            Assert.Null(message)
        Finally
            services.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCheckGivesTheErrorWhenTheServiceIsStopped()
        Dim message As String = Nothing, newest As String = Nothing
        ' No services are started in this test, so nothing listens on the free port. The helper
        ' must then return False with a non-empty error text rather than throw.
        PointAgent(GetType(SupportManagerServiceAgent), New Global.SupportManager.SupportManager With {.Url = "http://127.0.0.1:" & FreePort() & "/SupportManager.asmx"})
        Assert.False(New UpdateHelper().CheckForUpdates(Product, "1.0.0.0", Nothing, message, newest))
        Assert.False(String.IsNullOrEmpty(message))
    End Sub

    <Fact>
    Public Sub ErrorReportLandsInTheServiceFolder()
        Dim services As SoapServices = Nothing
        Dim folder As String = TempFolder()
        Dim baseUrl As String = StartServices(folder, services)
        Try
            PointAgent(GetType(SupportManagerServiceAgent), New Global.SupportManager.SupportManager With {.Url = baseUrl & "SupportManager.asmx"})
            ' Sending the report must leave exactly one file in the reports subfolder of the
            ' folder given to StartServices. That file must hold both the exception text and the
            ' key.
            Call New SupportHelper().SendExceptionReport(Product, "1.0.0.0", "KEY-1", "System.OverflowException: test")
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
            ' Trial activation and full activation both go through LicenseManagerServiceAgent to
            ' the same endpoint. Each must return False with a message containing "refused".
            PointAgent(GetType(LicenseManagerServiceAgent), New Global.LicenseManager.LicenseManager With {.Url = baseUrl & "LicenseManager.asmx"})
            Assert.False(New ActivationHelper().ActivateTrialLicense(info, "CPU1", "host", Nothing, message))
            Assert.Contains("refused", message)

            message = Nothing
            Assert.False(New ActivationHelper().ActivateLicense(info, "A1234-56789", "CPU1", "host", Nothing, message, computerKey))
            Assert.Contains("refused", message)
            ' When activation is refused, no computer key may be handed back.
            Assert.True(String.IsNullOrEmpty(computerKey))
        Finally
            services.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub LicenceChecksAtStartRefuse()
        Dim message As String = Nothing
        ' The licence manager is initialised before any key is queried or generated, so the
        ' evaluation key below is made from this setup.
        LicenseHelper.InitializeLicenseManager(1, Product, 1, 0, "LICENSE_PASSPHRASE_PLACEHOLDER", "{00000000-0000-0000-0000-000000000000}")
        Assert.True(String.IsNullOrEmpty(LicenseHelper.GetLicenseKey("FennoTor Consulting Services, Inc.", Product)))
        ' Three keys are tried: a malformed one, a 30-day evaluation key made after
        ' initialisation, and Nothing. Each must be rejected with a message, and none may count as
        ' an evaluation licence.
        For Each key As String In New String() {"ABCDE-FGHIJ-KLMNO", LicenseHelper.GenerateEvaluationLicenseKey(30), Nothing}
            Assert.False(LicenseHelper.IsLicenseValid(key, message))
            Assert.False(String.IsNullOrEmpty(message))
            Assert.False(LicenseHelper.IsEvaluationLicense(key))
        Next
    End Sub

End Class
