' Lets code that meets a log file access error ask subscribers what to do. The raise method passes
' its ByRef SelectedAction and Handled arguments on to the handlers, so after it returns the
' caller reads back whatever the handlers assigned.
Namespace Events
  Public Module LogFileEvents
    Public Event OnLogFileAccessError(ByVal ErrorMessage As String, _
                                      ByVal AvailableActions As Integer, _
                                      ByRef SelectedAction As LogFileEvents.AvailableActions, _
                                      ByRef Handled As Boolean)

    ''' <summary>
    ''' Ignore and Retry equal Skip (1), and Cancel and CancelAction equal Abort (2).
    ''' </summary>
    Public Enum AvailableActions
      Skip = 1
      Abort = 2
      Ignore = Skip
      Retry = Skip
      Cancel = Abort
      CancelAction = Abort
    End Enum

    Public Sub RaiseLogFileAccessErrorEvent(ByVal ErrorMessage As String, _
                                            ByVal AvailableActions As Integer, _
                                            ByRef SelectedAction As LogFileEvents.AvailableActions, _
                                            ByRef Handled As Boolean)
      RaiseEvent OnLogFileAccessError(ErrorMessage, AvailableActions, SelectedAction, Handled)
    End Sub

  End Module
End Namespace
