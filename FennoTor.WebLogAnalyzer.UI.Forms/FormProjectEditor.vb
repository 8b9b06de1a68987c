' Edits a web log analysis project in a dialog: the project passed to the constructor fills the
' controls on Load, and the user changes its log file list, server time zone, session and visitor
' identification, file types, site details and filter. The log file list box drives button and
' context-menu state through CheckButtonEnabledStatus and the menu's Opening handler, both keyed
' on how many entries are selected. On OK, ValidateForm must pass first; UpdateProjectInformation
' then writes control values back into that same project object only when
' ProjectInformationUpdated reports a difference, and sets its DirtyFlag. Cancel closes without
' running the write-back.
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.Foundation.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports System.ComponentModel
Public Class FormProjectEditor
    ''' <summary>
    ''' Project being edited. It is set only by the project constructor and is changed in place, so
    ''' the caller sees the edits after an OK result.
    ''' </summary>
    Private _currentProject As Types.Project
    ''' <summary>
    ''' Time zones loaded once and reused; the combo box holds their display names, while the
    ''' project stores standard names.
    ''' </summary>
    Private _timeZones() As FennoTor.Foundation.Types.TimeZoneInfo
    ''' <summary>
    ''' Start folder for the add-file dialog. It is replaced by the result of SelectFile for the
    ''' first file added or for each file edited, and the public property lets the caller seed and
    ''' read it.
    ''' </summary>
    Private _lastselectedlogfilepath As String

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Load reads _currentProject without a null check, so this constructor must be used whenever
    ''' the form is shown; the parameterless one leaves the project as Nothing.
    ''' </summary>
    Public Sub New(ByVal prj As Types.Project)
        Me.New()
        _currentProject = prj
    End Sub

    Public Property LastSelectedLogFilePath() As String
        Get
            Return _lastselectedlogfilepath
        End Get
        Set(ByVal value As String)
            _lastselectedlogfilepath = value
        End Set
    End Property

    ''' <summary>
    ''' The time zone list must be filled before the project is loaded, because selecting the stored
    ''' zone by display name only works once that name is in the items.
    ''' </summary>
    Private Sub FormProjectEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitializeDropDowns()
        InitializeFormWithProjectInformation()
        CheckButtonEnabledStatus()
    End Sub

    Private Sub ButtonAddLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddLogFile.Click
        AddNewLogFiles()
    End Sub

    Private Sub ButtonRemoveLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRemoveLogFile.Click
        DeleteSelectedLogFiles(True)
    End Sub

    Private Sub ButtonEditLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditLogFile.Click
        EditSelectedLogFiles()
    End Sub

    Private Sub ButtonClearAllLogFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClearAllLogFiles.Click
        ClearAllLogFiles(True)

    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If ValidateForm() Then
            UpdateProjectInformation()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ListBoxSelectedLogFiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxSelectedLogFiles.DoubleClick
        EditSelectedLogFiles()
    End Sub

    Private Sub ListBoxSelectedLogFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxSelectedLogFiles.SelectedIndexChanged
        CheckButtonEnabledStatus()
    End Sub

    Private Sub CheckBoxFilterData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxFilterData.CheckedChanged
        GroupBoxFilterCriteria.Enabled = CheckBoxFilterData.Checked
        ' Keeps exactly one filter mode chosen when filtering is switched on, defaulting to
        ' exclude if neither radio button is checked.
        If Not (RadioButtonIncludeFilter.Checked OrElse RadioButtonExcludeFilter.Checked) Then
            RadioButtonExcludeFilter.Checked = True
        End If
    End Sub

    Private Sub ContextMenuStripLogFiles_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStripLogFiles.Opening
        ' Edit appears only for a single selection, since editing works entry by entry; delete
        ' appears for one or more selected entries.
        Select Case ListBoxSelectedLogFiles.SelectedIndices.Count
            Case 0
                Me.ToolStripMenuItemEditLogFile.Visible = False
                Me.ToolStripMenuItemDeleteLogFile.Visible = False
            Case 1
                Me.ToolStripMenuItemEditLogFile.Visible = True
                Me.ToolStripMenuItemDeleteLogFile.Visible = True
            Case Else
                Me.ToolStripMenuItemEditLogFile.Visible = False
                Me.ToolStripMenuItemDeleteLogFile.Visible = True
        End Select

        Me.ToolStripMenuItemAddLogFile.Visible = True
        Me.ToolStripMenuItemClearAllLogFiles.Visible = Me.ListBoxSelectedLogFiles.Items.Count > 0
    End Sub

    ''' <summary>
    ''' Right-clicking an unselected entry selects only it, right-clicking an already selected entry
    ''' keeps a multi-selection, and right-clicking empty space clears the selection, so the Opening
    ''' handler sees the intended selection.
    ''' </summary>
    Private Sub ListBoxSelectedLogFiles_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxSelectedLogFiles.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As Point = e.Location
            Dim i As Integer = Me.ListBoxSelectedLogFiles.IndexFromPoint(p)
            If i <> -1 Then
                Dim index As Integer
                For Each index In Me.ListBoxSelectedLogFiles.SelectedIndices
                    If index = i Then Exit Sub
                Next
            End If
            Me.ListBoxSelectedLogFiles.SelectedIndices.Clear()
            If i <> -1 Then Me.ListBoxSelectedLogFiles.SelectedIndices.Add(i)

        End If
    End Sub

    Private Sub ToolStripMenuItemAddLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAddLogFile.Click
        AddNewLogFiles()
    End Sub

    Private Sub ToolStripMenuItemEditLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemEditLogFile.Click
        EditSelectedLogFiles()
    End Sub

    Private Sub ToolStripMenuItemDeleteLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemDeleteLogFile.Click
        DeleteSelectedLogFiles(True)
    End Sub

    Private Sub ToolStripMenuItemClearAllLogFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemClearAllLogFiles.Click
        ClearAllLogFiles(True)
    End Sub
#Region "Private Methods"

    ''' <summary>
    ''' Checks run in order and stop at the first failure; only the file type check switches to its
    ''' tab. The message shown is whatever ErrorMsg holds after the control's IsDataValid call.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim ErrorMsg As String = String.Empty

        If Not Me.UserControlFileExtensions1.IsDataValid(ErrorMsg) Then
            Me.TabControl1.SelectedTab = Me.TabPageFileTypes
            MsgBox(ErrorMsg, MsgBoxStyle.Exclamation, "Data Entry Error")
            Return False
        End If
        If Not UserControlFieldValueSelectorSessionId.IsDataValid(ErrorMsg) Then
            MsgBox("Session Identification: " & ErrorMsg)
            Return False
        End If
        If Not Me.UserControlFieldIdentificationVisitorIdentification.IsDataValid(ErrorMsg) Then
            MsgBox("Visitor Identification: " & ErrorMsg)
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Each selected entry gets its own dialog opened in that file's folder; a cancelled dialog
    ''' leaves the entry unchanged. Double-click can reach this with several entries selected, even
    ''' though the Edit button is enabled only for one.
    ''' </summary>
    Private Sub EditSelectedLogFiles()
        Dim i As Integer
        For Each i In Me.ListBoxSelectedLogFiles.SelectedIndices
            Dim DefaultDirectory As String = System.IO.Path.GetDirectoryName(CStr(Me.ListBoxSelectedLogFiles.Items(i)))
            Dim NewFileName As String = Nothing
            Dim Success As Boolean = Modules.StandardDialogs.GetSingleFilePathFromDialog("Select Log File Name", Me, FileAccessType.ForRead, DefaultDirectory, "*.log", "Log Files (*.log)|*.log|Zip Archives (*.zip)|*.zip|All Files (*.*)|*.*", NewFileName)
            If Success Then
                Me.ListBoxSelectedLogFiles.Items.Item(i) = NewFileName
                Me._lastselectedlogfilepath = Types.Events.FormControlEvents.SelectFile(NewFileName, FileType.Log)
            End If
        Next i

        Me.ListBoxSelectedLogFiles.SelectedIndices.Clear()
        Me.CheckButtonEnabledStatus()
    End Sub
    ''' <summary>
    ''' AskFirst False skips the prompt and deletes at once.
    ''' </summary>
    Private Sub DeleteSelectedLogFiles(ByVal AskFirst As Boolean)
        Dim Response As MsgBoxResult = MsgBoxResult.Yes

        If AskFirst Then Response = MsgBox("Delete Selected Log Files?", MsgBoxStyle.YesNo, "Confirm Delete")
        If Response = MsgBoxResult.Yes Then
            ' The selected paths are copied first because removing items from the list box changes
            ' SelectedItems while it is being enumerated. Remove takes the first entry equal to
            ' each path.
            Dim SelectedItems As New ArrayList
            Dim LogFilePath As String
            For Each LogFilePath In Me.ListBoxSelectedLogFiles.SelectedItems
                SelectedItems.Add(LogFilePath)
            Next
            For Each LogFilePath In SelectedItems
                Me.ListBoxSelectedLogFiles.Items.Remove(LogFilePath)
            Next
            Me.CheckButtonEnabledStatus()
        End If
    End Sub
    Private Sub ClearAllLogFiles(ByVal AskFirst As Boolean)
        Dim Response As MsgBoxResult = MsgBoxResult.Yes
        ' Clearing only empties the list box; the project's LogFileNames are replaced on OK
        ' through UpdateLogFiles.
        If AskFirst Then Response = MsgBox("Clear all log files?", MsgBoxStyle.YesNo, "Confirm Delete")
        If Response = MsgBoxResult.Yes Then
            Me.ListBoxSelectedLogFiles.Items.Clear()
            Me.CheckButtonEnabledStatus()
        End If
    End Sub
    Private Sub AddNewLogFiles()
        Dim LogFilePath As String
        Dim SelectedLogFiles() As String = Nothing
        Dim FirstLogFile As Boolean = True
        ' The dialog allows multiple selection and opens at the last selected path; duplicate
        ' paths are added again without a check.
        Dim Success As Boolean = Modules.StandardDialogs.GetFilePathFromDialog("Select Log File(s)", Me, FileAccessType.ForRead, Me._lastselectedlogfilepath, "*.log", "Log Files (*.log)|*.log|Zip Archives (*.zip)|*.zip|All Files (*.*)|*.*", True, SelectedLogFiles)
        If Success Then
            For Each LogFilePath In SelectedLogFiles
                Me.ListBoxSelectedLogFiles.Items.Add(LogFilePath)
                ' Only the first file of a multi-selection updates the remembered path, so the
                ' next dialog opens where this batch started.
                If FirstLogFile Then
                    Me._lastselectedlogfilepath = Types.Events.FormControlEvents.SelectFile(LogFilePath, FileType.Log)
                    FirstLogFile = False
                End If
            Next
            CheckButtonEnabledStatus()
        End If
    End Sub
    ''' <summary>
    ''' Same selection rules as the context menu: edit needs exactly one selected entry, remove
    ''' needs at least one, and clear-all needs a non-empty list.
    ''' </summary>
    Private Sub CheckButtonEnabledStatus()
        Select Case Me.ListBoxSelectedLogFiles.SelectedIndices.Count
            Case 0
                Me.ButtonEditLogFile.Enabled = False
                Me.ButtonRemoveLogFile.Enabled = False
            Case 1
                Me.ButtonEditLogFile.Enabled = True
                Me.ButtonRemoveLogFile.Enabled = True
            Case Else
                Me.ButtonEditLogFile.Enabled = False
                Me.ButtonRemoveLogFile.Enabled = True
        End Select
        Me.ButtonAddLogFile.Enabled = True
        Me.ButtonClearAllLogFiles.Enabled = Me.ListBoxSelectedLogFiles.Items.Count > 0
    End Sub
    Private Sub InitializeDropDowns()
        InitializeTimeZoneDropDown()
    End Sub
    Private Sub InitializeTimeZoneDropDown()
        ' GetTimeZones runs at most once per form instance; later calls reuse the cached array.
        If _timeZones Is Nothing Then _timeZones = FennoTor.Foundation.Types.TimeZoneInfo.GetTimeZones
        Dim tz As FennoTor.Foundation.Types.TimeZoneInfo
        For Each tz In _timeZones
            Me.ComboBoxServerTimeZone.Items.Add(tz.DisplayName)
        Next
    End Sub
    Private Sub InitializeFormWithProjectInformation()

        Dim LogFileLocation As String
        For Each LogFileLocation In Me._currentProject.LogFileNames
            Me.ListBoxSelectedLogFiles.Items.Add(LogFileLocation)
        Next

        Me.UserControlSelectReportOptions1.ReportDefinitions = Me._currentProject.ReportDefinitions
        ' A missing or blank stored zone selects the machine's current zone; otherwise the stored
        ' standard name is turned into its display name so it matches a combo box item.
        If Me._currentProject.ServerTimeZone Is Nothing OrElse Me._currentProject.ServerTimeZone.Trim.Equals(String.Empty) Then
            Me.ComboBoxServerTimeZone.SelectedItem = FennoTor.Foundation.Types.TimeZoneInfo.CurrentTimeZone.DisplayName
        Else
            Me.ComboBoxServerTimeZone.SelectedItem = New FennoTor.Foundation.Types.TimeZoneInfo(_currentProject.ServerTimeZone).DisplayName
        End If
        ' Identification runs before site and filter data; TransactionDefinitions must be assigned
        ' before SetUpFormControls so the control builds from them.
        PopulateIdentificationMethodsToForm()

        PopulateSiteInformation()
        PopulateFilterTab()
    End Sub
    Private Sub PopulateFilterTab()
        If Not _currentProject.Filter Is Nothing Then
            ' The control receives the result of Duplicate rather than the project's own condition
            ' set, and SetUpFormControls must follow so the control shows it. On OK the control's
            ' set is compared with Equals and assigned back.
            Me.UserControlEditSearchCriteriaFilter.SearchCriteria = _currentProject.Filter.FilterConditionset.Duplicate
            Me.UserControlEditSearchCriteriaFilter.SetUpFormControls()

            ' With no stored filter, exclude mode is the default.
            If _currentProject.Filter.ExcludeItemsThatMatchFilter Then
                Me.RadioButtonExcludeFilter.Checked = True
            Else
                Me.RadioButtonIncludeFilter.Checked = True
            End If
        Else
            RadioButtonExcludeFilter.Checked = True
        End If
        Me.CheckBoxFilterData.Checked = Me._currentProject.EnableFilter
        ' Setting Checked to a value it already has raises no CheckedChanged, so the group box is
        ' disabled here directly for the unchecked case.
        If Not Me.CheckBoxFilterData.Checked Then
            GroupBoxFilterCriteria.Enabled = False
        End If
        Me.UserControlEditSearchCriteriaFilter.AllowSearchAcrossMultipleRequests = False
    End Sub
    Private Sub PopulateIdentificationMethodsToForm()

        Me.UserControlFieldIdentificationVisitorIdentification.InitializeControlData(Me._currentProject.VisitorId, True)
        Me.UserControlFieldValueSelectorSessionId.InitializeControlData(Me._currentProject.SessionIdentification.SessionFieldId, True)
        ' A stored timeout of 0 or below, including the -1 written for "none", shows as an empty
        ' box.
        If Me._currentProject.SessionIdentification.SessionTimeOutMinutes > 0 Then
            Me.TextBoxSessionTimeOutMins.Text = Me._currentProject.SessionIdentification.SessionTimeOutMinutes.ToString
        Else
            Me.TextBoxSessionTimeOutMins.Text = String.Empty
        End If
        Me.UserControlTransactionIdentification2.TransactionDefinitions = Me._currentProject.TransactionDefinitions
        UserControlTransactionIdentification2.SetUpFormControls()

        UserControlFileExtensions1.FileTypedefinitions = _currentProject.FileTypeDefinitions
    End Sub
    Sub PopulateSiteInformation()

        If Not Me._currentProject.SiteInformation Is Nothing Then
            Me.TextBoxDomain.Text = Me._currentProject.SiteInformation.Domain
            Me.CheckBoxPreserveCase.Checked = Me._currentProject.SiteInformation.PreserveCase
        End If
    End Sub


    ''' <summary>
    ''' Nothing is written unless at least one compared setting differs, so OK with no edits leaves
    ''' DirtyFlag as it was.
    ''' </summary>
    Private Sub UpdateProjectInformation()

        If ProjectInformationUpdated() Then
            Me._currentProject.DirtyFlag = True
            Me.UpdateLogFiles()
            Me._currentProject.ReportDefinitions = Me.UserControlSelectReportOptions1.ReportDefinitions
            ' The display name chosen is converted back to a standard name; with no selection the
            ' zone is stored as an empty string, which Load later shows as the current zone.
            If Not Me.ComboBoxServerTimeZone.SelectedItem Is Nothing Then
                Me._currentProject.ServerTimeZone = FennoTor.Foundation.Types.TimeZoneInfo.GetStandardNameFromDisplayName(CStr(Me.ComboBoxServerTimeZone.SelectedItem))
            Else
                Me._currentProject.ServerTimeZone = String.Empty
            End If
            Me._currentProject.FileTypeDefinitions = Me.UserControlFileExtensions1.FileTypedefinitions
            Me.SaveIdentificationMethodsToCurrentProject()
            Me.SaveSiteInformation()
            Me.SaveFilterInformation()
        End If

    End Sub
    Private Sub SaveFilterInformation()
        Me._currentProject.EnableFilter = Me.CheckBoxFilterData.Checked
        ' A project without a filter gets a new FilterDefinition here, so after any saved change
        ' Filter is never Nothing.
        If Me._currentProject.Filter Is Nothing Then
            Me._currentProject.Filter = New FennoTor.WebLogAnalyzer.Types.FilterDefinition
        End If
        Me._currentProject.Filter.ExcludeItemsThatMatchFilter = Me.RadioButtonExcludeFilter.Checked
        Me._currentProject.Filter.FilterConditionset = Me.UserControlEditSearchCriteriaFilter.SearchCriteria

    End Sub
    Private Sub SaveSiteInformation()
        ' Same pattern as the filter: SiteInformation is created on demand before its fields are
        ' set; the domain is stored trimmed.
        If Me._currentProject.SiteInformation Is Nothing Then
            Me._currentProject.SiteInformation = New FennoTor.WebLogAnalyzer.Types.SiteInformation
        End If
        Me._currentProject.SiteInformation.Domain = Me.TextBoxDomain.Text.Trim
        Me._currentProject.SiteInformation.PreserveCase = Me.CheckBoxPreserveCase.Checked
    End Sub
    Private Sub SaveIdentificationMethodsToCurrentProject()
        Me._currentProject.VisitorId = Me.UserControlFieldIdentificationVisitorIdentification.SelectedValue
        Me._currentProject.SessionIdentification.SessionFieldId = Me.UserControlFieldValueSelectorSessionId.SelectedValue
        ' Non-numeric text and values of 0 or below are stored as -1, which
        ' PopulateIdentificationMethodsToForm shows again as a blank box. CInt rounds halves to
        ' even, so "2.5" becomes 2. A number above the Integer range is stored as -1 as well.
        If IsNumeric(Me.TextBoxSessionTimeOutMins.Text) AndAlso CDbl(Me.TextBoxSessionTimeOutMins.Text) > 0 AndAlso _
                CDbl(Me.TextBoxSessionTimeOutMins.Text) <= Integer.MaxValue AndAlso CInt(Me.TextBoxSessionTimeOutMins.Text) > 0 Then
            Me._currentProject.SessionIdentification.SessionTimeOutMinutes = CInt(Me.TextBoxSessionTimeOutMins.Text)
        Else
            Me._currentProject.SessionIdentification.SessionTimeOutMinutes = -1
        End If

        Me._currentProject.TransactionDefinitions = Me.UserControlTransactionIdentification2.TransactionDefinitions

    End Sub
    Private Sub UpdateLogFiles()
        ' The project's list is rebuilt from the list box, keeping the list box order and any
        ' duplicate entries.
        Me._currentProject.LogFileNames.Clear()
        Dim logfile As String
        For Each logfile In Me.ListBoxSelectedLogFiles.Items
            Me._currentProject.LogFileNames.Add(logfile)
        Next
    End Sub
    Private Function ProjectInformationUpdated() As Boolean

        ProjectInformationUpdated = False
        ' The first comparisons cover report definitions and the log file list; each later block
        ' runs only while no change has been found, so the checks stop at the first difference.
        If Not (Object.Equals(Me._currentProject.ReportDefinitions, UserControlSelectReportOptions1.ReportDefinitions) AndAlso ListBoxValuesMatchArraylist(Me.ListBoxSelectedLogFiles.Items, Me._currentProject.LogFileNames)) Then
            ProjectInformationUpdated = True
        End If

        If Not ProjectInformationUpdated Then
            Dim sessionTimeOutMins As Integer = 0
            ' TryParse leaves 0 when the text is blank or not a whole number. Such text and values
            ' of 0 or below compare as -1, the value a project holds when saved as "none".
            If Not Integer.TryParse(TextBoxSessionTimeOutMins.Text, sessionTimeOutMins) OrElse sessionTimeOutMins <= 0 Then sessionTimeOutMins = -1
            ' A timeout typed as "abc" or "0" compares as -1, so it matches a project saved with
            ' no timeout and does not count as a change.
            If Not UserControlFieldValueSelectorSessionId.SelectedValue.Equals(_currentProject.SessionIdentification.SessionFieldId) _
                    OrElse sessionTimeOutMins <> _currentProject.SessionIdentification.SessionTimeOutMinutes Then
                ProjectInformationUpdated = True
            End If
        End If

        If Not ProjectInformationUpdated Then
            ' The combo box display name is converted to a standard name so it compares with the
            ' stored form.
            ProjectInformationUpdated = _currentProject.ServerTimeZone <> _
                        FennoTor.Foundation.Types.TimeZoneInfo.GetStandardNameFromDisplayName(CStr(Me.ComboBoxServerTimeZone.SelectedItem))
        End If


        If Not ProjectInformationUpdated Then
            ProjectInformationUpdated = FileTypeDefinitionsHaveChanged(Me._currentProject.FileTypeDefinitions, Me.UserControlFileExtensions1.FileTypedefinitions)
        End If
        If Not ProjectInformationUpdated Then
            ProjectInformationUpdated = Not UserControlFieldIdentificationVisitorIdentification.SelectedValue.Equals(_currentProject.VisitorId)
        End If
        If Not ProjectInformationUpdated Then
            ' A project with no SiteInformation always counts as changed. The domain is compared
            ' trimmed and case-insensitively, so "Example.com " matches "example.com".
            ProjectInformationUpdated = _currentProject.SiteInformation Is Nothing OrElse If(String.Compare(Me.TextBoxDomain.Text.Trim, _currentProject.SiteInformation.Domain, True) = 0 AndAlso _
                Me.CheckBoxPreserveCase.Checked = _currentProject.SiteInformation.PreserveCase, False, True)
        End If
        If Not ProjectInformationUpdated Then

            ProjectInformationUpdated = Not _currentProject.TransactionDefinitions.Equals(Me.UserControlTransactionIdentification2.TransactionDefinitions)
        End If
        If Not ProjectInformationUpdated Then

            ' Any difference in the enable flag, the filter mode or the condition set counts as a
            ' change, and so does a project whose Filter is Nothing.
            ProjectInformationUpdated = If(_currentProject.EnableFilter = CheckBoxFilterData.Checked AndAlso _currentProject.Filter IsNot Nothing AndAlso _currentProject.Filter.ExcludeItemsThatMatchFilter = Me.RadioButtonExcludeFilter.Checked AndAlso _
                _currentProject.Filter.FilterConditionset.Equals(UserControlEditSearchCriteriaFilter.SearchCriteria), False, True)
        End If


    End Function
    ''' <summary>
    ''' Returns True when the original is above 0 and the new text is non-numeric or a different
    ''' number, or when the original is 0 and the text is a number other than 0. For a negative
    ''' original it always returns False.
    ''' </summary>
    Private Function TextBoxValueChangedFromOriginal(ByVal NewValue As String, ByVal OriginalValue As Integer) _
            As Boolean
        Return If((OriginalValue > 0 AndAlso ((Not IsNumeric(NewValue)) OrElse CInt(NewValue) <> OriginalValue)) OrElse _
                (OriginalValue = 0 AndAlso IsNumeric(NewValue) AndAlso CInt(NewValue) <> OriginalValue), True, False)
    End Function
    ''' <summary>
    ''' Compares the two collections as sets: each item must appear somewhere in the other,
    ''' regardless of order or count. For example, list box items "a", "a", "b" and list items "b",
    ''' "a" give True.
    ''' </summary>
    Private Function ListBoxValuesMatchArraylist(ByVal list1 As System.Windows.Forms.ListBox.ObjectCollection, ByVal list2 As ArrayList) As Boolean
        ListBoxValuesMatchArraylist = True
        For Each context As String In list1
            If Not list2.Contains(context) Then
                ListBoxValuesMatchArraylist = False
                Exit For
            End If
        Next
        For Each context As String In list2
            If Not list1.Contains(context) Then
                ListBoxValuesMatchArraylist = False
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Nothing and an empty array are treated alike, so two empty or missing definition sets count
    ''' as unchanged, while exactly one empty side counts as changed.
    ''' </summary>
    Private Function FileTypeDefinitionsHaveChanged(ByVal Def1 As FileTypeDefinition(), ByVal Def2 As FileTypeDefinition()) As Boolean
        If (Def1 Is Nothing OrElse Def1.GetLength(0) = 0) AndAlso Not (Def2 Is Nothing OrElse Def2.GetLength(0) = 0) Then
            Return True
        ElseIf (Def2 Is Nothing OrElse Def2.GetLength(0) = 0) AndAlso (Not Def1 Is Nothing AndAlso Def1.GetLength(0) > 0) Then
            Return True
        ElseIf (Def1 Is Nothing OrElse Def1.GetLength(0) = 0) AndAlso (Def2 Is Nothing OrElse Def2.GetLength(0) = 0) Then
            Return False
        ElseIf Def1.GetLength(0) <> Def2.GetLength(0) Then
            Return True
        Else
            ' Equal-length sets are compared position by position, so the same definitions in a
            ' different order count as a change. File patterns are compared case-insensitively, so
            ' "*.LOG" and "*.log" match.
            For i As Integer = 0 To Def1.GetLength(0) - 1
                If Def1(i).FileType <> Def2(i).FileType OrElse String.Compare(Def1(i).FilePattern, Def2(i).FilePattern, True) <> 0 Then
                    Return True
                End If
            Next
        End If
        Return False

    End Function
#End Region

End Class
