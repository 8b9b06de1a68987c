Imports System.Text
Imports System.IO
Imports System.ComponentModel
Imports System.Configuration

Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.Types.Exceptions
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.UI.Modules
Imports FennoTor.Foundation.LicenseManager


Public Class FormMain

#Region "Private Variables"

    ' Base Project
    Private _currentProject As Project

    ' User Preferences
    Private _currentPreferences As New UserPreferences
    Private _currentUserRegistrationInformation As FennoTor.Foundation.Types.UserRegistrationInformation

    ' Progress bar form
    Private _progressBar As FormProgress

    ' Help
    Private _helpProvider As HelpProvider
    Private Const HELP_FILE As String = "LogDetective.chm"

    'License Key
    Private _currentLicenseKey As String = Nothing

#End Region

#Region "Windows Forms Designer Generated Code"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Form Control Event Handlers"

#Region "File Menu"

#Region "New Project"

    Private Sub MenuItemFileNewProject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemFileNewProject.Click

        ' Create a new project
        NewProject()

    End Sub

#End Region

#Region "File Exit"

    Private Sub MenuItemFileExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemFileExit.Click

        ' Close the application
        CloseApplication()

    End Sub

#End Region

#Region "Open Project"

    Private Sub MenuItemFileOpenProject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemFileOpenProject.Click

        ' Open Project
        OpenProject()

    End Sub

#End Region

#Region "Save Project"

    Private Sub MenuItemFileSaveProject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemFileSaveProject.Click

        ' Save Current Project
        SaveCurrentProject(False)

    End Sub

#End Region

#Region "Save Project As"

    Private Sub MenuItemFileSaveProjectAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemFileSaveProjectAs.Click

        ' Save Current Project As...
        SaveCurrentProject(True)

    End Sub

#End Region

#Region "Print"

    Private Sub MenuItemFilePrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemFilePrint.Click

        ' Does nothing unless the first MDI child is an analysis report viewer.
        PerformActionOnActiveMdi("Print")

    End Sub

#End Region

#Region "Export"

    Private Sub MenuItemFileExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFileExport.Click

        ' Works for report viewers and search results; any other child is ignored.
        PerformActionOnActiveMdi("Export")

    End Sub

#End Region
#End Region

#Region "View Menu"

#Region "Project Options"

    Private Sub MenuItemViewProjectOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemViewProjectOptions.Click

        ' Show the project editor
        ShowProjectEditor(_currentProject, True)

    End Sub

#End Region

#Region "View Preferences"

    Private Sub MenuItemViewPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemViewPreferences.Click

        ' Create the form
        Dim formPrefs As FormPreferences
        formPrefs = New FormPreferences(_currentPreferences)

        ' Show the form
        formPrefs.ShowDialog(Me)

    End Sub

#End Region

#End Region

#Region "Actions Menu"

#Region "Analysis"

    ''' <summary>
    ''' Wired to the General Analysis item, not to the Analyze submenu that holds it.
    ''' </summary>
    Private Sub MenuItemActionsAnalyze_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem_Actions_Analysis_GeneralAnalysis.Click

        'Analzye Project
        GenerateAnalysisReport()

    End Sub

#End Region

    ''' <summary>
    ''' Same flow as GenerateAnalysisReport, but with the performance data set, and Nothing is
    ''' passed where the general report gives subreport parameters.
    ''' </summary>
    Private Sub MenuItemActionsPerformanceAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_Actions_Analysis_PerformanceAnalysis.Click

        Dim message As String = Nothing

        'verify that we are ready to run the report
        If MinimumInformationForAnalyzeProvided(message) = False Then
            MsgBox(message)
            Return
        End If

        ' The check runs before this line, so a failed check leaves the current report window
        ' open.
        CloseActiveMDIs()

        Try

            ' Attached only for the length of the run, so log file access errors raised while
            ' building the data set prompt the user through HandleLogFileError. It is removed
            ' in Finally so repeated runs do not stack handlers.
            AddHandler LogFileEvents.OnLogFileAccessError, AddressOf HandleLogFileError

            'Generate the data set for the reports
            Dim dataSet As DataSet = GetPerformanceAnalysisDataSet()

            'Create a new proformance analysis helper
            Dim PerfHelper As New PerformanceAnalysisHelper(dataSet)

            Dim reports() As String = {"ReportPerformanceLongestProcessingPages", _
                                       "ReportPerformanceHeaviestRequestPages", _
                                       "ReportPerformanceHeaviestResponsePages", _
                                       "ReportPerformanceServerUtilization", _
                                       "ReportPerformanceResponseDegradation"}

            'Create the form
            Dim formReportViewer As New FormAnalysisReportViewer("ReportPerformanceSummary", reports, dataSet, PerformanceAnalysisHelper.GetReportSectionInformation(), New Microsoft.Reporting.WinForms.SubreportProcessingEventHandler(AddressOf PerfHelper.HandleSubreportProcessing), Nothing)

            formReportViewer.Text = "Performance Analysis Reports"
            formReportViewer.MdiParent = Me
            formReportViewer.Show()

        Catch ex As FennoTor.WebLogAnalyzer.Types.Exceptions.ActionCanceledException

            ' Only cancellation and log file errors are caught here; any other exception from
            ' building the data set goes to the caller.
            MsgBox("Action canceled.")

        Catch ex As FennoTor.WebLogAnalyzer.Types.Exceptions.LogFileExceptions.LogFileException

            MsgBox(ex.Message, , "Log File Access Error")

        Finally

            RemoveHandler LogFileEvents.OnLogFileAccessError, AddressOf HandleLogFileError

        End Try

    End Sub

#Region "Analyze Log File Comparison"

    Private Sub MenuItemAnalyzeLogFileComparison_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemActionsAnalyzeLogFileComparison.Click

        'Compare Log Files
        CompareLogFiles()

    End Sub

#End Region

#Region "Search"

    Private Sub MenuItemActionsSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemActionSearch.Click

        'search logs for hits
        SearchLogsForHits()

    End Sub

#End Region

#End Region

#Region "Help Menu"

#Region "Check For Updates"

    Private Sub MenuItemHelpCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHelpCheckForUpdates.Click

        'check for updates
        CheckForUpdates(True, True)

    End Sub

#End Region

#Region "About Log Detective"

    Private Sub MenuItemHelpAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemHelpAbout.Click

        ' Show about dialog
        Dim frmAbout As FormHelpAbout
        frmAbout = New FormHelpAbout
        frmAbout.ShowDialog()

    End Sub

#End Region

#Region "MRU List Files"

    Private Sub MRUListItem_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' Opens the caption as a path, so a renamed caption would break the open.
        OpenProject(DirectCast(sender, MenuItem).Text)

    End Sub

#End Region

#Region "Help Index"

    Private Sub MenuItemHelpIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHelpIndex.Click

        ShowHelpIndex()

    End Sub

#End Region

#Region "Help Contents"

    Private Sub MenuItemHelpContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHelpContents.Click

        ShowHelpContents()

    End Sub

#End Region

#Region "Update License Key"

    Private Sub MenuItemHelpUpdateLicenseKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHelpUpdateLicenseKey.Click

        UpdateLicenseKey()

    End Sub

#End Region

#Region "Buy Now"
    Private Sub MenuItemHelpBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHelpBuyNow.Click

        UIProcess.UserInterfaceController.OpenBuyNowLink()

    End Sub

    Private Sub MenuItemFennotorWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFennotorWebsite.Click

        System.Diagnostics.Process.Start("http://www.vendor-website.example")

    End Sub
#End Region

#End Region

#Region "Application"

#Region "Form Load"

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Initialize the applicaiton
        InitializeApplication()

    End Sub

#End Region

#Region "Form Closing"

    ''' <summary>
    ''' Preferences and registration info are saved only when the close goes ahead. A Cancel at
    ''' the save prompt returns first.
    ''' </summary>
    Private Sub FormMain_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Check to save current project
        If CheckToSaveCurrentProject() = False Then
            e.Cancel = True
            Return
        End If

        ' Save Preferences
        PreferencesHelper.SavePreferences(_currentPreferences)
        PreferencesHelper.SaveUserRegistrationInfo(_currentUserRegistrationInformation)

    End Sub

#End Region

#Region "Child form Activate"
    ''' <summary>
    ''' Raises the reset event, which EnableDisableMenuItems receives once InitializeApplication
    ''' has subscribed it.
    ''' </summary>
    Private Sub FormMain_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate
        'Turn on/off appropriate menu items
        FormControlEvents.ResetMainMenuItems()

    End Sub
#End Region

#End Region

#Region "Testing"

    ''' <summary>
    ''' Reachable only when ShowTestMenu makes the Testing menu visible.
    ''' </summary>
    Private Sub MenuItemTestingDeleteSavedLicenseKeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemTestingDeleteSavedLicenseKeys.Click

        LicenseHelper.DeleteLicenseKeys()
        _currentLicenseKey = Nothing

    End Sub

    Private Sub MenuItemSetTrialKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSetTrialKey.Click

        ' The argument is the trial length in days, matching the menu caption.
        _currentLicenseKey = LicenseHelper.GenerateEvaluationLicenseKey(30)
        LicenseHelper.SaveLicenseKey(_currentLicenseKey)

    End Sub

    Private Sub MenuItemTestingSetPermKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemTestingSetPermKey.Click

        Dim userInfo As String = vbTab & "USER_INFO_PLACEHOLDER"
        _currentLicenseKey = "LICENSE_KEY_PLACEHOLDER"
        LicenseHelper.SaveLicenseKey(userInfo, _currentLicenseKey)

    End Sub

#End Region

#End Region

#Region "Private Functions"

#Region "Initialization"

    ''' <summary>
    ''' The order matters here. Preferences must load before the MRU list, title and project
    ''' dialogs read them. The license manager must be set up before ValidateLicense, and
    ''' ValidateLicense sets _currentLicenseKey before EnableDisableMenuItems reads it. The
    ''' reset handler is added before the first menu refresh so later child activations keep the
    ''' menus in step.
    ''' </summary>
    Private Sub InitializeApplication()

        ' Create a new empty project
        _currentProject = New Project

        ' Load User Preferences
        InitializeUserPreferences()

        ' Initialize the MRU list
        InitializeMRUList()

        ' Set the window title
        UpdateWindowTitle()

        ' Set up license provider
        SetUpLicenseProvider()

        ' Verify the license
        ValidateLicense()

        'Open last used file if required
        If _currentPreferences.AutomatiallyOpenLastUsedFile = True AndAlso _currentPreferences.MostRecentlyUsedFiles.Count > 0 Then
            ' This opens the first entry of the MRU list. If that fails, the error is shown
            ' and the empty project stays loaded.
            OpenProject(_currentPreferences.MostRecentlyUsedFiles.FileList(0))
        Else
            ' At startup this shows the new-project wizard. Cancelling it keeps the empty
            ' Project created at the top of this method.
            NewProject()
        End If

        'Set up event handlers for events
        AddHandler FormControlEvents.UserEventResetMainMenuItems, AddressOf EnableDisableMenuItems

        'Enable and disable appropriate menu items
        EnableDisableMenuItems()

        ' Set up the help provider
        SetUpHelpProvider()

        ' Set up the file selection event handlers
        SetUpEventHandlers()

        'check for updates
        CheckForUpdates(False, False)

    End Sub

    ''' <summary>
    ''' On a load error the defaults replace the stored preferences and are saved at once.
    ''' Registration info keeps its earlier value, which is Nothing at startup.
    ''' </summary>
    Private Sub InitializeUserPreferences()

        Try

            'Load user preferences
            _currentPreferences = PreferencesHelper.LoadUserPreferences()
            _currentUserRegistrationInformation = PreferencesHelper.LoadUserRegistrationInformation()

        Catch ex As Exception

            ' Show the error message
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Initialization error: User Preferences")

            ' Set the current preferences to the defaults
            _currentPreferences = PreferencesHelper.GetDefaultPreferences()

            ' Save the default preferences
            PreferencesHelper.SavePreferences(_currentPreferences)

        End Try

    End Sub

    ''' <summary>
    ''' The parent item stays disabled when there are no preferences or no entries. The submenu
    ''' is cleared and rebuilt on each call, so repeated calls do not duplicate items. If every
    ''' entry is blank, the item is enabled with an empty submenu.
    ''' </summary>
    Private Sub InitializeMRUList()

        'Set MRU List enabled to false until we add a file.
        MenuItemFileRecentlyUsedFiles.Enabled = False

        'Check to make sure we have a valid preferences record
        If _currentPreferences Is Nothing Then Exit Sub

        'Exit if we don't have any files in the MRU list
        If _currentPreferences.MostRecentlyUsedFiles.Count <= 0 Then

            ' Items from an earlier build stay in place, but the disabled parent hides them.
            Return

        End If

        'Enable MRU files list
        MenuItemFileRecentlyUsedFiles.Enabled = True

        'Clear the MRU file list
        MenuItemFileRecentlyUsedFiles.MenuItems.Clear()

        'add the MRU Files
        For Each stItem As String In _currentPreferences.MostRecentlyUsedFiles.FileList
            'Do not add empty entries.
            If stItem IsNot Nothing AndAlso stItem.Trim.Equals(String.Empty) = False Then
                ' The caption is the full path, which MRUListItem_Click passes straight to
                ' OpenProject.
                MenuItemFileRecentlyUsedFiles.MenuItems.Add(New MenuItem(stItem, New EventHandler(AddressOf MRUListItem_Click)))
            End If

        Next

    End Sub

#End Region

    ''' <summary>
    ''' For a modified project saved at C:\Proj\a.xml, the title ends with " - C:\Proj\a.xml *
    ''' ". With no path set it shows "Untitled".
    ''' </summary>
    Private Sub UpdateWindowTitle()
        ' Change the title to reflect the project
        Dim stTitle As StringBuilder = New StringBuilder
        stTitle.Append("FennoTor Log Detective")
        If _currentProject IsNot Nothing Then
            stTitle.Append(" - ")
            If _currentProject.ProjectFilePath Is Nothing OrElse _
             _currentProject.ProjectFilePath.Trim.Equals(String.Empty) = True Then
                stTitle.Append("Untitled")
            Else
                stTitle.Append(_currentProject.ProjectFilePath.Trim)
            End If

            If _currentProject.DirtyFlag = True Then
                stTitle.Append(" * ")
            End If
        End If

        Me.Text = stTitle.ToString

    End Sub

    ''' <summary>
    ''' UpdateTitle is False when called from the wizard, because NewProject refreshes the title
    ''' itself after its save check.
    ''' </summary>
    Private Sub ShowProjectEditor(ByRef Proj As Project, ByVal UpdateTitle As Boolean)

        'Create the form
        Dim formProjEdit As FormProjectEditor
        formProjEdit = New FormProjectEditor(Proj)
        formProjEdit.LastSelectedLogFilePath = _currentPreferences.LogFilePath

        'Launch the form and wait for it to close
        If formProjEdit.ShowDialog(Me) = DialogResult.OK AndAlso _
         UpdateTitle = True Then
            ' Update window title to reflect change to project
            UpdateWindowTitle()

        End If

    End Sub

    Private Sub CloseApplication()

        'close the form
        Me.Close()

    End Sub

    ''' <summary>
    ''' HandleUpdateFolderNameEvent is subscribed to FileSelected in SetUpEventHandlers and
    ''' stores the value as the ProjectFilePath preference. This is raised even when the save
    ''' prompt in OpenProject(path) was cancelled.
    ''' </summary>
    Private Sub OpenProject()

        Dim strLocalProjectFilePath As String = String.Empty

        'Get the project file path
        If StandardDialogs.GetProjectFilePathFromDialog(Me, FileAccessType.OpenProject, _currentPreferences.ProjectFilePath, strLocalProjectFilePath) = True Then

            'Open the project
            OpenProject(strLocalProjectFilePath)

            'Raise an event to notify other forms the file was selected.
            FormControlEvents.SelectFile(strLocalProjectFilePath, FileType.ProjectFile)

        End If

    End Sub

    ''' <summary>
    ''' The wizard and the project editor run before the save prompt. If the user then picks
    ''' Cancel, the new template is dropped and the current project stays. After this method
    ''' _currentProject is never Nothing.
    ''' </summary>
    Private Sub NewProject()

        'Obtain a project template from the user
        Dim newProj As Project = Nothing

        ' True means the wizard returned OK, even if the project editor after it was
        ' cancelled.
        If GetProjectTemplate(newProj) = True Then

            'ensure that we get permission to overwrite the project
            '   if there is already a project loaded
            If CheckToSaveCurrentProject() = True Then
                'save and close current project
                _currentProject = newProj
                Call UpdateWindowTitle()
            End If

        End If

        'if the current project is nothing create a new project
        If _currentProject Is Nothing Then
            _currentProject = New Project()
        End If

    End Sub

    Private Function GetProjectTemplate(ByRef Proj As Project) As Boolean

        'get a project template
        Dim formNewProjWizard As New FormNewProjectWizard()
        formNewProjWizard.Preferences = _currentPreferences
        formNewProjWizard.ShowDialog(Me)

        'If the user clicked ok show the form to edit the project define in the wizard
        If formNewProjWizard.DialogResult = DialogResult.OK Then

            Proj = formNewProjWizard.NewProject

            'show form to edit the project properties
            ShowProjectEditor(Proj, False)
            Return True

        Else
            'The user canceled the dialog or clicked cancel action
            Return False
        End If

    End Function

    ''' <summary>
    ''' The save check comes first; if it is cancelled, the current project is kept. The title
    ''' and MRU menu are refreshed on every path, including after a load error.
    ''' </summary>
    Private Sub OpenProject(ByVal path As String)

        'Load the project
        Dim LocalProject As Project = Nothing

        If CheckToSaveCurrentProject() = True Then

            ' Open the project file
            Try

                ' If this throws, the path is not added to the MRU list and _currentProject is
                ' left unchanged.
                LocalProject = ProjectHelper.OpenProject(path, _currentPreferences.ReportDefinitions)

                'save path in MRU List
                _currentPreferences.MostRecentlyUsedFiles.Add(path)

                ' If the loader returns Nothing, _currentProject becomes Nothing. The
                ' minimum-information checks then block search and analysis.
                _currentProject = LocalProject

                'check to see if dirty flag is set
                'if yes show message form
                If LocalProject IsNot Nothing AndAlso _
                 LocalProject.DirtyFlag = True AndAlso _
                 _currentPreferences.DoNotShowMessageWhenProjectConverted = False Then
                    'create a message form
                    Dim formMessage As New FormMessageDialog

                    'set message
                    formMessage.LabelMessage.Text = "Project file has been converted to new format.  Plesae use File->Save to save project in new format."

                    formMessage.Text = "Open Project"

                    'set check box
                    formMessage.CheckBoxShowNextTime.Checked = _currentPreferences.DoNotShowMessageWhenProjectConverted

                    'show file
                    formMessage.ShowDialog(Me)

                    'set the value of DoNotShowMessgeWhenProjectConverted to the value
                    'of the checkbox on the form
                    _currentPreferences.DoNotShowMessageWhenProjectConverted = formMessage.CheckBoxShowNextTime.Checked
                End If

            Catch ex As Exception
                ' Show error message to user
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Open Project Error")

            End Try

        End If

        'update window title
        UpdateWindowTitle()

        'Initialize MRU
        InitializeMRUList()

    End Sub

    Private Sub SaveCurrentProject(ByVal SaveAs As Boolean)

        Try

            'See if the current project has a name
            Dim strLocalProjectFilePath As String = _currentProject.ProjectFilePath

            'If the project file path has not been specified or if the 
            'user wants to save as then get a file path to use
            If _currentProject.ProjectFilePath.Trim.Equals(String.Empty) OrElse SaveAs = True Then

                If StandardDialogs.GetProjectFilePathFromDialog(Me, FileAccessType.SaveProject, _
                 _currentPreferences.ProjectFilePath, strLocalProjectFilePath) = True Then
                    ProjectHelper.SaveProject(_currentProject, strLocalProjectFilePath)
                    ' The path is stored only after SaveProject returns, so a failed save
                    ' keeps the old path.
                    _currentProject.ProjectFilePath = strLocalProjectFilePath
                Else
                    Return
                End If
            Else
                ProjectHelper.SaveProject(_currentProject, strLocalProjectFilePath)
            End If

            'save path in MRU List
            _currentPreferences.MostRecentlyUsedFiles.Add(strLocalProjectFilePath)
            UpdateWindowTitle()
            InitializeMRUList()

        Catch exP As Exception

            'Show the message to the user
            MsgBox(exP.Message, MsgBoxStyle.Critical, "An Error Has Occurred")

        End Try

    End Sub

    ''' <summary>
    ''' Returns False only when the user picks Cancel. Yes returns True even if the save failed
    ''' or its file dialog was cancelled, because SaveCurrentProject reports its own errors and
    ''' gives no result. A project that is not dirty returns True without asking.
    ''' </summary>
    Private Function CheckToSaveCurrentProject() As Boolean

        If _currentProject IsNot Nothing AndAlso _currentProject.DirtyFlag = True Then

            Dim result As Microsoft.VisualBasic.MsgBoxResult

            'Ask question: Save Y/N
            result = MsgBox("Project has been modified.  Save?", _
             MsgBoxStyle.YesNoCancel)

            'Just return true if the answer is not yes
            Select Case result
                Case vbYes

                    'Save the project
                    SaveCurrentProject(False)

                    Return True

                Case vbNo

                    Return True

                ' Callers treat False as "keep the current project and stop"; FormMain_Closing
                ' uses it to cancel the close.
                Case vbCancel

                    'Return false, which will tell calling function not to overwrite
                    Return False

            End Select

        End If

        Return True

    End Function

    Private Function MinimumInformationForSearchProvided(ByRef Message As String) As Boolean

        If _currentProject Is Nothing Then
            Message = "No project loaded.  Please create a project first."
            Return False
        ElseIf _currentProject.LogFilesSet = False Then
            Message = "Current project has no log files set.  Please define log files before proceeding."
            Return False
        ElseIf _currentProject.FileTypesSet = False Then
            Message = "Current project has no file types set.  Please define file types."
            Return False
        Else
            Return True
        End If

    End Function

    Private Function MinimumInformationForAnalyzeProvided(ByRef Message As String) As Boolean

        If _currentProject Is Nothing Then
            Message = "No project loaded.  Please create a project first."
            Return False
        ElseIf _currentProject.LogFilesSet = False Then
            Message = "Current project has no log files set.  Please define log files before proceeding."
            Return False
        ElseIf _currentProject.FileTypesSet = False Then
            Message = "Current project has no file types set.  Please define file types."
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub SearchLogsForHits()

        Dim formSearch As FormSearchLogsForHits = Nothing

        Try

            'Make sure user has sufficient information to run a search
            Dim message As String = Nothing
            If MinimumInformationForSearchProvided(message) = False Then
                MsgBox(message)
                Return
            End If

            'Create a form for getting search criteria
            formSearch = New FormSearchLogsForHits()

            'Set search criteria
            If _currentPreferences.SavePreviousSearchCriteria = True Then
                formSearch.SaveCriteria = True
                formSearch.SearchCriteria = _currentPreferences.LastSearchCeriteria
                formSearch.SearchFor = _currentPreferences.LastSearchType
                formSearch.CheckBoxIncludeOnlyWebPages.Checked = _currentPreferences.LastSearchIncludeOnlyWebPages
            End If

            formSearch.SetUpFormControls()

            'show the form
            formSearch.ShowDialog(Me)

            'see if they clicked ok
            If formSearch.DialogResult = DialogResult.OK Then

                'get the search criteria
                Dim conditionset As ConditionSet
                conditionset = formSearch.SearchCriteria

                'Save search criteria if required
                _currentPreferences.SavePreviousSearchCriteria = formSearch.SaveCriteria

                If formSearch.SaveCriteria = True Then
                    _currentPreferences.LastSearchCeriteria = conditionset
                    _currentPreferences.LastSearchType = formSearch.SearchFor
                    _currentPreferences.LastSearchIncludeOnlyWebPages = formSearch.CheckBoxIncludeOnlyWebPages.Checked
                Else
                    _currentPreferences.LastSearchCeriteria = Nothing
                    _currentPreferences.LastSearchType = LogSearchType.NotSet
                    _currentPreferences.LastSearchIncludeOnlyWebPages = True
                End If

                _progressBar = New FormProgress

                'Set up the form
                _progressBar.Text = "Searching"
                _progressBar.ProgressBar1.Minimum = 0
                _progressBar.ProgressBar1.Maximum = 100
                _progressBar.ShowTime = True

                'Show form
                _progressBar.Show(Me)

                'perform the search and get the results
                Dim alResults As ArrayList

                Try

                    AddHandler LogFileEvents.OnLogFileAccessError, AddressOf HandleLogFileError

                    alResults = LogSearcher.Search(_currentProject, conditionset, formSearch.SearchFor, formSearch.CheckBoxIncludeOnlyWebPages.Checked)
                    ' Closing and clearing here on success means the Finally below does not
                    ' close the form a second time. The Finally covers the exception paths.
                    _progressBar.Close()
                    _progressBar = Nothing

                    If alResults IsNot Nothing AndAlso _
                     alResults.Count > 0 Then
                        'show results
                        PrepareSearchResults(alResults, conditionset)
                    Else
                        'display a message and exit sub if there are no results
                        MsgBox("No results found.")
                        ' Exit Sub inside the Try still runs both Finally blocks, so the
                        ' handler is removed and formSearch is disposed.
                        Exit Sub
                    End If

                Catch exAC As ActionCanceledException

                    MsgBox("Action cancelled.")

                Catch ex As FennoTor.WebLogAnalyzer.Types.Exceptions.LogFileExceptions.LogFileException

                    MsgBox(ex.Message, , "Log File Access Error")

                Finally

                    If _progressBar IsNot Nothing Then
                        _progressBar.Close()
                    End If

                    _progressBar = Nothing

                    RemoveHandler LogFileEvents.OnLogFileAccessError, AddressOf HandleLogFileError

                End Try

            End If
        Finally

            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' here once its values have been read.
            If formSearch IsNot Nothing Then
                formSearch.Dispose()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Earlier report or search windows are closed first, so the new results are the only child
    ''' that Print and Export act on.
    ''' </summary>
    Private Sub PrepareSearchResults(ByVal SearchResults As ArrayList, ByVal SearchCriteria As ConditionSet)

        CloseActiveMDIs()

        Dim formSearchResults As New FormSearchResults

        'set parent
        formSearchResults.MdiParent = Me

        formSearchResults.LastExportPath = _currentPreferences.ExportFilePath

        formSearchResults.SearchResults = SearchResults
        formSearchResults.SearchCriteria = SearchCriteria
        formSearchResults.Show()

    End Sub
    ''' <summary>
    ''' The progress form is closed in Finally, so it does not stay open when the analysis
    ''' throws. The exception itself goes to GenerateAnalysisReport.
    ''' </summary>
    Private Function GetDataSet() As DataSet

        Dim dataset As DataSet

        Try
            '   Create a form to show progress
            _progressBar = New FormProgress
            _progressBar.Text = "Performing Analysis"
            _progressBar.ProgressBar1.Minimum = 0
            _progressBar.ProgressBar1.Maximum = 100
            _progressBar.ShowTime = True
            _progressBar.Show(Me)

            Dim localAnalysis As Types.Analysis.AnalysisEntitySet = AnalysisHelper.AnalyzeProject(_currentProject)
            dataset = AnalysisHelper.PopulateOverallAnalysisDataset(localAnalysis, _currentProject)
        Finally

            If _progressBar IsNot Nothing Then
                _progressBar.Close()
            End If

            _progressBar = Nothing

        End Try

        Return dataset

    End Function

    ''' <summary>
    ''' The progress form is closed in Finally, so it does not stay open when the analysis
    ''' throws. The exception itself goes to the performance report handler.
    ''' </summary>
    Private Function GetPerformanceAnalysisDataSet() As DataSet

        Dim dataset As DataSet = Nothing

        Try
            '   Create a form to show progress
            _progressBar = New FormProgress
            _progressBar.Text = "Performing Analysis"
            _progressBar.ProgressBar1.Minimum = 0
            _progressBar.ProgressBar1.Maximum = 100
            _progressBar.ShowTime = True
            _progressBar.Show(Me)
            Dim localAnalysis As Types.Analysis.PerformanceEntitySet = PerformanceAnalysisHelper.CompletePerformanceAnalysis(_currentProject)
            dataset = PerformanceAnalysisHelper.PopulateOverallAnalysisDataset(localAnalysis, _currentProject)
        Finally

            If _progressBar IsNot Nothing Then
                _progressBar.Close()
            End If

            _progressBar = Nothing

        End Try

        Return dataset

    End Function

#Region "Menu Enable/Disable"

    ''' <summary>
    ''' Print needs a visible FormAnalysisReportViewer child; Export also allows a visible
    ''' FormSearchResults. It runs at startup and on every MDI child activation through
    ''' FormControlEvents.UserEventResetMainMenuItems.
    ''' </summary>
    Private Sub EnableDisableMenuItems()

        ' Enable Print and Export if there are reports on the screen
        If IsMdiFormTypeActive(GetType(FormAnalysisReportViewer)) = True Then

            ' Enable Print
            MenuItemFilePrint.Enabled = True
            MenuItemFileExport.Enabled = True

        ElseIf IsMdiFormTypeActive(GetType(FormSearchResults)) = True Then

            ' Enable export only
            MenuItemFileExport.Enabled = True
            MenuItemFilePrint.Enabled = False

        Else

            MenuItemFilePrint.Enabled = False
            MenuItemFileExport.Enabled = False

        End If

        ' Performance analysis and log file comparison appear only for a key that is not an
        ' evaluation key and that also passes IsFunctionAvailable with the given flag. Both
        ' are read from _currentLicenseKey, so they reflect the key found at startup.
        MenuItem_Actions_Analysis_PerformanceAnalysis.Visible = _
         Not LicenseHelper.IsEvaluationLicense(_currentLicenseKey) AndAlso _
         LicenseHelper.IsFunctionAvailable(_currentLicenseKey, 8)

        MenuItemActionsAnalyzeLogFileComparison.Visible = _
         Not LicenseHelper.IsEvaluationLicense(_currentLicenseKey) AndAlso _
         LicenseHelper.IsFunctionAvailable(_currentLicenseKey, 16)

        Dim appSetting As String
        ' A missing ShowTestMenu setting hides the Testing menu. The comparison ignores case,
        ' so "true" and "TRUE" both show it.
        appSetting = ConfigurationManager.AppSettings("ShowTestMenu")
        MenuItemTesting.Visible = appSetting IsNot Nothing AndAlso _
         String.Compare(appSetting, "True", True) = 0

    End Sub

    ''' <summary>
    ''' The type must match exactly, so subclasses do not count, and hidden children are
    ''' ignored.
    ''' </summary>
    Private Function IsMdiFormTypeActive(ByVal formType As System.Type) As Boolean

        For Each frm As Form In Me.MdiChildren

            'check to see if the form is a form of the desired type, and if it is displayed
            If frm.GetType().Equals(formType) AndAlso frm.Visible = True Then
                Return True
            End If

        Next

        Return False

    End Function

    ''' <summary>
    ''' This returns the first entry of MdiChildren, not Form.ActiveMdiChild. Report and search
    ''' windows close every other child before opening, so there is normally at most one child.
    ''' </summary>
    Private Function GetActiveMdiChild() As Form

        Dim formChildren() As Form = Me.MdiChildren

        If Not formChildren Is Nothing Then
            For Each frm As Form In formChildren
                Return frm
            Next
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Matching ignores case and surrounding spaces, so " print " works. Unknown actions, or no
    ''' child window, do nothing.
    ''' </summary>
    Private Sub PerformActionOnActiveMdi(ByVal Action As String)

        Dim formChild As Form = GetActiveMdiChild()

        If Action Is Nothing OrElse formChild Is Nothing Then
            Exit Sub
        End If

        Select Case Action.ToUpper.Trim

            Case "PRINT"
                If formChild.GetType().Equals(GetType(FormAnalysisReportViewer)) Then
                    DirectCast(formChild, FormAnalysisReportViewer).PrintReport()
                End If

            Case "EXPORT"
                If formChild.GetType().Equals(GetType(FormAnalysisReportViewer)) Then
                    DirectCast(formChild, FormAnalysisReportViewer).ExportReport()
                ElseIf formChild.GetType().Equals(GetType(FormSearchResults)) Then
                    DirectCast(formChild, FormSearchResults).ExportReport()
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Closes children until MdiChildren is empty. This relies on each Close removing its child
    ''' from MdiChildren; a child that cancels its own close would keep this loop running.
    ''' </summary>
    Private Sub CloseActiveMDIs()

        'close active MDI's
        While (True)
            Dim formActive As Form = GetActiveMdiChild()

            If formActive IsNot Nothing Then
                formActive.Close()
            Else
                Exit While
            End If
        End While

    End Sub

    Private Sub GenerateAnalysisReport()

        Dim strMessage As String = Nothing

        If MinimumInformationForAnalyzeProvided(strMessage) = False Then
            MsgBox(strMessage)
            Exit Sub
        End If

        CloseActiveMDIs()
        Try

            ' Same scoping as in the performance report: it is attached for the data set build
            ' and removed in Finally.
            AddHandler LogFileEvents.OnLogFileAccessError, AddressOf HandleLogFileError

            'Generate the data set for the reports
            Dim dataSet As DataSet = GetDataSet()

            Dim AnalysisHlpr As New AnalysisHelper(dataSet)

            ' declare the array with the list of subreports to process
            Dim reports() As String = {"ReportDailyActivity", "ReportDayOfWeekActivity", _
             "ReportHourlyActivity", "ReportSummary", "ReportTopWebBrowsers", _
             "ReportMostRequestedImages", "ReportTopOperatingSystems", _
             "ReportMostRequestedFiles", "ReportTopTransactions", _
             "ReportTopWebPages", "ReportHttpStatusCodes", "ReportTopErrorHits", _
             "ReportTopReferralURLs", "ReportTopReferralDomains"}
            'Create the form
            Dim formReportViewer As New FormAnalysisReportViewer("ReportOverallAnalysis", reports, dataSet, AnalysisHelper.GetReportSectionInformation(), New Microsoft.Reporting.WinForms.SubreportProcessingEventHandler(AddressOf AnalysisHlpr.HandleSubreportProcessing), AnalysisHlpr.GetSubReportParameters(_currentProject.ReportDefinitions))

            formReportViewer.Text = "Analysis Reports"
            formReportViewer.MdiParent = Me
            formReportViewer.Show()
        Catch ex As FennoTor.WebLogAnalyzer.Types.Exceptions.ActionCanceledException

            MsgBox("Action canceled.")

        Catch ex As FennoTor.WebLogAnalyzer.Types.Exceptions.LogFileExceptions.LogFileException

            MsgBox(ex.Message, , "Log File Access Error")

        Finally

            RemoveHandler LogFileEvents.OnLogFileAccessError, AddressOf HandleLogFileError

        End Try
    End Sub

#End Region

#Region "Help Functions"
#Region "Show Help"

    ''' <summary>
    ''' With the application in C:\App, the help path becomes C:\App\Help\ followed by
    ''' HELP_FILE.
    ''' </summary>
    Private Sub SetUpHelpProvider()

        ' Create a new help provider
        _helpProvider = New HelpProvider

        ' Set the help namespace to the file path
        _helpProvider.HelpNamespace = System.IO.Path.Combine(Application.StartupPath, "Help\" & HELP_FILE)

        ' Set up the default form help options
        _helpProvider.SetShowHelp(Me, True)
    End Sub

    ''' <summary>
    ''' Relies on _helpProvider, which is set during startup.
    ''' </summary>
    Private Sub ShowHelpIndex()

        ' Use the static helpprovider index
        Help.ShowHelpIndex(Me, _helpProvider.HelpNamespace)

    End Sub
#End Region

    Private Sub ShowHelpContents()

        ' Show the help contents
        Help.ShowHelp(Me, _helpProvider.HelpNamespace, HelpNavigator.TableOfContents)

    End Sub

#End Region

#Region "License"

#Region "Set Up Licensing"

    ''' <summary>
    ''' Must run before ValidateLicense and the other LicenseHelper calls made during startup.
    ''' </summary>
    Private Sub SetUpLicenseProvider()

        'Set up the license functions
        LicenseHelper.InitializeLicenseManager(1, "FennoTor Log Detective", 1, 0, _
         "LICENSE_PASSPHRASE_PLACEHOLDER", "{00000000-0000-0000-0000-000000000000}")

    End Sub

#End Region

#Region "Check for Updates"
    ''' <summary>
    ''' ShowNoUpdates adds a "no updates" message at the end. ForceCheckForUpdates skips both
    ''' the DoNotCheckForUpdates preference and the already-known-version check. At startup both
    ''' are False, so nothing is shown unless an update or an error is reported.
    ''' </summary>
    Private Sub CheckForUpdates(ByVal ShowNoUpdates As Boolean, ByVal ForceCheckForUpdates As Boolean)

        'Create an updatehelper to check for updates
        Dim updateHlpr As New UpdateHelper

        'Version of the current application
        Dim stApplicationVersion As String

        'License Key
        Dim stLicenseKey As String

        'Message shown if there is an update
        Dim stUpdateAvailableMessage As String = Nothing

        'Newest version available
        Dim newestVersionAvailable As String = Nothing

        'Get the product version
        stApplicationVersion = Application.ProductVersion

        'Get the license key
        stLicenseKey = LicenseHelper.GetLicenseKey("FennoTor Consulting Services, Inc.", "FennoTor Log Detective")

        'Only check for updates if the DoNotCheckForUpdates flag is not set
        If _currentPreferences Is Nothing OrElse _currentPreferences.DoNotCheckForUpdates = False OrElse ForceCheckForUpdates = True Then

            'Check for updates
            If updateHlpr.CheckForUpdates("FennoTor Log Detective", stApplicationVersion, stLicenseKey, _
             stUpdateAvailableMessage, newestVersionAvailable) = True Then

                'If the user does not want to be notified until a new version is found, 
                'don't notify the user unless the new version no longer matches the last
                'version found
                If _currentPreferences IsNot Nothing AndAlso _
                 _currentPreferences.DoNotNotifyUntilNewVersionAvailable = True AndAlso _
                 _currentPreferences.LastNewVersionFound IsNot Nothing AndAlso _
                 ForceCheckForUpdates = False Then

                    Dim previousVersion As New Version(_currentPreferences.LastNewVersionFound)
                    Dim newVersion As New Version(newestVersionAvailable)

                    If previousVersion = newVersion Then
                        'Don't show the update, we already knew about it.
                        Return
                    End If

                End If

                'Store this version as the last version found
                _currentPreferences.LastNewVersionFound = newestVersionAvailable

                'Create the form
                Dim formUpdate As New FormShowUpdateMessage

                'Set up the form options
                formUpdate.CheckBoxDoNotCheckForUpdates.Checked = _currentPreferences.DoNotCheckForUpdates
                formUpdate.CheckBoxOnlyShowNewUpdates.Checked = _currentPreferences.DoNotNotifyUntilNewVersionAvailable


                formUpdate.RichTextBoxUpdateMessage.AddHTML(stUpdateAvailableMessage)

                'Deselect the current selection
                formUpdate.RichTextBoxUpdateMessage.Select(0, 0)

                formUpdate.ShowDialog(Me)

                'set the update options
                _currentPreferences.DoNotCheckForUpdates = formUpdate.CheckBoxDoNotCheckForUpdates.Checked
                ' These are read back however the dialog was closed.
                _currentPreferences.DoNotNotifyUntilNewVersionAvailable = formUpdate.CheckBoxOnlyShowNewUpdates.Checked

                'Return 
                Return

            Else

                'Show the user that there was an error checking for updates, if there is an error
                If stUpdateAvailableMessage IsNot Nothing Then
                    ' On failure the same out parameter holds the error text. If ShowNoUpdates
                    ' is True, the "no updates" message still follows.
                    MsgBox(stUpdateAvailableMessage, MsgBoxStyle.Exclamation, "Unable to check for updates.")
                End If

            End If

        End If

        'Show the user that there are no current updates if required
        If ShowNoUpdates = True Then
            MsgBox("No updates are currently available.")
        End If

    End Sub
#End Region

#Region "Validate License"
    ''' <summary>
    ''' Checks the stored key, then loops until LicenseHelper.IsLicenseValid accepts it. The
    ''' status is worked out once, before the loop, and every FormInvalidLicense is shown with
    ''' that same status even after the user enters a new key. Each pass reads the key back from
    ''' the store, so the dialog must save any key it accepts.
    ''' </summary>
    Private Sub ValidateLicense()

        Dim licenseStatus As LicenseStatus
        Dim stMessage As String
        Dim datExpirationDate As DateTime
        Dim stExpirationMessage As String = String.Empty

        'Initialize variables

        licenseStatus = LicenseStatus.Invalid
        stMessage = Nothing
        ' Assigning Nothing to a DateTime gives DateTime.MinValue. If IsEvaluationLicense
        ' leaves this unset, the evaluation key is treated as Expired.
        datExpirationDate = Nothing

        'get the key from the registry
        Dim stLicenseKey As String = LicenseHelper.GetLicenseKey("FennoTor Consulting Services, Inc.", "FennoTor Log Detective")

        If stLicenseKey Is Nothing OrElse stLicenseKey.Trim.Equals(String.Empty) Then
            licenseStatus = LicenseStatus.Invalid
        Else
            If LicenseHelper.IsEvaluationLicense(stLicenseKey, datExpirationDate, stMessage) = True Then
                stExpirationMessage = stMessage
                If datExpirationDate < DateTime.Now Then
                    licenseStatus = LicenseStatus.Expired
                Else
                    licenseStatus = LicenseStatus.Evaluation
                End If
            Else
                If LicenseHelper.IsLicenseValid(stLicenseKey, stMessage) = True Then
                    licenseStatus = LicenseStatus.Valid
                Else
                    licenseStatus = LicenseStatus.Invalid
                End If

            End If

        End If

        ' The loop condition calls IsLicenseValid again on the raw key, whatever status was
        ' worked out above. A DialogResult other than Abort or OK simply shows the dialog
        ' again if the key is still rejected.
        While LicenseHelper.IsLicenseValid(stLicenseKey, stMessage) = False

            'create the form to get a license key
            Dim formInvalidLic As FormInvalidLicense

            formInvalidLic = New FormInvalidLicense(licenseStatus, _currentUserRegistrationInformation)

            'Get the key
            Dim drR As DialogResult

            drR = formInvalidLic.ShowDialog(Me)

            ' Environment.Exit ends the process without raising FormMain_Closing, so
            ' preferences and registration info are not saved on this path.
            If drR = DialogResult.Abort Then
                'exit application
                Environment.Exit(0)
            ElseIf drR = DialogResult.OK Then
                'Use the user registration Information provided
                _currentUserRegistrationInformation = formInvalidLic.CurrentUserRegistrationInformation
            End If

            'check to see if the license is valid
            stLicenseKey = LicenseHelper.GetLicenseKey("FennoTor Consulting Services, Inc.", "FennoTor Log Detective")

        End While

        'If the license is expiring show a message
        If licenseStatus = LicenseStatus.Evaluation AndAlso stExpirationMessage.Equals(String.Empty) = False Then
            MsgBox(stMessage)
        End If

        'Save the license key for future use
        _currentLicenseKey = stLicenseKey

    End Sub

    ''' <summary>
    ''' Only the registration info is kept here. _currentLicenseKey and the menu visibility that
    ''' depends on it are not refreshed by this method.
    ''' </summary>
    Private Sub UpdateLicenseKey()

        'Show the form to update the key
        Dim formLicenseKey As FormAddLicenseKey
        formLicenseKey = New FormAddLicenseKey(_currentUserRegistrationInformation)

        ' Set text for license
        formLicenseKey.ProductTitle = "FennoTor Log Detective"

        ' Launch form
        If formLicenseKey.ShowDialog(Me) = DialogResult.OK Then
            _currentUserRegistrationInformation = formLicenseKey.CurrentUserRegistrationInformation
        End If

    End Sub
#End Region
#End Region

#Region "Compare Log File"
    Private Sub CompareLogFiles()

        Dim strMessage As String = Nothing


    End Sub
#End Region

#End Region

#Region "Public Shared Functions"

#Region "Send Error Report"
    ''' <summary>
    ''' Shared and uses no form state, only the stored license key and product version.
    ''' </summary>
    Public Shared Sub SendErrorReport(ByVal ErrorDetails As String)

        Dim supportHelper As New SupportHelper

        'Version of the current application
        Dim stApplicationVersion As String

        'Get the product version
        stApplicationVersion = Application.ProductVersion

        Dim stLicenseKey As String = LicenseHelper.GetLicenseKey("FennoTor Consulting Services, Inc.", "FennoTor Log Detective")

        supportHelper.SendExceptionReport("FennoTor Log Detective", stApplicationVersion, stLicenseKey, _
         ErrorDetails)

    End Sub
#End Region

#End Region

#Region "Public Member Functions"

#Region "Exception Handling"

    'Handle log file access errors
    Public Sub HandleLogFileError(ByVal ErrorMessage As String, ByVal AvailableActions As Integer, _
     ByRef SelectedAction As LogFileEvents.AvailableActions, ByRef Handled As Boolean)

        'Show form asking what to do
        Dim formExceptionDialog As FormExceptionDialog

        ' Only Retry and CancelAction are offered, whatever AvailableActions the caller
        ' passes.
        formExceptionDialog = New FormExceptionDialog(New LogFileEvents.AvailableActions() {LogFileEvents.AvailableActions.Retry, LogFileEvents.AvailableActions.CancelAction})

        'Set up message
        formExceptionDialog.LabelMessage.Text = ErrorMessage
        formExceptionDialog.Text = "Log File Access Error"

        ' On Cancel, SelectedAction and Handled are left as the caller passed them in.
        If formExceptionDialog.ShowDialog(Me) <> System.Windows.Forms.DialogResult.Cancel Then

            'The error has been handled, so set the out parameters
            SelectedAction = formExceptionDialog.SelectedAction
            Handled = True

        End If

    End Sub

#End Region

#Region "File Selected Events"
    ''' <summary>
    ''' The value is stored as received; file types not listed are ignored.
    ''' </summary>
    Public Sub HandleUpdateFolderNameEvent(ByVal FolderName As String, ByVal FileType As FileType)

        Select Case FileType
            Case Types.Enumerations.FileType.ExportFile
                _currentPreferences.ExportFilePath = FolderName
            Case Types.Enumerations.FileType.LogFile
                _currentPreferences.LogFilePath = FolderName
            Case Types.Enumerations.FileType.ProjectFile
                _currentPreferences.ProjectFilePath = FolderName
        End Select

    End Sub

    ''' <summary>
    ''' Each call adds another subscription, so it runs once during startup.
    ''' </summary>
    Public Sub SetUpEventHandlers()

        AddHandler FormControlEvents.FileSelected, AddressOf HandleUpdateFolderNameEvent

    End Sub
#End Region

#End Region

End Class
