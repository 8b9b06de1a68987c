Imports FennoTor.WebLogAnalyzer.UI.Forms
Imports FennoTor.WebLogAnalyzer.Types.Enumerations

Namespace Global.FennoTor.WebLogAnalyzer.UI.Modules
Public Module StandardDialogs

    ''' <summary>
    ''' Gets the project file path from dialog.
    ''' </summary>
    ''' <param name="ParentForm">The parent form.</param>
    ''' <param name="accessType">Type of the access.</param>
    ''' <param name="projPath">The proj path.</param>
    Public Function GetProjectFilePathFromDialog(ByVal ParentForm As System.Windows.Forms.Form, ByVal accessType As FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType, ByRef projPath As String) As Boolean
        ' Passing Nothing leaves the dialog's initial directory unset, so it opens wherever the
        ' dialog defaults.
        Return GetProjectFilePathFromDialog(ParentForm, accessType, Nothing, projPath)
    End Function
    ''' <summary>
    ''' Gets the project file path from dialog.
    ''' </summary>
    ''' <param name="ParentForm">The parent form.</param>
    ''' <param name="accessType">Type of the access.</param>
    ''' <param name="StartingFolder">The starting folder.</param>
    ''' <param name="projPath">The proj path.</param>
    Public Function GetProjectFilePathFromDialog(ByVal ParentForm As System.Windows.Forms.Form, ByVal accessType As FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType, ByVal StartingFolder As String, ByRef projPath As String) As Boolean
        ' No prompt is passed, so the dialog keeps its default title; only .wla files are listed,
        ' and the extension is added when missing.
        Return GetSingleFilePathFromDialog(Nothing, ParentForm, accessType, StartingFolder, "*.wla", "Log Detective Project Files (*.wla)|*.wla", projPath)
    End Function

    ''' <summary>
    ''' Gets the single file path from dialog.
    ''' </summary>
    ''' <param name="Prompt">The prompt.</param>
    ''' <param name="ParentForm">The parent form.</param>
    ''' <param name="accessType">Type of the access.</param>
    ''' <param name="DefaultFolderLocation">The default folder location.</param>
    ''' <param name="DefaultExtension">The default extension.</param>
    ''' <param name="Filters">The filters.</param>
    ''' <param name="projPath">The proj path.</param>
    Public Function GetSingleFilePathFromDialog(ByVal Prompt As String, ByVal ParentForm As System.Windows.Forms.Form, ByVal accessType As FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType, ByVal DefaultFolderLocation As String, ByVal DefaultExtension As String, ByVal Filters As String, ByRef projPath As String) As Boolean

        Dim rtnArray As String() = Nothing

        If GetFilePathFromDialog(Prompt, ParentForm, accessType, DefaultFolderLocation, DefaultExtension, Filters, False, rtnArray) Then
            ' Only the first path is used; on False, projPath keeps whatever the caller passed in.
            If Not rtnArray Is Nothing AndAlso rtnArray.GetLength(0) > 0 Then
                projPath = rtnArray(0)
                Return True 'use first file
            End If
        End If

        Return False

    End Function

    ''' <summary>
    ''' Gets the file path from dialog.
    ''' </summary>
    ''' <param name="Prompt">The prompt.</param>
    ''' <param name="ParentForm">The parent form.</param>
    ''' <param name="accessType">Type of the access.</param>
    ''' <param name="DefaultFolderLocation">The default folder location.</param>
    ''' <param name="DefaultExtension">The default extension.</param>
    ''' <param name="Filters">The filters.</param>
    ''' <param name="AllowMultiple">if set to <c>true</c> [allow multiple].</param>
    ''' <param name="projPath">The proj path.</param>
    Public Function GetFilePathFromDialog(ByVal Prompt As String, ByVal ParentForm As System.Windows.Forms.Form, ByVal accessType As FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType, ByVal DefaultFolderLocation As String, ByVal DefaultExtension As String, ByVal Filters As String, ByVal AllowMultiple As Boolean, ByRef projPath As String()) As Boolean
        Dim fileDialog As System.Windows.Forms.FileDialog = Nothing
        Select Case accessType
            Case FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType.Open
                fileDialog = New System.Windows.Forms.OpenFileDialog
            Case FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType.Save, FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType.Create
                fileDialog = New System.Windows.Forms.SaveFileDialog
            Case Else
                ' Any other access type throws before a dialog is built.
                Throw New Exception("GetFilePathFromDialog: Unknown Access Type (" & accessType.ToString & ")")
        End Select

        Dim doAgain As Boolean = False

        If accessType = FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType.Open Then
            ' Multiselect exists only on OpenFileDialog, so AllowMultiple is ignored for save and
            ' create.
            CType(fileDialog, System.Windows.Forms.OpenFileDialog).Multiselect = AllowMultiple
        End If

        fileDialog.DefaultExt = DefaultExtension
        ' A name typed without an extension gets DefaultExtension appended.
        fileDialog.AddExtension = True

        If Not Prompt Is Nothing Then fileDialog.Title = Prompt
        If Not DefaultFolderLocation Is Nothing Then fileDialog.InitialDirectory = DefaultFolderLocation
        ' Only opening requires an existing file; save and create accept new names.
        fileDialog.CheckFileExists = (accessType = FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType.Open)
        fileDialog.Filter = Filters

        ' The same dialog is shown again after a rejected file; the loop ends only by returning a
        ' path or by cancel.
        Do
            doAgain = False
            If fileDialog.ShowDialog(ParentForm) = Windows.Forms.DialogResult.OK Then
                ' Checks run only when save or create picks a file that already exists; a new name
                ' passes straight through.
                If FileExists(fileDialog.FileName) AndAlso (accessType = FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType.Create OrElse accessType = FennoTor.WebLogAnalyzer.Types.Enumerations.FileAccessType.Save) Then
                    Dim openFileInfo As New System.IO.FileInfo(fileDialog.FileName)
                    If Not doAgain AndAlso openFileInfo.IsReadOnly Then
                        MsgBox("File is read only.  Please select another file.")
                        doAgain = True
                    End If
                    If Not doAgain AndAlso FileInUse(fileDialog.FileName) Then
                        MsgBox("File is in use.  Please select another file.")
                        doAgain = True
                    End If
                End If

                If Not doAgain Then
                    ' FileNames holds every selected path, a one-element array when a single file
                    ' is chosen.
                    projPath = fileDialog.FileNames
                    Return True
                End If
            Else
                ' On cancel the result is False and projPath is left untouched.
                Exit Do 'user canceled
            End If
        Loop Until 1 = 0

        Return False

    End Function

    ''' <summary>
    ''' Files the exists.
    ''' </summary>
    ''' <param name="path">The path.</param>
    Private Function FileExists(ByVal path As String) As Boolean
        Dim newFile As New System.IO.FileInfo(path)
        Return newFile.Exists
    End Function
    ''' <summary>
    ''' Files the in use.
    ''' </summary>
    ''' <param name="Path">The path.</param>
    Private Function FileInUse(ByVal Path As String) As Boolean
        ' A missing file cannot be locked by anyone, so it counts as free.
        If Not System.IO.File.Exists(Path) Then Return False

        Dim f As System.IO.FileStream = Nothing

        Try
            ' An exclusive read-write open fails if any other handle is open; any failure,
            ' including denied access, is reported as in use.
            f = New System.IO.FileStream(Path, System.IO.FileMode.Open, System.IO.FileAccess.ReadWrite, System.IO.FileShare.None)
        Catch ex As Exception
            Return True
        Finally
            ' The probe handle is closed at once so the check itself does not hold the file.
            If Not f Is Nothing Then
                f.Close()
                f.Dispose()
            End If
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Overwrites the file.
    ''' </summary>
    ''' <param name="filename">The filename.</param>
    Private Function OverwriteFile(ByVal filename As String) As Boolean
        If MsgBox("File " & filename & " exists.  Overwrite?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Return True

        Return False
    End Function

End Module
End Namespace
