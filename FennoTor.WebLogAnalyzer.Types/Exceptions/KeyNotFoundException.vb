' Exception carrying only a caller-supplied message, passed unchanged to the base constructor.
Imports System.Security.Permissions

Namespace Exceptions
Public Class KeyNotFoundException : Inherits Exception

  Sub New(ByVal Message As String)
    MyBase.New(Message)
  End Sub

End Class
End Namespace
