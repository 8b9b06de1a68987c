' Sends license activation and evaluation-key requests to the LicenseManager web service. Both
' public methods build a request, stamp it with the configured communication key and fixed product
' identity values, and convert the caller's registration data through MapUserInformation. They
' then send it through one shared proxy that the Manager property creates on first use. Results
' come back as a Boolean plus ByRef Message, and the customer id assigned by the service is
' written into the caller's registration object.
Imports FennoTor.Foundation.Types

Namespace FennoTor.WebLogAnalyzer.ServiceAgents
Public Class LicenseManagerServiceAgent

    ''' <summary>
    ''' Shared by every instance and every call; it stays Nothing until Manager is first read.
    ''' </summary>
    Private Shared _manager As LicenseManager.LicenseManager

    Private Shared ReadOnly Property Manager() As LicenseManager.LicenseManager
        Get
            If _manager Is Nothing Then
                _manager = New LicenseManager.LicenseManager
                _manager.Credentials = System.Net.CredentialCache.DefaultCredentials
                _manager.Proxy = System.Net.WebRequest.GetSystemWebProxy
                ' GetSystemWebProxy may return Nothing, hence the check; when a proxy exists it
                ' authenticates with the logged-on user's network credentials.
                If Not _manager.Proxy Is Nothing Then _manager.Proxy.Credentials = System.Net.CredentialCache.DefaultNetworkCredentials
            End If
            Return _manager
        End Get
    End Property
    ''' <summary>
    ''' Returns the service's Success flag; the license key comes back in ComputerKey, and the
    ''' service's customer id replaces CustomerInformation.CustomerId.
    ''' </summary>
    Public Function ActivateLicense( _
                ByVal CustomerInformation As UserRegistrationInformation, _
                ByVal ActivationKey As String, _
                ByVal ComputerId As String, _
                ByVal ComputerName As String, _
                ByVal UserData As String, ByRef Message As String, ByRef ComputerKey As String) As Boolean

        Dim Request As New LicenseManager.ActivateLicenseRequest
        Dim Response As LicenseManager.ActivateLicenseResponse
        'Set the communication keys
        Request.CommunicationKey = ServiceAgentUtil.GetCommunicationKey
        Request.ActivationKey = ActivationKey
        Request.ComputerId = ComputerId
        Request.ComputerName = ComputerName
        ' Version 1.0 and product id 1 are sent on every activation regardless of the caller.
        Request.MajorVersion = 1
        Request.MinorVersion = 0
        Request.ProductId = 1
        Request.ProductName = "Contoso Log Detective"
        Request.EncryptionKey = "YOUR_ENCRYPTION_KEY"
        Request.PersistenceKey = "YOUR_PERSISTENCE_KEY"
        Request.UserInformation = MapUserInformation(CustomerInformation)

        ' The communication key is read before this Try, so a missing or blank configuration
        ' setting raises an exception to the caller instead of returning False.
        Try
            Response = Manager.ActivateLicense(Request)
            Message = Response.Message
            ComputerKey = Response.LicenseKey
            CustomerInformation.CustomerId = Response.CustomerId
            Return Response.Success

        Catch ex As Exception
            ' A service or network failure is reported only through Message; ComputerKey and
            ' CustomerId keep whatever values they had before the call.
            Message = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same flow as ActivateLicense but calls GetEvaluationKey; no license key is returned, only
    ''' Message, Success and the customer id.
    ''' </summary>
    Public Function ActivateEvaluationLicense(ByVal CustomerInformation As UserRegistrationInformation, _
                                                ByVal ComputerId As String, _
                                                ByVal ComputerName As String, _
                                                ByVal UserData As String, ByRef Message As String) As Boolean

        Dim Request As New LicenseManager.GetEvaluationKeyRequest
        Dim Response As LicenseManager.GetEvaluationKeyResponse
        'Set the communication keys
        Request.CommunicationKey = ServiceAgentUtil.GetCommunicationKey
        Request.ComputerId = ComputerId
        Request.ComputerName = ComputerName
        Request.MajorVersion = 1
        Request.MinorVersion = 0
        Request.ProductId = 1
        Request.ProductName = "Contoso Log Detective"
        Request.EncryptionKey = "YOUR_ENCRYPTION_KEY"
        Request.PersistenceKey = "YOUR_PERSISTENCE_KEY"
        Request.UserInformation = MapUserInformation(CustomerInformation)

        Try
            Response = Manager.GetEvaluationKey(Request)
            Message = Response.Message
            CustomerInformation.CustomerId = Response.CustomerId
            Return Response.Success

        Catch ex As Exception
            Message = ex.Message
            Return False
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Copies each listed field into the web reference's own type; fields not listed here, such as
    ''' CustomerId, are not sent.
    ''' </summary>
    Private Function MapUserInformation(ByVal CustomerInformation As UserRegistrationInformation) As LicenseManager.UserRegistrationInformation
        Dim UserInformation As New LicenseManager.UserRegistrationInformation
        'Copy the values from the customer information into the service agent object provided
        ' by the web service reference.
        UserInformation.Address = CustomerInformation.Address
        UserInformation.City = CustomerInformation.City
        UserInformation.CompanyName = CustomerInformation.CompanyName
        UserInformation.Email = CustomerInformation.Email
        UserInformation.FennotorContactPreference = CustomerInformation.FennotorContactPreference
        UserInformation.FirstName = CustomerInformation.FirstName
        UserInformation.LastName = CustomerInformation.LastName
        UserInformation.PartnerContactPreference = CustomerInformation.PartnerContactPreference
        UserInformation.Phone = CustomerInformation.Phone
        UserInformation.State = CustomerInformation.State
        UserInformation.ZipCode = CustomerInformation.ZipCode
        UserInformation.Country = CustomerInformation.Country

        Return UserInformation
    End Function

End Class
End Namespace
