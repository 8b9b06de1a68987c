''' <summary>
''' Wraps one HttpRequestStatus enum value, built from the enum itself, an integer code or a numeric
''' string. Integer and string inputs are resolved to a defined member or to UNDEFINED, and each
''' result is cached in a Hashtable shared by all instances and keyed by the raw input, so the
''' integer 404 and the string "404" are cached separately.
''' </summary>
Public Class HttpRequestStatus

  Private _statusValue As Enumerations.HttpRequestStatus
  Private Shared _statusEnumType As Type = GetType(Enumerations.HttpRequestStatus)
  Private Shared _statusValues As New Hashtable

#Region "Constructors"
  Public Sub New(ByVal StatusValue As Enumerations.HttpRequestStatus)
    _statusValue = StatusValue
  End Sub

  Public Sub New(ByVal StatusValue As Integer)
    _statusValue = GetStatusFromIntegerValue(StatusValue)
  End Sub

  Public Sub New(ByVal StatusValue As String)
    _statusValue = GetStatusFromStringValue(StatusValue)
  End Sub
#End Region

#Region "Public Methods"
  ''' <summary>
  ''' Overloads rather than overrides Equals, so it applies only to Integer arguments and compares
  ''' the numeric code.
  ''' </summary>
  Public Overloads Function Equals(ByVal CompValue As Integer) As Boolean
    Return CompValue.Equals(CInt(_statusValue))
  End Function

  Public Overrides Function ToString() As String
    Return _statusValue.ToString
  End Function

  ''' <summary>
  ''' Provides the user-friendly value of the status code in the weblog entry just processed.
  ''' </summary>
  Public Function FormattedValue() As String
    Dim strStatusString As String = "Other/Undefined"

    ' A code of 404 gives "NotFound (404)"; a value with no member, possible through the enum
    ' constructor, gives "Other/Undefined" followed by its number.
    If System.Enum.IsDefined(_statusEnumType, _statusValue) Then strStatusString = System.Enum.GetName(_statusEnumType, _statusValue)
    Return String.Format("{0} ({1})", strStatusString, CInt(_statusValue))
  End Function
#End Region

#Region "Properties"
  Public ReadOnly Property Code() As Enumerations.HttpRequestStatus
    Get
      Return _statusValue
    End Get
  End Property
#End Region

#Region "Private Methods"
  Private Function GetStatusFromIntegerValue(ByVal StatusValue As Integer) _
    As Enumerations.HttpRequestStatus
    Dim objStatusValue As Object = _statusValues(StatusValue)

    If objStatusValue Is Nothing Then
      ' Enum.GetName returns Nothing for a number without a member, so 418 resolves to UNDEFINED
      ' and that mapping is cached.
      Dim strStatusValue As String = System.Enum.GetName(_statusEnumType, StatusValue)
      If Not strStatusValue Is Nothing Then
        objStatusValue = System.Enum.Parse(_statusEnumType, strStatusValue)
      Else
        objStatusValue = Enumerations.HttpRequestStatus.UNDEFINED
      End If
      _statusValues(StatusValue) = objStatusValue
    End If

    Return CType(objStatusValue, Enumerations.HttpRequestStatus)
  End Function

  Private Function GetStatusFromStringValue(ByVal StatusValue As String) _
  As Enumerations.HttpRequestStatus

    ' A Nothing StatusValue cannot be a Hashtable key, so this lookup throws
    ' ArgumentNullException.
    Dim objStatusValue As Object = _statusValues(StatusValue)
    If objStatusValue Is Nothing Then
      Dim intStatusValue As Integer
      ' Non-numeric text such as "abc" maps to UNDEFINED.
      If Not Integer.TryParse(StatusValue, intStatusValue) Then
        objStatusValue = Enumerations.HttpRequestStatus.UNDEFINED
      Else
        Dim strStatusValue As String = System.Enum.GetName(_statusEnumType, intStatusValue)
        If Not strStatusValue Is Nothing Then
          objStatusValue = System.Enum.Parse(_statusEnumType, strStatusValue)
        Else
          objStatusValue = Enumerations.HttpRequestStatus.UNDEFINED
        End If
      End If
      _statusValues(StatusValue) = objStatusValue
    End If

    Return CType(objStatusValue, Enumerations.HttpRequestStatus)
  End Function
#End Region
End Class
