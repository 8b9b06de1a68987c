' Asks a new SupportManagerServiceAgent whether updates exist and returns its result. The agent's
' Message and NewestVersionAvailable come back through the ByRef arguments.
Imports FennoTor.WebLogAnalyzer.ServiceAgents

Public Class UpdateHelper

    Public Function CheckForUpdates(ByVal ProductName As String, ByVal ApplicationVersion As String, ByVal LicenseKey As String, ByRef Message As String, ByRef NewestVersionAvailable As String) As Boolean

        Dim Agent As New SupportManagerServiceAgent
        Return Agent.CheckForUpdates(ProductName, ApplicationVersion, LicenseKey, Message, NewestVersionAvailable)

    End Function

End Class
