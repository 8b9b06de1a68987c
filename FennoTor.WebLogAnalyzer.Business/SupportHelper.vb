' Forwards an exception report with product, version and license details to a new
' SupportManagerServiceAgent created for each call.
Imports FennoTor.WebLogAnalyzer.ServiceAgents

Public Class SupportHelper

    Public Sub SendExceptionReport(ByVal ProductName As String, ByVal ApplicationVersion As String, ByVal LicenseKey As String, ByVal ErrorDetails As String)

        Dim Agent As New SupportManagerServiceAgent
        Agent.SendExceptionReport(ProductName, ApplicationVersion, LicenseKey, ErrorDetails)

    End Sub


End Class
