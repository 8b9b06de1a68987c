' Stand-in for InteractiveStudios.QlmLicenseLib.QlmLicense (commercial licence library, not to be had).
' Only the members that part 007 calls. The licence check stays in force: no key validates, no key made
' here validates, no feature is enabled and the licence-server calls answer with a refusal.

Public Class QlmLicense

    Private Const RefusalMessage As String = "The license key is not valid. No license can be validated on this installation."

    Private _communicationEncryptionKey As String
    Private _activationKey As String
    Private _computerKey As String

    Public Property CommunicationEncryptionKey() As String
        Get
            Return _communicationEncryptionKey
        End Get
        Set(ByVal value As String)
            _communicationEncryptionKey = value
        End Set
    End Property

    ' No key ever validates, so there is no expiry date to report.
    Public ReadOnly Property ExpiryDate() As DateTime
        Get
            Return DateTime.MinValue
        End Get
    End Property

    Public Sub DefineProduct(ByVal ProductId As Integer, ByVal ProductName As String, ByVal MajorVersion As Integer, ByVal MinorVersion As Integer, ByVal EncryptionKey As String, ByVal PersistenceKey As String)
    End Sub

    ' Makes no key: the empty string never validates.
    Public Function CreateLicenseKey(ByVal ExpiryDate As DateTime, ByVal NumberOfDays As Integer) As String
        Return String.Empty
    End Function

    Public Function ValidateLicense(ByVal LicenseKey As String) As String
        Return RefusalMessage
    End Function

    Public Function ValidateLicenseEx(ByVal LicenseKey As String, ByVal ComputerId As String) As String
        Return RefusalMessage
    End Function

    Public Function GetStatus() As ELicenseStatus
        Return ELicenseStatus.Invalid
    End Function

    ' Keeps what it is given (in this process only); keeping a key does not make it valid.
    Public Sub StoreKeys(ByVal ActivationKey As String, ByVal ComputerKey As String)
        _activationKey = ActivationKey
        _computerKey = ComputerKey
    End Sub

    Public Sub DeleteKeys()
        _activationKey = Nothing
        _computerKey = Nothing
    End Sub

    ' Gives back the kept keys (which never validate); False when none is kept.
    Public Function ReadKeys(ByRef ActivationKey As String, ByRef ComputerKey As String) As Boolean
        If _activationKey Is Nothing AndAlso _computerKey Is Nothing Then Return False
        ActivationKey = _activationKey
        ComputerKey = _computerKey
        Return True
    End Function

    Public Function IsFeatureEnabled(ByVal FeatureId As Integer) As Boolean
        Return False
    End Function

    ' Reads the refusal that AddUser and ActivateLicenseForUser answer with; never gives licence information.
    Public Sub ParseResults(ByVal Results As String, ByRef LicenseInfo As ILicenseInfo, ByRef Message As String)
        Dim doc As New System.Xml.XmlDocument
        LicenseInfo = Nothing
        Message = RefusalMessage
        Try
            doc.LoadXml(Results)
            If doc.SelectSingleNode("//error") IsNot Nothing Then Message = doc.SelectSingleNode("//error").InnerText
        Catch ex As System.Xml.XmlException
        End Try
    End Sub

    Public Sub AddUser(ByVal WebServiceUrl As String, ByVal Name As String, ByVal Email As String, ByVal Phone As String, ByVal Fax As String, ByVal Mobile As String, _
                       ByVal CompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, _
                       ByVal Country As String, ByVal UserData As String, ByVal Notes As String, ByVal ContactPreference As Boolean, ByRef Response As String)
        Response = RefusalXml("No customer can be registered on this installation.")
    End Sub

    Public Sub ActivateLicenseForUser(ByVal WebServiceUrl As String, ByVal ActivationKey As String, ByVal Email As String, ByVal ComputerId As String, _
                                      ByVal ComputerName As String, ByVal QlmVersion As String, ByVal UserData As String, ByVal Options As String, ByRef Response As String)
        Response = RefusalXml("No license can be activated on this installation.")
    End Sub

    Private Shared Function RefusalXml(ByVal Message As String) As String
        Return "<result><error>" & System.Security.SecurityElement.Escape(Message) & "</error></result>"
    End Function

End Class
