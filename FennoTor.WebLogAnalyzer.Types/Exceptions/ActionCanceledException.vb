' Exception with no members of its own, created only through the parameterless constructor.
Namespace Exceptions
  Public Class ActionCanceledException
    Inherits Exception
  End Class
End Namespace
