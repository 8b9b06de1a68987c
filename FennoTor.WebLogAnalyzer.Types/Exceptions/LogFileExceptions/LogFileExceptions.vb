' Two-level hierarchy of log file exceptions: catching LogFileException also catches
' LogFileAccessException, and both carry only a message.
Namespace Exceptions.LogFileExceptions
  Public Class LogFileException : Inherits ApplicationException
    Sub New(ByVal Message As String)
      MyBase.New(Message)
    End Sub
  End Class

  Public Class LogFileAccessException : Inherits LogFileException
    Sub New(ByVal Message As String)
      MyBase.New(Message)
    End Sub
  End Class
End Namespace
