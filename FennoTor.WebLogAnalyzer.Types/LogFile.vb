' Holds a path given at construction and a public list of log entries; NumLogEntries reports 0 if
' that list has been set to Nothing.
Imports FennoTor.WebLogAnalyzer.Types.Events

Public Class LogFile
  Public LogEntries As New ArrayList
  Private _path As String

  Sub New()
  End Sub

  Sub New(ByVal Path As String)
    _path = Path
  End Sub
  Public ReadOnly Property NumLogEntries() As Integer
    Get
      If Not Me.LogEntries Is Nothing Then
        Return Me.LogEntries.Count
      Else
        Return 0
      End If
    End Get
  End Property

  Public ReadOnly Property Path() As String
    Get
      Return _path
    End Get
  End Property

  Sub OpenRead()

  End Sub
End Class
