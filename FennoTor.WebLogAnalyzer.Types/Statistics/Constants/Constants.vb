' Display names for statistics and for the groups they are reported under. As Const fields these
' values are copied into calling assemblies when those are compiled, so changing one needs the
' callers rebuilt.
Namespace Statistics.Constants
  Public Class StatisticName
    Public Const HITS As String = "Hits"
    Public Const SC_BYTES As String = "Server-Client Bytes"
    Public Const CS_BYTES As String = "Client-Server Bytes"
    Public Const FREQUENCY As String = "Frequency"
    Public Const VISITORS As String = "Visitors"
    Public Const PAGE_VIEWS As String = "Page Views"
    Public Const TimeTakenMs As String = "Time Taken MS"
  End Class

  Public Class StatisticGroupName
    Public Const PAGE As String = "Page"
    Public Const IMAGE As String = "Image"
    Public Const OTHER_FILES As String = "Other Files"
    Public Const [DATE] As String = "Date"
    Public Const HOUR_OF_DAY As String = "Hour of the Day"
    Public Const VISITOR As String = "Visitor"
    Public Const IP_ADDRESS As String = "IP Address"
    Public Const BROWSER As String = "Browser"
    Public Const OPERATING_SYSTEM As String = "Operating System"
  End Class
End Namespace
