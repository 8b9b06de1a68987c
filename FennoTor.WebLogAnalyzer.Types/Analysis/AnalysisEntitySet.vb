' Groups one DataEntity per kind of item the log analysis collects. Each set is built with the
' parameterless constructor, so keys in every set are compared after upper-casing.
Namespace Analysis
    Public Class AnalysisEntitySet

        Public URLs As New DataEntity
        Public Visitors As New DataEntity
        Public IPAddresses As New DataEntity
        Public Browsers As New DataEntity
        Public OperatingSystems As New DataEntity
        Public ReferralUrls As New DataEntity
        Public ReferralDomains As New DataEntity
        Public HttpStatusCodes As New DataEntity
        Public HttpStatusUrlIndex As New DataEntity
        Public DateHour As New DataEntity
        Public Transactions As New DataEntity


    End Class
End Namespace
