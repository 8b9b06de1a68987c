' Sends exception reports and update checks to the SupportManager web service. Both methods fill a
' request with the caller's product name, version and license key plus the configured
' communication key. They call the service through a single shared proxy that Manager creates on
' first use with the current user's credentials and the system proxy.
Imports FennoTor.Foundation.Types

Namespace FennoTor.WebLogAnalyzer.ServiceAgents
Public Class SupportManagerServiceAgent

    Private Shared _manager As SupportManager.SupportManager

    Private Shared ReadOnly Property Manager() As SupportManager.SupportManager
        Get
            If _manager Is Nothing Then
                _manager = New SupportManager.SupportManager
                _manager.Credentials = System.Net.CredentialCache.DefaultCredentials
                _manager.Proxy = System.Net.WebRequest.GetSystemWebProxy
                If Not _manager.Proxy Is Nothing Then _manager.Proxy.Credentials = System.Net.CredentialCache.DefaultNetworkCredentials
            End If
            Return _manager
        End Get
    End Property

    ''' <summary>
    ''' A failed call is shown to the user in an information message box and never thrown; the
    ''' communication key lookup sits outside the Try, so a configuration error still propagates.
    ''' </summary>
    Public Sub SendExceptionReport(ByVal ProductName As String, ByVal ApplicationVersion As String, ByVal LicenseKey As String, ByVal ErrorDetails As String)
        Dim Request As New SupportManager.ReportApplicationExceptionRequest
        Request.ErrorDetail = ErrorDetails
        Request.ApplicationVersion = ApplicationVersion
        Request.CommunicationKey = ServiceAgentUtil.GetCommunicationKey
        Request.LicenseKey = LicenseKey
        Request.ProductName = ProductName

        Try
            Manager.ReportApplicationException(Request)
        Catch ex As Exception
            MsgBox("Unable to send error report." & Environment.NewLine & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the service reports an update; Message then holds UpdateMessage,
    ''' otherwise the service's ErrorMessage or the exception text.
    ''' </summary>
    Public Function CheckForUpdates(ByVal ProductName As String, ByVal ApplicationVersion As String, ByVal LicenseKey As String, ByRef Message As String, ByRef NewestVersionAvailable As String) As Boolean
        Dim Request As New SupportManager.CheckForUpdatesRequest
        Dim Response As SupportManager.CheckForUpdatesResponse
        Request.ProductName = ProductName
        Request.CommunicationKey = ServiceAgentUtil.GetCommunicationKey
        Request.CurrentVersion = ApplicationVersion
        Request.LicenseKey = LicenseKey

        Try
            Response = Manager.CheckForUpdates(Request)
            If Not Response Is Nothing Then

                ' Set whenever a response arrives, even when no update is available.
                NewestVersionAvailable = Response.NewestVersionAvailable

                If Response.IsUpdateAvailable Then
                    Message = Response.UpdateMessage
                    Return True 'Indicates that we found an update or a related message
                Else
                    Message = Response.ErrorMessage
                    Return False
                End If
            End If
        Catch ex As Exception
            Message = ex.Message
            Return False 'Error on web service call.
        End Try
        ' Reached only when the service returns Nothing, in which case Message and
        ' NewestVersionAvailable are left untouched.
        Return False 'No new updates to the best of our knowledge
    End Function
End Class
End Namespace
