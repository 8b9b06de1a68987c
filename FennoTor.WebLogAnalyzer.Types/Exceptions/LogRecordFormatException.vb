' ApplicationException subtype that carries only a caller-supplied message.
Namespace Exceptions
  Public Class LogRecordFormatException : Inherits ApplicationException

    Sub New(ByVal Message As String)
      MyBase.New(Message)
    End Sub

  End Class
End Namespace
