' Broadcasts progress through a module-level event, capping the percentage at 100; values below
' zero pass through unchanged.
Namespace Events
Public Module ProgressEvents
  Public Event ProgressReported(ByVal Action As String, ByVal PercentComplete As Double)

  Public Sub ReportProgress(ByVal Action As String, ByVal PercentComplete As Double)
    If PercentComplete > 100 Then PercentComplete = 100
    RaiseEvent ProgressReported(Action, PercentComplete)
  End Sub
End Module
End Namespace
