' Groups the parser's enumerations inside a class; LogFileField names the columns a web log entry
' can carry, from date and time through client and server details, status codes and site names.
Namespace Types
    Public Class Enumerations

        Public Enum LogFileField
            EntryDate
            EntryTime
            ClientIPAddress
            AuthenticatedUserName
            ServerIPAddress
            Method
            UriStem
            UriQuery
            Status
            SourceClientBytes
            ClientToServerBytes
            TimeTaken
            HttpVersion
            Host
            UserAgent
            Cookies
            Referrer
            ServerPort
            SubStatus
            Win32Status
            ServerSiteName
            ServerComputerName
        End Enum
    End Class
End Namespace
