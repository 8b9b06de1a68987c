''' <summary>
''' Per-project display limits. The defaults apply no minimum percentage to browsers or operating
''' systems and list the top 10 web pages.
''' </summary>
<System.Serializable()> _
Public Class ProjectReportOptions
#Region " Private Member Variables "
    Private _minBrowserPercent As Integer = 0
    ''' <summary>
    ''' None of these setters range-check, so zero or negative values are stored exactly as given.
    ''' </summary>
    Private _showTopNWebPages As Integer = 10
    Private _minOperatingSystemPercent As Integer = 0
#End Region

#Region " Properties "
    ''' <summary>
    ''' Minimum percentage for a browser to be displayed on a report.  This limits
    ''' the number of lines on the report...
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MinBrowserPercent() As Integer
        Get
            Return _minBrowserPercent
        End Get
        Set(ByVal Value As Integer)
            _minBrowserPercent = Value
        End Set
    End Property

    Public Property ShowTopNWebPages() As Integer
        Get
            Return _showTopNWebPages
        End Get
        Set(ByVal Value As Integer)
            _showTopNWebPages = Value
        End Set
    End Property

    ''' <summary>
    ''' Minimum percentage for an operating system to be displayed on a report.  This limits
    ''' the number of lines on the report...
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MinOperatingSystemPercent() As Integer
        Get
            Return _minOperatingSystemPercent
        End Get
        Set(ByVal Value As Integer)
            _minOperatingSystemPercent = Value
        End Set
    End Property
#End Region

End Class
