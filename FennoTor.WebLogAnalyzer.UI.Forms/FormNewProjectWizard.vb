' Asks the user how to start a new project and builds it when OK is pressed: start blank, import
' an existing project file, or start from a template. On load, the template list is filled from
' the ProjectTemplateType names and all three option buttons are cleared. OK runs ValidateForm,
' then SetUpNewProject, and closes with an OK result only if both succeed. The built project is
' exposed through NewProject. Preferences must be assigned before OK, because every branch copies
' or passes its ReportDefinitions.
Imports FennoTor.WebLogAnalyzer.UI.Modules
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations

Public Class FormNewProjectWizard
    Private _disableControlHandlers As Boolean = False
    ''' <summary>
    ''' Assigned only in SetUpNewProject; it stays Nothing after Cancel, or after an import whose
    ''' file could not be opened.
    ''' </summary>
    Private _newProject As Project
    Private _preferences As UserPreferences

#Region "Public Properties"

    Public ReadOnly Property NewProject() As Project
        Get
            Return _NewProject
        End Get
    End Property

    ''' <summary>
    ''' Must be set before OK, since every option reads ReportDefinitions from it.
    ''' </summary>
    Public Property Preferences() As UserPreferences
        Get
            Return _preferences
        End Get
        Set(ByVal value As UserPreferences)
            _preferences = value
        End Set
    End Property

#End Region

#Region "Public Subs and Functions"

#End Region

#Region "Private Subs and Functions"

#Region "Event Handlers"

    ''' <summary>
    ''' The flag is True only while SetUpForm runs, which includes the CheckedChanged events raised
    ''' by ClearSelections.
    ''' </summary>
    Private Sub FormNewProjectWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        _disableControlHandlers = True
        SetUpForm()
        _disableControlHandlers = False
    End Sub

    ''' <summary>
    ''' If either step fails, the dialog stays open so the user can try again. For example,
    ''' cancelling the import file dialog returns False and leaves the wizard showing.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If ValidateForm() Then
            If SetUpNewProject() Then
                ' Every new project starts marked as changed, so the caller treats it as unsaved.
                NewProject.DirtyFlag = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button being unchecked and the one being checked, so one
    ''' click can run HandleRadioButtonClick twice; the final state depends only on the template
    ''' button.
    ''' </summary>
    Private Sub RadioButtonUseTemplate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonUseTemplate.CheckedChanged
        HandleRadioButtonClick()
    End Sub

    Private Sub RadioButtonImportExistingProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonImportExistingProject.CheckedChanged
        HandleRadioButtonClick()
    End Sub

    Private Sub RadioButtonBlankProject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonBlankProject.CheckedChanged
        HandleRadioButtonClick()
    End Sub

#End Region

    Private Function ValidateForm() As Boolean
        ' All three buttons start unchecked (see SetUpForm), so this is the case where the user
        ' pressed OK without choosing.
        If Not RadioButtonBlankProject.Checked AndAlso Not RadioButtonImportExistingProject.Checked AndAlso Not RadioButtonUseTemplate.Checked Then
            MsgBox("Please select an available project option.", MsgBoxStyle.OkOnly, "New Project Wizard")
            Return False
        End If
        ' A template must be picked from the combo; HandleRadioButtonClick clears it whenever the
        ' template option is not checked.
        If RadioButtonUseTemplate.Checked AndAlso (ComboBoxProjectTemplate.SelectedItem Is Nothing OrElse ComboBoxProjectTemplate.SelectedText Is Nothing) Then
            MsgBox("Please select a template from the drop down.")
            Return False
        End If
        Return True
    End Function

    Private Function SetUpNewProject() As Boolean
        Dim ProjectTemplate As ProjectTemplateType

        ' The preferences' report definitions are duplicated, so later edits to the project do not
        ' change the preferences.
        If RadioButtonBlankProject.Checked Then
            _newProject = New Project With {.ReportDefinitions = Preferences.ReportDefinitions.Duplicate}
            Return True
        ElseIf RadioButtonImportExistingProject.Checked Then
            ' _newProject is passed ByRef and filled by GetExistingProject; a False return falls
            ' through to Return False below.
            If GetExistingProject(_newProject) Then
                Return True
            End If
        ElseIf RadioButtonUseTemplate.Checked Then
            ' This reverses PopulateProjectTemplates. The selected display text is mapped back to
            ' an enum name, and that name is parsed into a ProjectTemplateType value.
            ProjectTemplate = CType(GeneralHelper.GetEnumValueFromString(GetType(ProjectTemplateType), GeneralHelper.GetEnumNameFromDisplayItem(CStr(ComboBoxProjectTemplate.SelectedItem))), ProjectTemplateType)
            _newProject = ProjectHelper.GetDefaultProject(ProjectTemplate, Preferences.ReportDefinitions)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The template combo is enabled only while its option is checked. Leaving that option clears
    ''' the selection, so a stale template cannot pass validation.
    ''' </summary>
    Private Sub HandleRadioButtonClick()
        If RadioButtonUseTemplate.Checked Then
            ComboBoxProjectTemplate.Enabled = True
        Else
            ComboBoxProjectTemplate.SelectedItem = Nothing
            ComboBoxProjectTemplate.Enabled = False
        End If
    End Sub

    Private Sub SetUpForm()
        PopulateProjectTemplates()
        ' Templates are loaded first, then all options start unchecked so the user must choose
        ' one; the first focus goes to OK, as a focused option button would check itself.
        ClearSelections()
        ActiveControl = ButtonOK
    End Sub

    ''' <summary>
    ''' It is called directly because setting Checked to False on a button that is already unchecked
    ''' raises no CheckedChanged. The first load therefore still disables the combo.
    ''' </summary>
    Private Sub ClearSelections()
        RadioButtonBlankProject.Checked = False
        RadioButtonImportExistingProject.Checked = False
        RadioButtonUseTemplate.Checked = False
        HandleRadioButtonClick()
    End Sub

    Private Sub PopulateProjectTemplates()
        ' The list is cleared first so repeated population does not duplicate entries.
        ComboBoxProjectTemplate.Items.Clear()
        For Each EnumName As String In GeneralHelper.GetEnumerationNames(GetType(ProjectTemplateType))
            ComboBoxProjectTemplate.Items.Add(GeneralHelper.GetDisplayItemFromEnum(EnumName))
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when the user picked a file and it opened. If the file dialog is
    ''' cancelled, Prj is left unchanged.
    ''' </summary>
    Private Function GetExistingProject(ByRef Prj As Project) As Boolean
        Dim ProjectPath As String = Nothing

        If StandardDialogs.GetProjectFilePathFromDialog(Me, FileAccessType.ForReading, ProjectPath) Then
            Try
                ' An exception is treated the same as a Nothing result, so both reach the single
                ' error message below.
                Prj = ProjectHelper.OpenProject(ProjectPath, Preferences.ReportDefinitions)
            Catch ex As Exception
                Prj = Nothing
            End Try
            If Prj Is Nothing Then
                MsgBox("Unable to open project file. It may be out of date, " & Environment.NewLine & "or you may not have access to view the project file.", MsgBoxStyle.Exclamation, "Access Error")
                Return False
            Else
                Prj.ProjectFilePath = Nothing       'Reset project path so user will not overwrite their template project
                Prj.DirtyFlag = True                'SetProject as dirty so OK button can be clicked and event fired
                Return True
            End If
        End If
        Return False
    End Function

#End Region

End Class
