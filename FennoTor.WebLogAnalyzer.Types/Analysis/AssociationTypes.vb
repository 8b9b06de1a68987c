' Supplies the type-name strings that AssociatedEntities uses as bucket keys, one shared function
' per entity item class. Each builds a throwaway instance and reads GetType.Name, so the result
' equals DataEntityItemType of any item of that class. Passing it to GetAssociatedDataItems
' returns the matching children.
Namespace Analysis
    Public Class AssociationTypes

        ''' <summary>
        ''' A new object is built on every call, so each class needs a parameterless constructor.
        ''' </summary>
        Public Shared Function URL() As String
            Return New FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems.URL().GetType.Name
        End Function
        Public Shared Function Browser() As String
            Return New FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems.Browser().GetType.Name
        End Function
        Public Shared Function DateHour() As String
            Return New FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems.DateHour().GetType.Name
        End Function
        Public Shared Function HttpStatus() As String
            Return New FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems.HttpStatus().GetType.Name
        End Function
        ''' <summary>
        ''' The result is the class name "IPAddress", not the function name's "IpAddress". Bucket
        ''' keys are compared case-sensitively, so only the class spelling matches.
        ''' </summary>
        Public Shared Function IpAddress() As String
            Return New FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems.IPAddress().GetType.Name
        End Function
        Public Shared Function OperatingSystem() As String
            Return New FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems.OperatingSystem().GetType.Name
        End Function
        Public Shared Function ReferralUrl() As String
            Return New FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems.ReferralUrl().GetType.Name
        End Function
        Public Shared Function Visitor() As String
            Return New FennoTor.WebLogAnalyzer.Types.Analysis.EntityItems.Visitor().GetType.Name
        End Function

    End Class
End Namespace
