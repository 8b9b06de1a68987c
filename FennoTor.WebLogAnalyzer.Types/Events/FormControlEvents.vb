Namespace Events
''' <summary>
''' Module events act as application-wide notifications that any form can handle.
''' </summary>
Public Module FormControlEvents

#Region "Event Declarations"
  ''' <summary>
  ''' Event raised when the main application menu items need to be enabled/disabled based on
  ''' any modifications applied by the user to the current project.
  ''' </summary>
  Public Event UserEventResetMainMenuItems()

  ''' <summary>
  ''' Raised only by CancelCurrentAction.
  ''' </summary>
  Public Event ActionCancelled()

  ''' <summary>
  ''' Event raised when the user chooses to add a file to the application by using the File/Add File menu
  ''' select from the main application menu
  ''' </summary>
  Public Event FileSelected(ByVal FilePath As String, ByVal FileType As Enumerations.FileType)
#End Region


#Region "Event Handlers"
  ''' <summary>
  ''' Resets the status of the main application menu when there are modifications requiring the project to be
  ''' saved before closing.
  ''' </summary>
  Public Sub ResetMainMenuItems()
    RaiseEvent UserEventResetMainMenuItems()
  End Sub

  Public Sub CancelCurrentAction()
    RaiseEvent ActionCancelled()
  End Sub

  ''' <summary>
  ''' Fires the FileSelected event and returns the path to the selected file's directory
  ''' </summary>
  ''' <returns>The path to the selected file's directory</returns>
  Public Function SelectFile(ByVal FilePath As String, ByVal FileType As Enumerations.FileType) As String
    ' FileInfo throws for a null, empty or malformed path.
    Dim fInfo As New System.IO.FileInfo(FilePath)
    Dim dirPath As String = Nothing

    ' A missing file raises nothing and returns Nothing; the event receives the directory, not
    ' FilePath.
    If fInfo.Exists Then
      dirPath = fInfo.Directory.FullName
      RaiseEvent FileSelected(dirPath, FileType)
    End If

    Return dirPath

  End Function
#End Region
End Module
End Namespace
