''' <summary>
''' Combination of Field containing Session ID value and timeout
''' period used to determine when a Visitor's inactivity indicates
''' that a session has expired.
''' </summary>
''' <remarks></remarks>
<System.Serializable()> _
Public Class SessionIdentification

    ''' <summary>
    ''' Base type of field that serves as Session ID.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SessionIdentificationFieldType
        ''' <summary>
        ''' Default state; no session field type has been chosen.
        ''' </summary>
        Undefined
        Cookie
        COOKIEIDFIELD = Cookie
        Invalid = Undefined
    End Enum

#Region " Private Member Variables "

    Private _sessionIdField As SessionIdentificationFieldType = SessionIdentificationFieldType.Undefined
    Private _additionalDetail As String
    ''' <summary>
    ''' -1 is the default until a timeout is assigned. The setter does no range check, so consumers
    ''' must handle zero and negative values themselves.
    ''' </summary>
    Private _sessionTimeOutMinutes As Integer = -1
    ''' <summary>
    ''' Nothing until assigned; SessionFieldId has no default selection.
    ''' </summary>
    Private _sessionFieldId As ValueSelection

#End Region

#Region " Properties "

    ''' <summary>
    ''' Type of field that serves as Session ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SessionIdField() As SessionIdentificationFieldType
        Get
            Return _sessionIdField
        End Get
        Set(ByVal Value As SessionIdentificationFieldType)
            _sessionIdField = Value
        End Set
    End Property

    ''' <summary>
    ''' Name of field that serves as Session ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AdditionalDetail() As String
        Get
            Return _additionalDetail
        End Get
        Set(ByVal Value As String)
            _additionalDetail = Value
        End Set
    End Property

    ''' <summary>
    ''' Length, in minutes, of a Visitor's inactivity that indicates
    ''' that the session has expired and the Visitor is no longer
    ''' considered part of the session.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SessionTimeOutMinutes() As Integer
        Get
            Return _sessionTimeOutMinutes
        End Get
        Set(ByVal Value As Integer)
            _sessionTimeOutMinutes = Value
        End Set
    End Property

    Public Property SessionFieldId() As ValueSelection
        Get
            Return _sessionFieldId
        End Get
        Set(ByVal Value As ValueSelection)
            _sessionFieldId = Value
        End Set
    End Property

#End Region

End Class
