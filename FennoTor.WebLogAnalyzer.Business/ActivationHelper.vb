Imports FennoTor.Foundation.Types
Imports FennoTor.WebLogAnalyzer.ServiceAgents

''' <summary>
''' Each method creates a fresh LicenseManagerServiceAgent, so no state carries over from one
''' activation to the next.
''' </summary>
Public Class ActivationHelper

    Public Function ActivateLicense(ByVal Info As UserRegistrationInformation, ByVal LicenseKey As String, ByVal ComputerId As String, ByVal ComputerName As String, ByVal UserData As String, ByRef Message As String, ByRef ComputerKey As String) As Boolean

        ' Message and ComputerKey are filled by the service agent, and its result is returned
        ' unchanged.
        Dim Agent As New LicenseManagerServiceAgent
        Return Agent.ActivateLicense(Info, LicenseKey, ComputerId, ComputerName, UserData, Message, ComputerKey)

    End Function

    ''' <summary>
    ''' Trial activation takes no license key and hands back no computer key; only Message comes
    ''' back through ByRef.
    ''' </summary>
    Public Function ActivateTrialLicense(ByVal Info As UserRegistrationInformation, ByVal ComputerId As String, ByVal ComputerName As String, ByVal UserData As String, ByRef Message As String) As Boolean

        Dim Agent As New LicenseManagerServiceAgent
        ' The trial path goes to the agent's ActivateEvaluationLicense, and its Boolean result is
        ' returned unchanged.
        Return Agent.ActivateEvaluationLicense(Info, ComputerId, ComputerName, UserData, Message)

    End Function

End Class
