Namespace Types

    ''' <summary>
    ''' A time zone of this machine, on top of System.TimeZoneInfo. Its standard name, which project
    ''' files keep, is the id that System.TimeZoneInfo gives the zone: "Eastern Standard Time" on
    ''' Windows, "America/New_York" under Mono on Linux. A blank name means the machine's own zone.
    ''' </summary>
    Public Class TimeZoneInfo

        Private _zone As Global.System.TimeZoneInfo

        ''' <summary>
        ''' Throws TimeZoneNotFoundException for a name that this machine does not know.
        ''' </summary>
        Public Sub New(ByVal StandardName As String)
            If StandardName Is Nothing OrElse StandardName.Trim.Length = 0 Then
                _zone = Global.System.TimeZoneInfo.Local
            Else
                _zone = Global.System.TimeZoneInfo.FindSystemTimeZoneById(StandardName)
            End If
        End Sub

        Private Sub New(ByVal Zone As Global.System.TimeZoneInfo)
            _zone = Zone
        End Sub

        Public Shared Function FromStandardName(ByVal StandardName As String) As TimeZoneInfo
            Return New TimeZoneInfo(StandardName)
        End Function

        Public Shared Function GetTimeZones() As TimeZoneInfo()
            Dim zones As New List(Of TimeZoneInfo)
            For Each zone As Global.System.TimeZoneInfo In Global.System.TimeZoneInfo.GetSystemTimeZones
                zones.Add(New TimeZoneInfo(zone))
            Next
            ' Mono leaves the machine's own zone out of the list when it is one such as Etc/UTC.
            If Not zones.Exists(Function(z) z._zone.Id = Global.System.TimeZoneInfo.Local.Id) Then zones.Add(CurrentTimeZone)
            Return zones.ToArray
        End Function

        Public Shared ReadOnly Property CurrentTimeZone() As TimeZoneInfo
            Get
                Return New TimeZoneInfo(Global.System.TimeZoneInfo.Local)
            End Get
        End Property

        ''' <summary>
        ''' The base offset and the standard name, e.g. "(UTC-05:00) America/New_York"; one per zone,
        ''' so the name can be found again from it.
        ''' </summary>
        Public ReadOnly Property DisplayName() As String
            Get
                Dim offset As TimeSpan = _zone.BaseUtcOffset
                Return String.Format("(UTC{0}{1:hh\:mm}) {2}", If(offset < TimeSpan.Zero, "-", "+"), offset, _zone.Id)
            End Get
        End Property

        ''' <summary>
        ''' Returns the standard name of the zone shown as DisplayName, or Nothing when no zone is.
        ''' </summary>
        Public Shared Function GetStandardNameFromDisplayName(ByVal DisplayName As String) As String
            For Each zone As TimeZoneInfo In GetTimeZones()
                If zone.DisplayName = DisplayName Then Return zone._zone.Id
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Converts a time read in this (the server's) zone to the time of this machine's zone.
        ''' </summary>
        Public Function GetLocalTime(ByVal ServerTime As Date) As Date
            Return Global.System.TimeZoneInfo.ConvertTime(Date.SpecifyKind(ServerTime, DateTimeKind.Unspecified), _zone, Global.System.TimeZoneInfo.Local)
        End Function

    End Class

End Namespace
