''' <summary>
''' Holds a site's domain name and a case-preservation flag, both plain settings with no logic;
''' PreserveCase defaults to False.
''' </summary>
Public Class SiteInformation
    Private _domain As String
    Private _preserveCase As Boolean = False

    Public Property Domain() As String
        Get
            Return _domain
        End Get
        Set(ByVal Value As String)
            _domain = Value
        End Set
    End Property

    Public Property PreserveCase() As Boolean
        Get
            Return _preserveCase
        End Get
        Set(ByVal Value As Boolean)
            _preserveCase = Value
        End Set
    End Property

End Class
