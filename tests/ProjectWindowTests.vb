Imports Xunit
Imports System.Linq
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.UI.Forms
Imports FennoTor.WebLogAnalyzer.UI.Forms.UserControls

' The main window's project jobs from behind the licence check: File › New Project (wizard and project editor),
' View › Project Options (the editor's tabs), the search-criteria builder, File › Open/Save/Save As and the
' recently-used list, the save prompt, and View › Preferences saved on exit.
Public Class ProjectWindowTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so each test gets its own folder and
    ''' main window. Dispose deletes the folder with everything the test wrote into it.
    ''' </summary>
    Private ReadOnly _dir As String = IO.Directory.CreateDirectory(TempFolder()).FullName
    ''' <summary>
    ''' Field initializers run in declaration order, so the folder already exists when the window is
    ''' built around it.
    ''' </summary>
    Private ReadOnly _main As FormMain = NewMainWindow(_dir)
    ''' <summary>
    ''' This is a Windows Forms timer, so Tick fires only while a message loop runs. A modal dialog
    ''' runs its own loop, so the check goes on while a test is blocked inside ShowDialog.
    ''' </summary>
    Private ReadOnly _watchdog As New Timer With {.Interval = 1000, .Enabled = True}
    ''' <summary>
    ''' Holds the first tick on which each modal form was seen. Entries are never removed, but the
    ''' dictionary lives for only one test.
    ''' </summary>
    Private ReadOnly _openSince As New Dictionary(Of Form, Date)

    Public Sub New()
        ' The watchdog is wired here and runs from construction until Dispose stops it.
        AddHandler _watchdog.Tick, AddressOf CloseForgottenDialogs
    End Sub

    ''' <summary>A dialog that no answer closes within 30 seconds is closed here, so that its test fails rather than hangs.</summary>
    Private Sub CloseForgottenDialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' The forms are copied into a list first, so the loop never walks Application.OpenForms
        ' while a form it aborts is closing. Only forms that are modal and visible count.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal AndAlso o.Visible).ToList()
            ' The 30 seconds count from the first tick that saw the form, so a dialog is closed
            ' after 30 to 31 seconds.
            If Not _openSince.ContainsKey(f) Then _openSince(f) = Date.Now
            ' Abort is neither of the results that the tests answer with (OK, Cancel, Yes, No), so
            ' the dialog's caller sees an answer no test expects, and the test's assertions then
            ' fail.
            If Date.Now - _openSince(f) > TimeSpan.FromSeconds(30) Then f.DialogResult = DialogResult.Abort
        Next
    End Sub

    ''' <summary>
    ''' The timer is stopped first, so it cannot tick into a window being torn down. The folder is
    ''' deleted last, recursively, taking the projects and logs the test wrote.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _watchdog.Dispose()
        _main.Dispose()
        IO.Directory.Delete(_dir, True)
    End Sub

    ''' <summary>
    ''' Reads a private field of a form or user control by name and casts it with DirectCast. A
    ''' field of another type throws InvalidCastException, which fails the test. Ctl(Of Object) is
    ''' used to reach nested user controls without naming their types.
    ''' </summary>
    Private Shared Function Ctl(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return DirectCast(GetField(owner, name), T)
    End Function

    ''' <summary>Clicks the named button, its tab page brought to the front first as the user does.</summary>
    Private Shared Sub Press(ByVal owner As Object, ByVal name As String)
        ' Looks up the button first; a missing field name fails here, before any tab changes.
        Dim button As Button = Ctl(Of Button)(owner, name)
        ' Walks up the parents until it reaches a TabPage. A button on no tab leaves page as
        ' Nothing and is clicked as it is.
        Dim page As Control = button.Parent
        While page IsNot Nothing AndAlso Not TypeOf page Is TabPage
            page = page.Parent
        End While
        ' Button.PerformClick raises Click only when the button can be selected. A button on a
        ' hidden tab page is not visible, so without this step the click would silently do
        ' nothing.
        If page IsNot Nothing Then DirectCast(page.Parent, TabControl).SelectedTab = DirectCast(page, TabPage)
        button.PerformClick()
    End Sub

    ''' <summary>Clicks OK; a dialog that stays open (its data refused) is closed then, so that the test goes on.</summary>
    Private Shared Sub Finish(ByVal f As Form)
        ' Visible is still True when the OK handler did not close the form, for example after a
        ' validation message that the test answered. That message is still recorded in Shown.
        Press(f, "ButtonOK")
        If f.Visible Then f.DialogResult = DialogResult.Abort
    End Sub

    Private Shared Sub Pick(ByVal owner As Object, ByVal combo As String, ByVal item As String)
        ' Setting SelectedItem raises the combo's SelectedIndexChanged handlers, as a user's
        ' choice would. The item must equal one of the combo's own item strings.
        Ctl(Of ComboBox)(owner, combo).SelectedItem = item
    End Sub

    ''' <summary>
    ''' Answers the (Mono) file dialog: goes to the file's folder first when opening (the dialog may start in a
    ''' folder that is gone), then types the file's path as the file name and clicks Open (or Save).
    ''' </summary>
    Private Shared Function OpenFile(ByVal path As String, Optional ByVal button As String = "Open") As Action(Of Form)
        Return Sub(f)
                   ' The file-name box is the only plain ComboBox with DropDown style. The exact
                   ' type check (GetType() Is GetType(ComboBox)) leaves out derived combos, and
                   ' Single throws if the layout ever shows none or several, which fails the test
                   ' instead of typing into the wrong box.
                   Dim name As ComboBox = f.Controls.OfType(Of ComboBox)().Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                   ' When opening, two rounds run: typing the folder and clicking Open moves the
                   ' dialog into that folder, then the full path picks the file. Save needs only
                   ' the path.
                   For Each typed As String In If(button = "Open", {IO.Path.GetDirectoryName(path), path}, {path})
                       name.Text = typed
                       ModalDialogs.Click(f, button)
                   Next
               End Sub
    End Function

    ''' <summary>Fills in the condition dialog (field, condition, one value) and clicks OK.</summary>
    Private Shared Function Condition(ByVal field As String, ByVal test As String, ByVal value As String) As Action(Of Form)
        Return Sub(f)
                   ' The condition dialog holds one specification control, which carries the field
                   ' selector, the condition combo and a panel of value controls.
                   Dim spec As Object = Ctl(Of Object)(f, "UserControlComparisonSpecification1")
                   Pick(Ctl(Of Object)(spec, "UserControlFieldValueSelector1"), "ComboBoxFieldName", field)
                   Pick(spec, "ComboBoxCondition", test)
                   ' The value control is read only after field and condition are picked, because
                   ' the condition decides which control sits at index 0. This cast suits
                   ' single-value conditions only; an In List condition puts a list entry there
                   ' instead.
                   DirectCast(Ctl(Of Control)(spec, "UserControlComparisonValues1").Controls(0), UserControlSingleItemEntry).Value = value
                   Press(f, "ButtonOK")
               End Sub
    End Function

    ''' <summary>Right-clicks the node: the pointer is put on it and the tree's context menu opens there; gives its items.</summary>
    Private Shared Function MenuOn(ByVal view As Object, ByVal node As TreeNode) As String
        Dim tree As TreeView = Ctl(Of TreeView)(view, "TreeViewSearchCriteria")
        ' The pointer is placed 2 pixels inside the node's left edge at half its height, because
        ' the Opening handler finds the node from where the pointer is.
        Cursor.Position = tree.PointToScreen(New Point(node.Bounds.X + 2, node.Bounds.Y + node.Bounds.Height \ 2))
        ' The handler is called directly, so no menu is drawn and no real right-click is needed.
        CallMethod(view, "ContextMenuStrip1_Opening", Nothing, New ComponentModel.CancelEventArgs())
        ' Available is read rather than Visible: the strip is never shown, so Visible would be
        ' False for every item, while Available keeps what the handler chose. Ampersands are
        ' mnemonic markers and are dropped, which gives texts such as "AND,OR,Add Criteria".
        Return String.Join(",", Ctl(Of ContextMenuStrip)(view, "ContextMenuStrip1").Items.Cast(Of ToolStripItem).Where(Function(i) i.Available).Select(Function(i) i.Text.Replace("&", "")))
    End Function

    Private Shared Function Tree(ByVal criteria As Object) As String
        ' NodeTexts gives one text per node, nested ones indented, and they are joined with " | ".
        ' A condition under the root AND therefore reads "AND (Single Request Matches) |   Object
        ' Name ...", and each deeper level adds two more spaces.
        Return String.Join(" | ", NodeTexts(Ctl(Of TreeView)(Ctl(Of Object)(criteria, "UserControlViewSearchCriteria1"), "TreeViewSearchCriteria").Nodes))
    End Function

    ''' <summary>The project as the project editor leaves it: its visitor, site and server time zone set.</summary>
    Private Function EditedProject() As Project
        ' Assigning to the function's name sets its return value. The project returned is the one
        ' the window holds, not a copy, so the tests can read the editor's changes back through
        ' it.
        EditedProject = Project(_main)
        ' A visitor field is set because the editor refuses OK without one (see
        ' SessionAndVisitorFieldsAreRequired). This lets Finish close the editor in the tests that
        ' use this project.
        EditedProject.VisitorId = New ValueSelection With {.ValueField = ComparisonDataItem.Client_IP_Address}
        EditedProject.SiteInformation.Domain = ""
        EditedProject.ServerTimeZone = Global.System.TimeZoneInfo.Local.Id
    End Function

    Private Sub ProjectOptions(ByVal d As ModalDialogs)
        ' The menu handler shows the project editor modally, so the answers must already be queued
        ' in d when this call is made.
        CallMethod(_main, "MenuItemViewProjectOptions_Click", Nothing, EventArgs.Empty)
        ' d is disposed here rather than in a Using block in the caller, because the callers still
        ' read d.Shown after this returns.
        d.Dispose()
    End Sub

    ' The wizard refuses OK without a choice, then builds the ASP.NET template, which the editor shows; the
    ' changed project in the window is offered for saving before the new one replaces it.
    <Fact>
    Public Sub NewProjectFromATemplateOpensTheEditorFilledIn()
        ' A changed project in the window makes New ask to save it before replacing it. That
        ' prompt is the last dialog in Shown, after the editor.
        Project(_main).DirtyFlag = True
        Dim shown As String() = Nothing
        ' Answers are used in the order the dialogs open. First the wizard, whose first OK has no
        ' choice and raises a message (answered "OK"). Then the editor. Then the save prompt,
        ' answered "No", so nothing is written.
        Using d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                              Press(f, "ButtonOK")
                                              Ctl(Of RadioButton)(f, "RadioButtonUseTemplate").Checked = True
                                              ' The template is picked by its exact item text, as
                                              ' the combo lists it.
                                              Pick(f, "ComboBoxProjectTemplate", "ASP NET Web Appliation")
                                              Press(f, "ButtonOK")
                                          End Sub), "OK",
                                    New Action(Of Form)(Sub(f)
                                              ' These are the text boxes and the first file-type
                                              ' cell that the template fills in, read before
                                              ' anything is changed.
                                              shown = {Ctl(Of TextBox)(f, "TextBoxSessionTimeOutMins").Text, Ctl(Of TextBox)(Ctl(Of Object)(f, "UserControlFieldValueSelectorSessionId"), "TextBoxKeyValue").Text,
                                                       CStr(Ctl(Of DataGridView)(Ctl(Of Object)(f, "UserControlFileExtensions1"), "DataGridView1").Rows(0).Cells(0).Value)}
                                              ' The visitor field is the one entry the template
                                              ' leaves for the user; without it OK would be
                                              ' refused.
                                              Pick(Ctl(Of Object)(f, "UserControlFieldIdentificationVisitorIdentification"), "ComboBoxFieldName", "Client IP Address")
                                              Finish(f)
                                          End Sub), "No")
            CallMethod(_main, "MenuItemFileNewProject_Click", Nothing, EventArgs.Empty)
            Assert.Equal({"New Project Wizard", "Please select an available project option.", "Project Editor", "Project has been modified.  Save?"}, d.Shown)
        End Using
        Assert.Equal({"60", "ASP.NET_SessionId", "*.aspx"}, shown)
        ' "Untitled" and the trailing " * " show an unsaved, changed project.
        Assert.Equal("FennoTor Log Detective - Untitled * ", _main.Text)
        Dim made As Project = Project(_main)
        Assert.Empty(made.LogFileNames)
        Assert.Equal(ComparisonDataItem.Client_IP_Address, made.VisitorId.ValueField)
        Assert.Equal("ASP.NET_SessionId", made.SessionIdentification.SessionFieldId.KeyValue)
        ' The template's *.aspx pattern is stored with the Web_Page file type.
        Assert.Equal(FileTypeEnum.Web_Page, made.FileTypeDefinitions.Single(Function(t) t.FilePattern = "*.aspx").FileType)
    End Sub

    ' Import and blank: a file that is no project is refused with the wizard's message and the wizard stays; a project
    ' file is taken as an untitled copy; a blank project takes the report options of the preferences.
    <Fact>
    Public Sub ImportAndBlankProjects()
        Dim bad As String = IO.Path.Combine(_dir, "notes.wla"), good As String = IO.Path.Combine(_dir, "shop.wla")
        ' The file has the extension of a project but text that is no project, so reading it
        ' fails.
        IO.File.WriteAllText(bad, "not a project")
        ' A real project file, saved from the window's project with the editor's required fields
        ' set.
        ProjectHelper.SaveProject(EditedProject(), good)
        Dim logs As String() = Nothing
        ' Both OK presses run inside the wizard's answer. Each opens a nested file dialog,
        ' answered by the next actions in turn: the bad file with its message (answered "OK"),
        ' then the good file, then the editor.
        Using d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                              Ctl(Of RadioButton)(f, "RadioButtonImportExistingProject").Checked = True
                                              Press(f, "ButtonOK")
                                              Press(f, "ButtonOK")
                                          End Sub), OpenFile(bad), "OK", OpenFile(good),
                                    New Action(Of Form)(Sub(f)
                                              logs = Ctl(Of ListBox)(f, "ListBoxSelectedLogFiles").Items.Cast(Of String).ToArray()
                                              Finish(f)
                                          End Sub))
            ' NewProject is the private method behind File › New Project, called directly.
            CallMethod(_main, "NewProject")
            Assert.Equal({"New Project Wizard", "Open", "Unable to open project file. It may be out of date, " & Environment.NewLine & "or you may not have access to view the project file.", "Open", "Project Editor"}, d.Shown)
        End Using
        ' The imported copy keeps the log list saved in the file: the starting project's single
        ' log in the test folder.
        Assert.Equal({IO.Path.Combine(_dir, "ex0907.log")}, logs)
        Assert.Equal("FennoTor Log Detective - Untitled * ", _main.Text)
        ' The import is an untitled copy with no file path, so a later Save asks for a name
        ' instead of writing over the imported file.
        Assert.Equal("", Project(_main).ProjectFilePath)
        Assert.Equal(ComparisonDataItem.Client_IP_Address, Project(_main).VisitorId.ValueField)

        ' A blank project (the editor cancelled) still takes the preferences' report options.
        Dim reports As Integer
        ' The import left a changed, untitled project, so this second New raises the save prompt
        ' too, answered "No" after the cancelled editor.
        Using d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                              Ctl(Of RadioButton)(f, "RadioButtonBlankProject").Checked = True
                                              Press(f, "ButtonOK")
                                          End Sub),
                                    New Action(Of Form)(Sub(f)
                                              ' The editor shows one report-option row per report
                                              ' definition, counted here before Cancel.
                                              reports = Ctl(Of Object)(Ctl(Of Object)(f, "UserControlSelectReportOptions1"), "RepeaterReportOptions").ControlItems.Count
                                              Press(f, "ButtonCancel")
                                          End Sub), "No")
            CallMethod(_main, "NewProject")
        End Using
        Assert.Empty(Project(_main).LogFileNames)
        Assert.Equal(Preferences(_main).ReportDefinitions.ReportDefinitions.Length, reports)
        ' Even with the editor cancelled, the new blank project holds the preferences' report
        ' definitions.
        Assert.True(Project(_main).ReportDefinitions.Equals(Preferences(_main).ReportDefinitions))
    End Sub

    ' Every tab's change lands in the project and the title is marked changed; Remove and Clear All ask first;
    ' a file type moves up and down in its list.
    <Fact>
    Public Sub ProjectOptionsKeepTheChangesOfEachTabAndMarkTheTitle()
        ' Empty files are enough, because only their names are put in the project.
        Dim second As String = IO.Path.Combine(_dir, "ex0908.log"), third As String = IO.Path.Combine(_dir, "ex0909.zip")
        IO.File.WriteAllText(second, "")
        IO.File.WriteAllText(third, "")
        Dim seen As New List(Of String)
        Dim d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                            ' The time-zone combo's first text is read before any
                                            ' change; it ends in ") " and the local zone id.
                                            seen.Add(Ctl(Of ComboBox)(f, "ComboBoxServerTimeZone").Text)
                                            Dim logs As ListBox = Ctl(Of ListBox)(f, "ListBoxSelectedLogFiles")
                                            ' Add opens a file dialog answered with the second
                                            ' log. The list then holds the starting log and that
                                            ' one, so its count is 2.
                                            Press(f, "ButtonAddLogFile")
                                            seen.Add(logs.Items.Count.ToString())
                                            logs.SelectedIndex = 0
                                            ' Remove asks first; "Yes" deletes the selected first
                                            ' entry, leaving the second log.
                                            Press(f, "ButtonRemoveLogFile")
                                            logs.SelectedIndex = 0
                                            ' Edit opens a file dialog for the selected entry,
                                            ' answered with the third file, which replaces it.
                                            Press(f, "ButtonEditLogFile")
                                            ' Clear All asks first; "No" keeps the list, so the
                                            ' project ends with the third file alone.
                                            Press(f, "ButtonClearAllLogFiles")
                                            Dim zone As ComboBox = Ctl(Of ComboBox)(f, "ComboBoxServerTimeZone")
                                            ' Each item is a display text ending in a space and
                                            ' the zone id. The project stores the id alone (see
                                            ' the assertion on ServerTimeZone).
                                            zone.SelectedItem = zone.Items.Cast(Of String).Single(Function(z) z.EndsWith(" Europe/Helsinki"))
                                            ' ControlItems(1) is the second report option, whose
                                            ' title the assertions show as "Top Web Pages".
                                            Dim topPages As Object = Ctl(Of Object)(Ctl(Of Object)(f, "UserControlSelectReportOptions1"), "RepeaterReportOptions").ControlItems(1)
                                            Pick(topPages, "ComboBoxThresholdType", "Top N Percent")
                                            Ctl(Of TextBox)(topPages, "TextBoxThresholdValue").Text = "20"
                                            Ctl(Of TextBox)(f, "TextBoxSessionTimeOutMins").Text = "30"
                                            Pick(Ctl(Of Object)(f, "UserControlFieldIdentificationVisitorIdentification"), "ComboBoxFieldName", "Client IP Address")
                                            ' A new transaction gets the default name
                                            ' "NewTransaction1".
                                            Press(Ctl(Of Object)(f, "UserControlTransactionIdentification2"), "ButtonAddTransaction")
                                            Dim types As Object = Ctl(Of Object)(f, "UserControlFileExtensions1")
                                            Press(types, "ButtonAddNewFileType")
                                            ' The new row is appended at the bottom of the grid.
                                            Dim row As DataGridViewRow = Ctl(Of DataGridView)(types, "DataGridView1").Rows.Cast(Of DataGridViewRow).Last()
                                            row.Cells("FilePattern").Value = "*.php"
                                            row.Cells("FileType").Value = "Web Page"
                                            Dim grid As DataGridView = Ctl(Of DataGridView)(types, "DataGridView1")
                                            ' The move buttons act on the current row, so the new
                                            ' row is made current first.
                                            grid.CurrentCell = row.Cells(0)
                                            ' From the bottom row, index 8 of 9: Down stays at 8,
                                            ' Up gives 7, Up gives 6, Down gives 7. The recorded
                                            ' index is therefore "7".
                                            For Each move As String In {"ButtonMoveFileTypeDown", "ButtonMoveFileTypeUp", "ButtonMoveFileTypeUp", "ButtonMoveFileTypeDown"}
                                                Press(types, move)
                                            Next
                                            seen.Add(grid.CurrentRow.Index.ToString())
                                            Ctl(Of TextBox)(f, "TextBoxDomain").Text = "www.example.org"
                                            Ctl(Of CheckBox)(f, "CheckBoxPreserveCase").Checked = True
                                            Ctl(Of CheckBox)(f, "CheckBoxFilterData").Checked = True
                                            ' Include keeps items that match the filter, so
                                            ' ExcludeItemsThatMatchFilter ends False.
                                            Ctl(Of RadioButton)(f, "RadioButtonIncludeFilter").Checked = True
                                            Finish(f)
                                        End Sub), OpenFile(second), "Yes", OpenFile(third), "No")
        ProjectOptions(d)

        ' Shown lists the editor and each dialog it raised, in order. The file dialogs and
        ' confirmations appear by title or text.
        Assert.Equal({"Project Editor", "Select Log File(s)", "Delete Selected Log Files?", "Select Log File Name", "Clear all log files?"}, d.Shown)
        Assert.EndsWith(") " & Global.System.TimeZoneInfo.Local.Id, seen(0))
        ' seen holds the log count after Add, then the current row after the moves.
        Assert.Equal({"2", "7"}, seen.Skip(1))
        Assert.Equal("FennoTor Log Detective - Untitled * ", _main.Text)
        Dim p As Project = Project(_main)
        Assert.Equal({third}, p.LogFileNames.Cast(Of String))
        Assert.Equal("Europe/Helsinki", p.ServerTimeZone)
        ' The combo text "Top N Percent" is stored as the enum value Top_N_Percent, with threshold
        ' 20.
        Assert.Equal({"Top Web Pages", "Top_N_Percent", "20"}, {p.ReportDefinitions.ReportDefinitions(1).ReportTitle, p.ReportDefinitions.ReportDefinitions(1).TypeOfThreshold.ToString(), p.ReportDefinitions.ReportDefinitions(1).ThresholdValue.ToString()})
        Assert.Equal(30, p.SessionIdentification.SessionTimeOutMinutes)
        Assert.Equal(ComparisonDataItem.Client_IP_Address, p.VisitorId.ValueField)
        Assert.Equal("NewTransaction1", p.TransactionDefinitions.Definitions.Single().TransactionName)
        ' The new row was moved down at the bottom (no change), up twice and down once.
        Assert.Equal(9, p.FileTypeDefinitions.Length)
        ' The moved row holds index 7 of 9 in the saved definitions too, so the grid's order is
        ' what gets stored.
        Assert.Equal(FileTypeEnum.Web_Page, p.FileTypeDefinitions(7).FileType)
        Assert.Equal("*.php", p.FileTypeDefinitions(7).FilePattern)
        Assert.Equal("www.example.org", p.SiteInformation.Domain)
        Assert.True(p.SiteInformation.PreserveCase AndAlso p.EnableFilter)
        Assert.False(p.Filter.ExcludeItemsThatMatchFilter)
    End Sub

    ' Blank, typeless and repeated file patterns are refused together, on the File Types tab; Cancel keeps the
    ' project as it was.
    <Fact>
    Public Sub FileTypesRefuseBlankTypelessAndRepeatedPatterns()
        Dim tab As String = Nothing
        Dim d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                            Dim types As Object = Ctl(Of Object)(f, "UserControlFileExtensions1")
                                            Dim grid As DataGridView = Ctl(Of DataGridView)(types, "DataGridView1")
                                            ' Three rows are appended: one with no pattern, one
                                            ' repeating a pattern already in the list, and one
                                            ' with no type. They become rows 9, 10 and 11 after
                                            ' the 8 rows already there.
                                            For Each row As String() In {New String() {Nothing, "Image"}, New String() {"*.htm", "Web Page"}, New String() {"*.php", Nothing}}
                                                Press(types, "ButtonAddNewFileType")
                                                ' SetValues fills the row's cells in column order,
                                                ' pattern then type; Nothing leaves a cell empty.
                                                grid.Rows(grid.Rows.Count - 1).SetValues(row)
                                            Next
                                            ' A transaction is added as well, so the test can show
                                            ' that Cancel drops it too.
                                            Press(Ctl(Of Object)(f, "UserControlTransactionIdentification2"), "ButtonAddTransaction")
                                            Press(f, "ButtonOK")
                                            ' Read after the refused OK: the editor has moved to
                                            ' the tab that holds the errors.
                                            tab = Ctl(Of TabControl)(f, "TabControl1").SelectedTab.Text
                                            Press(f, "ButtonCancel")
                                        End Sub))
        ProjectOptions(d)

        ' One message holds all three problems. Rows are numbered from 1, and the repeated pattern
        ' is named rather than its row.
        Assert.Equal({"Project Editor", "Row 9: File Pattern is Blank" & vbNewLine & "Row 11: Please select valid file type for pattern *.php" & vbNewLine & "Please remove duplicate file pattern (*.htm)."}, d.Shown)
        Assert.Equal("File Types", tab)
        ' Cancel leaves the 8 file types, no transactions and no change mark.
        Assert.Equal(8, Project(_main).FileTypeDefinitions.Length)
        Assert.Equal(0, Project(_main).TransactionDefinitions.Count)
        Assert.False(Project(_main).DirtyFlag)
    End Sub

    ' The session field, its cookie name and the visitor field are required, in this order.
    <Fact>
    Public Sub SessionAndVisitorFieldsAreRequired()
        ' A new, empty project has no session or visitor field set, so each OK below is refused
        ' for the next missing field.
        SetField(_main, "_currentProject", New Project)
        Dim d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                            Dim session As Object = Ctl(Of Object)(f, "UserControlFieldValueSelectorSessionId")
                                            ' The checks run one at a time: the first OK reports
                                            ' the session field, the second its key, the third the
                                            ' visitor field.
                                            Press(f, "ButtonOK")
                                            Pick(session, "ComboBoxFieldName", "Cookie")
                                            Press(f, "ButtonOK")
                                            Ctl(Of TextBox)(session, "TextBoxKeyValue").Text = "ASPSESSIONID"
                                            Press(f, "ButtonOK")
                                            Pick(Ctl(Of Object)(f, "UserControlFieldIdentificationVisitorIdentification"), "ComboBoxFieldName", "Default")
                                            Finish(f)
                                        End Sub))
        ProjectOptions(d)

        Assert.Equal({"Project Editor", "Session Identification: Field Name selection required.", "Session Identification: Key value is required",
                      "Visitor Identification: Field Name selection required."}, d.Shown)
        Assert.Equal("ASPSESSIONID", Project(_main).SessionIdentification.SessionFieldId.KeyValue)
        ' Default is a keyword in Visual Basic, hence the brackets. Picking "Default" counts as a
        ' visitor field being chosen.
        Assert.Equal(ComparisonDataItem.[Default], Project(_main).VisitorId.ValueField)
    End Sub

    ' A date-and-time condition keeps the afternoon hour that its picker shows.
    <Fact>
    Public Sub DateAndTimeConditionKeepsTheAfternoonHour()
        Dim p As Project = EditedProject()
        ' The filter's criteria editor is used, so the filter is switched on first.
        p.EnableFilter = True
        ProjectOptions(New ModalDialogs(New Action(Of Form)(Sub(f)
                                                  ' Add opens the condition dialog, answered by
                                                  ' Condition below. Finish then closes the editor
                                                  ' with OK.
                                                  Press(Ctl(Of Object)(f, "UserControlEditSearchCriteriaFilter"), "ButtonAddSearchCriteria")
                                                  Finish(f)
                                              End Sub), Condition("Hit Date And Time", "Is Greater Than", "March 1, 2024 2:30 PM")))
        ' The picker's 2:30 PM must be stored as 14:30, not 02:30.
        Assert.Equal(New Date(2024, 3, 1, 14, 30, 0), CDate(p.Filter.FilterConditionset.Specification.Single().ComparisonValues(0)))
    End Sub

    ' Conditions (an IP address among them) are added, edited, grouped with OR, their group switched to AND over
    ' any request, ungrouped and removed (after asking), in the transaction tab; the menu offers what fits the nodes
    ' under the pointer.
    <Fact>
    Public Sub CriteriaBuilderAddsEditsGroupsUngroupsAndRemovesConditions()
        Dim steps As New List(Of String)
        Dim d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                            ' Set first so that the editor's final OK is not
                                            ' refused for a missing visitor field.
                                            Pick(Ctl(Of Object)(f, "UserControlFieldIdentificationVisitorIdentification"), "ComboBoxFieldName", "Client IP Address")
                                            Dim transactions As Object = Ctl(Of Object)(f, "UserControlTransactionIdentification2")
                                            Press(transactions, "ButtonAddTransaction")
                                            Dim criteria As Object = Ctl(Of Object)(transactions, "UserControlEntryPageCriteria")
                                            Dim view As Object = Ctl(Of Object)(criteria, "UserControlViewSearchCriteria1")
                                            ' The criteria tree is a multi-select TreeView type
                                            ' from its library. Its SelectedNodes collection lets
                                            ' a second node be added to the selection, as a
                                            ' Ctrl-click would.
                                            Dim nodes As CodersLab.Windows.Controls.TreeView = Ctl(Of CodersLab.Windows.Controls.TreeView)(view, "TreeViewSearchCriteria")
                                            For i As Integer = 1 To 3
                                                ' Three Adds use the first three Condition answers:
                                                ' a.gif, b.gif, then the IP address. The tree lists
                                                ' them in that order under the root AND.
                                                Press(criteria, "ButtonAddSearchCriteria")
                                            Next
                                            nodes.SelectedNode = nodes.Nodes(0).Nodes(0)
                                            ' Edit on the first condition uses the fourth answer,
                                            ' which replaces a.gif with Contains .png in the same
                                            ' place.
                                            Press(criteria, "ButtonEdit")
                                            steps.Add(Tree(criteria))
                                            nodes.SelectedNode = nodes.Nodes(0).Nodes(0)
                                            nodes.SelectedNodes.Add(nodes.Nodes(0).Nodes(1))
                                            ' Both .png and b.gif are selected, so the menu offers
                                            ' grouping and Delete Criteria.
                                            steps.Add(MenuOn(view, nodes.Nodes(0).Nodes(1)))
                                            ' OR puts the two selected conditions in a new group
                                            ' after the condition that was left, so the IP address
                                            ' moves to the top.
                                            Ctl(Of ToolStripMenuItem)(view, "ToolStripMenuItemOR").PerformClick()
                                            steps.Add(Tree(criteria))
                                            ' On the root the menu adds the any-request operators
                                            ' and offers no Delete or Ungroup.
                                            steps.Add(MenuOn(view, nodes.Nodes(0)))
                                            Ctl(Of ToolStripMenuItem)(view, "ToolStripMenuItemAndAnyRequest").PerformClick()
                                            ' Nodes(1) is now the OR group, so Ungroup is offered.
                                            steps.Add(MenuOn(view, nodes.Nodes(0).Nodes(1)))
                                            ' Ungroup puts the group's conditions back under the
                                            ' root, giving the IP address, .png, then b.gif.
                                            Ctl(Of ToolStripMenuItem)(view, "ToolStripMenuItemUngroup").PerformClick()
                                            nodes.SelectedNode = nodes.Nodes(0).Nodes(1)
                                            ' Nodes(1) is now the .png condition. Remove asks
                                            ' first, and the last answer "Yes" confirms it.
                                            Press(criteria, "ButtonRemoveSearchCriteria")
                                            steps.Add(Tree(criteria))
                                            Finish(f)
                                        End Sub), Condition("Object Name", "Equals", "a.gif"), Condition("Object Name", "Equals", "b.gif"),
                                  Condition("Client IP Address", "Equals", "10.1.2.3"), Condition("Object Name", "Contains", ".png"), "Yes")
        ProjectOptions(d)

        Assert.Equal({"AND (Single Request Matches) |   Object Name Contains "".png"" |   Object Name Equals ""b.gif"" |   Client IP Address Equals ""10.1.2.3""",
                      "AND,OR,Add Criteria,Delete Criteria",
                      "AND (Single Request Matches) |   Client IP Address Equals ""10.1.2.3"" |   OR (Single Request Matches) |     Object Name Contains "".png"" |     Object Name Equals ""b.gif""",
                      "AND,OR,AND (Any Request),OR (Any Request),Add Criteria",
                      "AND,OR,AND (Any Request),OR (Any Request),Add Criteria,Ungroup",
                      "AND (Any Request Matches) |   Client IP Address Equals ""10.1.2.3"" |   Object Name Equals ""b.gif"""}, steps)
        Assert.Equal("Are you sure you want to remove the condition specification: " & Environment.NewLine & "Object Name Contains "".png""", d.Shown.Last())
        Dim entry As ConditionSet = Project(_main).TransactionDefinitions.Definitions.Single().EntryPageCriteriaDefinition
        Assert.Equal(ConditionGroupOperator.AND_Any_Request, entry.Operator)
        Assert.Equal({"10.1.2.3", "b.gif"}, entry.Specification.Select(Function(s) s.ComparisonValues(0)))
        ' After Ungroup no nested group is left.
        Assert.Empty(entry.SubConditionSet)
    End Sub

    ' A blank time-out is the none that the project holds, so OK leaves the project unchanged; a time-out of more
    ' minutes than a whole number holds is stored as none.
    <Fact>
    Public Sub SessionTimeOutOfNoneOrTooManyMinutesIsStoredAsNone()
        Dim p As Project = EditedProject()
        ' -1 is the value held for no time-out. The editor shows it as an empty box, and OK with
        ' the box still empty writes nothing.
        p.SessionIdentification.SessionTimeOutMinutes = -1
        ProjectOptions(New ModalDialogs(New Action(Of Form)(AddressOf Finish)))
        Assert.False(p.DirtyFlag)

        p.SessionIdentification.SessionTimeOutMinutes = 30
        ProjectOptions(New ModalDialogs(New Action(Of Form)(Sub(f)
                                                  ' 99999999999 is more than Integer.MaxValue
                                                  ' (2147483647). It is stored as -1, and the project
                                                  ' is marked changed, since 30 became -1.
                                                  Ctl(Of TextBox)(f, "TextBoxSessionTimeOutMins").Text = "99999999999"
                                                  Finish(f)
                                              End Sub)))
        Assert.Equal(-1, p.SessionIdentification.SessionTimeOutMinutes)
        Assert.True(p.DirtyFlag)
    End Sub

    ' A filter condition is kept and marks the project changed on OK, and Cancel drops it; the filter offers no
    ' any-request groups. A list value must be given, and once.
    <Fact>
    Public Sub FilterConditionsAreKeptOnOkOnly()
        Dim p As Project = EditedProject()
        p.EnableFilter = True
        Dim menu As String = Nothing
        ' In List shows a list entry at index 0 instead of a single value, so the Condition helper
        ' cannot be used here.
        Dim inList As Action(Of Form) = New Action(Of Form)(Sub(f)
                                                  Dim spec As Object = Ctl(Of Object)(f, "UserControlComparisonSpecification1")
                                                  Pick(Ctl(Of Object)(spec, "UserControlFieldValueSelector1"), "ComboBoxFieldName", "Object Name")
                                                  Pick(spec, "ComboBoxCondition", "In List")
                                                  Dim list As Object = Ctl(Of Control)(spec, "UserControlComparisonValues1").Controls(0)
                                                  ' The empty value raises "No Value Provided" and the
                                                  ' second a.gif raises "Item already in list.". Both
                                                  ' are answered "OK", and the list ends as a.gif,
                                                  ' b.gif.
                                                  For Each value As String In {"", "a.gif", "a.gif", "b.gif"}
                                                      Ctl(Of MaskedTextBox)(list, "MaskedTextBoxValue").Text = value
                                                      Press(list, "ButtonAdd")
                                                  Next
                                                  Press(f, "ButtonOK")
                                              End Sub)
        Dim d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                            Press(Ctl(Of Object)(f, "UserControlEditSearchCriteriaFilter"), "ButtonAddSearchCriteria")
                                            ' Cancel throws away the condition just added, so the
                                            ' filter set still has no specifications.
                                            Press(f, "ButtonCancel")
                                        End Sub), Condition("Object Name", "Contains", ".gif"))
        ProjectOptions(d)
        Assert.Null(p.Filter.FilterConditionset.Specification)
        Assert.False(p.DirtyFlag)

        ' A new ModalDialogs, so Shown below holds only this second editor session.
        d = New ModalDialogs(New Action(Of Form)(Sub(f)
                                       Dim criteria As Object = Ctl(Of Object)(f, "UserControlEditSearchCriteriaFilter")
                                       Press(criteria, "ButtonAddSearchCriteria")
                                       Dim view As Object = Ctl(Of Object)(criteria, "UserControlViewSearchCriteria1")
                                       ' The menu is read on the filter's root node after the In
                                       ' List condition is added.
                                       menu = MenuOn(view, Ctl(Of TreeView)(view, "TreeViewSearchCriteria").Nodes(0))
                                       Finish(f)
                                   End Sub), inList, "OK", "OK")
        ProjectOptions(d)

        Assert.Equal({"Project Editor", "Add Search/Filter Criteria", "No Value Provided", "Item already in list."}, d.Shown)
        ' The filter's root offers no any-request groups, unlike a transaction's entry criteria.
        Assert.Equal("AND,OR,Add Criteria", menu)
        Assert.Equal({"a.gif", "b.gif"}, p.Filter.FilterConditionset.Specification.Single().ComparisonValues)
        Assert.True(p.DirtyFlag)
        Assert.Equal("FennoTor Log Detective - Untitled * ", _main.Text)
    End Sub

    ' Save As (a cancelled dialog saves nothing and lists nothing), Save, Open over a changed project (the
    ' save prompt first), and the recently-used list, newest first, that opens its project.
    <Fact>
    Public Sub ProjectsAreSavedOpenedAndListedAsRecentlyUsed()
        Dim path As String = IO.Path.Combine(_dir, "shop.wla"), other As String = IO.Path.Combine(_dir, "other.wla")
        Dim prefs As UserPreferences = Preferences(_main)
        ' Set as the preferences' project folder before any save or open dialog is shown.
        prefs.ProjectFilePath = _dir
        Dim recent As MenuItem = Ctl(Of MenuItem)(_main, "MenuItemFileRecentlyUsedFiles")
        Project(_main).DirtyFlag = True
        Using d As New ModalDialogs("Cancel")
            ' An untitled project has no path, so Save opens the save dialog; Cancel there writes
            ' nothing and adds nothing to the recent list.
            CallMethod(_main, "MenuItemFileSaveProject_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal(0, prefs.MostRecentlyUsedFiles.Count)

        Using d As New ModalDialogs(OpenFile(other, "Save"))
            CallMethod(_main, "MenuItemFileSaveProjectAs_Click", Nothing, EventArgs.Empty)
        End Using
        ' Saving under a second name puts it at the top of the recent list, above the first.
        Using d As New ModalDialogs(OpenFile(path, "Save"))
            CallMethod(_main, "MenuItemFileSaveProjectAs_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("FennoTor Log Detective - " & path, _main.Text)
        Assert.Equal({path, other}, recent.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))

        Project(_main).LogFileNames.Clear()
        Project(_main).DirtyFlag = True
        ' The project now has a path, so Save writes to it without a dialog. Reading the file back
        ' shows the cleared log list.
        CallMethod(_main, "MenuItemFileSaveProject_Click", Nothing, EventArgs.Empty)
        Assert.Empty(ProjectHelper.OpenProject(path, prefs.ReportDefinitions).LogFileNames)
        Assert.Equal("FennoTor Log Detective - " & path, _main.Text)

        Project(_main).DirtyFlag = True
        Using d As New ModalDialogs(OpenFile(other), "No")
            CallMethod(_main, "MenuItemFileOpenProject_Click", Nothing, EventArgs.Empty)
            ' The file dialog comes before the save prompt, and "No" drops the changes without
            ' writing them.
            Assert.Equal({"Open", "Project has been modified.  Save?"}, d.Shown)
        End Using
        Assert.Equal("FennoTor Log Detective - " & other, _main.Text)
        ' other.wla was saved before the logs were cleared, so it still holds its single log.
        Assert.Single(Project(_main).LogFileNames)
        ' Opening a file moves it to the top of the recent list.
        Assert.Equal({other, path}, recent.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))

        ' The second recent entry is shop.wla; clicking it opens that file, whose log list was
        ' saved empty.
        recent.MenuItems(1).PerformClick()
        Assert.Equal("FennoTor Log Detective - " & path, _main.Text)
        Assert.Empty(Project(_main).LogFileNames)
    End Sub

    ' A file that is no project is refused and the project stays; Cancel at the save prompt keeps the
    ' changed project open, both on opening another and on closing the window.
    <Fact>
    Public Sub InvalidFilesAndCancelAtTheSavePromptKeepTheProject()
        Dim bad As String = IO.Path.Combine(_dir, "notes.wla")
        IO.File.WriteAllText(bad, "not a project")
        Dim current As Project = Project(_main)
        Using d As New ModalDialogs()
            ' OpenProject is called with the path directly, so no file dialog is involved. Its
            ' message differs from the wizard's import message.
            CallMethod(_main, "OpenProject", bad)
            Assert.Equal({"Invalid Project File Format."}, d.Shown)
        End Using
        current.DirtyFlag = True
        Dim closing As New ComponentModel.CancelEventArgs()
        Using d As New ModalDialogs("Cancel", "Cancel")
            ' With a changed project, the prompt comes before the file is read. Cancel stops the
            ' open, so no format message follows the two prompts.
            CallMethod(_main, "OpenProject", bad)
            ' The closing handler is called directly with its own event arguments, so the result
            ' can be read from Cancel.
            CallMethod(_main, "FormMain_Closing", Nothing, closing)
            Assert.Equal({"Project has been modified.  Save?", "Project has been modified.  Save?"}, d.Shown)
        End Using
        Assert.True(closing.Cancel)
        Assert.Same(current, Project(_main))
        ' The recent list may hold Nothing slots; only real entries count, and the refused file
        ' never became one.
        Assert.Empty(Preferences(_main).MostRecentlyUsedFiles.FileList.Where(Function(f) f IsNot Nothing))
    End Sub

    ' View › Preferences keeps its options (no update check turns the newer-alert off), Cancel keeps
    ' none, and closing the window saves them.
    <Fact>
    Public Sub PreferencesAreKeptAndSavedOnExit()
        Dim alert As CheckBox = Nothing
        Dim d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                            Ctl(Of CheckBox)(f, "CheckBoxOpenLastProjectOnStartup").Checked = True
                                            Ctl(Of CheckBox)(f, "CheckBoxDoNotShowConvertMessage").Checked = True
                                            ' The first Preferences dialog is cancelled, so
                                            ' neither box checked in it is kept (see the next
                                            ' assertion).
                                            Press(f, "ButtonCancel")
                                        End Sub),
                                  New Action(Of Form)(Sub(f)
                                            alert = Ctl(Of CheckBox)(f, "CheckBoxAlertOnlyIfNewerUpdateFound")
                                            alert.Checked = True
                                            Ctl(Of CheckBox)(f, "CheckBoxOpenLastProjectOnStartup").Checked = True
                                            ' Turning off the update check here clears the
                                            ' newer-update alert and disables it. That is what the
                                            ' later assertion on alert reads.
                                            Ctl(Of CheckBox)(f, "CheckBoxDoNotCheckForUpdates").Checked = True
                                            Ctl(Of CheckBox)(f, "CheckBoxDoNotShowConvertMessage").Checked = True
                                            Dim topPages As Object = Ctl(Of Object)(Ctl(Of Object)(f, "UserControlSelectReportOptions1"), "RepeaterReportOptions").ControlItems(1)
                                            Ctl(Of TextBox)(topPages, "TextBoxThresholdValue").Text = "25"
                                            Press(f, "ButtonOK")
                                        End Sub))
        CallMethod(_main, "MenuItemViewPreferences_Click", Nothing, EventArgs.Empty)
        ' Checks the effect of the cancelled first dialog, before the second one opens.
        Assert.False(Preferences(_main).AutomatiallyOpenLastUsedFile OrElse Preferences(_main).DoNotShowMessageWhenProjectConverted)
        CallMethod(_main, "MenuItemViewPreferences_Click", Nothing, EventArgs.Empty)
        ' Disposed only after both Preferences dialogs have been answered; alert still refers to
        ' the second dialog's check box.
        d.Dispose()
        Assert.False(alert.Checked OrElse alert.Enabled)

        ' Preferences are written to a temporary application-data folder on closing, then read
        ' back from it. The Finally block deletes that folder even when an assertion fails.
        Dim folder As String = UseTempApplicationData()
        Try
            CallMethod(_main, "FormMain_Closing", Nothing, New ComponentModel.CancelEventArgs())
            Dim saved As UserPreferences = PreferencesHelper.LoadUserPreferences()
            Assert.True(saved.AutomatiallyOpenLastUsedFile AndAlso saved.DoNotCheckForUpdates AndAlso saved.DoNotShowMessageWhenProjectConverted)
            ' The alert was cleared by the update check, so its saved setting stays False.
            Assert.False(saved.DoNotNotifyUntilNewVersionAvailable)
            Assert.Equal(25, saved.ReportDefinitions.ReportDefinitions(1).ThresholdValue)
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' A transaction is renamed only to a name that is given (an empty one keeps the prompt open) and not taken;
    ' it keeps its place in the list.
    <Fact>
    Public Sub TransactionsAreRenamedToFreeNamesOnly()
        Dim names As String() = Nothing
        Dim results As New List(Of String)
        ' Builds an answer for one rename dialog. Each name is typed and OK pressed, and the
        ' dialog's DialogResult is recorded after each press.
        Dim rename As Func(Of String(), Action(Of Form)) = Function(typed) New Action(Of Form)(Sub(f)
                                                                                    For Each name As String In typed
                                                                                        Ctl(Of TextBox)(f, "TextBoxTextItem").Text = name
                                                                                        Press(f, "ButtonOK")
                                                                                        results.Add(f.DialogResult.ToString())
                                                                                    Next
                                                                                End Sub)
        Dim d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                            Dim transactions As Object = Ctl(Of Object)(f, "UserControlTransactionIdentification2")
                                            Press(transactions, "ButtonAddTransaction")
                                            Press(transactions, "ButtonAddTransaction")
                                            ' Two renames, each answered in turn by the rename
                                            ' actions below.
                                            Press(transactions, "ButtonRenameTransaction")
                                            Press(transactions, "ButtonRenameTransaction")
                                            ' The list is read before Cancel, which throws the
                                            ' transactions away.
                                            names = Ctl(Of ListBox)(transactions, "ListBoxDefinedTransactions").Items.Cast(Of String).ToArray()
                                            Press(f, "ButtonCancel")
                                        End Sub), rename({"", "NewTransaction1"}), "OK", "OK", rename({"Checkout"}))
        ProjectOptions(d)

        Assert.Equal({"Project Editor", "Rename Transaction", "Please enter a value.", "Transaction Name already exists.", "Rename Transaction"}, d.Shown)
        ' Only the renamed second transaction changed, and it stays second in the list.
        Assert.Equal({"NewTransaction1", "Checkout"}, names)
        Assert.Equal({"None", "OK", "OK"}, results)
    End Sub

End Class
