Imports FennoTor.Foundation.Encryption

Namespace FennoTor.WebLogAnalyzer.ServiceAgents
Public Class ServiceAgentUtil

    Friend Shared Function GetConfigurationSetting(ByVal KeyName As String, ByVal IsEncrypted As Boolean) As String
        Dim KeyValue As String
        'Get the configuration setting value.
        KeyValue = System.Configuration.ConfigurationManager.AppSettings(KeyName)

        'Check to make sure it was set in the application configuration file.
        If KeyValue Is Nothing OrElse KeyValue.Trim.Equals(String.Empty) Then
            Throw New Exception(KeyName & " value not set in configuration file.")
        End If

        'Check to see if we need to decrypt the setting.
        If IsEncrypted Then
            Dim Crypto As New FennoTor.Foundation.Encryption.EncryptionHelper
            Return Crypto.DecryptString128Bit(KeyValue, "")
        Else
            Return KeyValue
        End If

    End Function

    Friend Shared Function GetCommunicationKey() As String
        Return GetConfigurationSetting("SupportManagerCommunicationKey", True)
    End Function
End Class
End Namespace
