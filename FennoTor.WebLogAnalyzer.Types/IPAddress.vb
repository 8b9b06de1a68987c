''' <summary>
''' Holds an address string; Equals treats two instances as equal when their strings match ignoring
''' case, and any argument that is not an IPAddress compares unequal.
''' </summary>
Public Class IPAddress
  Private _address As String

  Sub New()
  End Sub

  Sub New(ByVal addr As String)
    _address = addr
  End Sub

  Public Property Address() As String
    Get
      Return _address
    End Get
    Set(ByVal Value As String)
      _address = Value
    End Set
  End Property

  Public Overrides Function Equals(ByVal You As Object) As Boolean
    If Not You Is Nothing AndAlso TypeOf (You) Is IPAddress Then
      Return String.Compare(Me.Address, CType(You, IPAddress).Address, True) = 0
    Else
      Return False
    End If
  End Function
End Class
