Imports Xunit
Imports System.Linq
Imports FennoTor.Foundation.Types
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.UI.Forms

''' <summary>
''' The main window as InitializeApplication leaves it behind the licence check (not loaded): an ASP.NET project over
''' a W3C log of three visits (aaa and ccc look at /products.aspx, bbb meets a 404), and the default preferences.
''' </summary>
Friend Module MainWindowSupport

    ''' <summary>
    ''' VisitA and VisitC are the first hit times of visits aaa and ccc in the log that
    ''' NewMainWindow writes. The tests build expected tree captions from them by adding 5 and 1
    ''' minutes for each visit's products.aspx hit. VB date literals are month/day, so #7/1/2009# is
    ''' the first of July.
    ''' </summary>
    Public ReadOnly VisitA As Date = #7/1/2009 10:00:00 AM#, VisitC As Date = #7/2/2009 9:00:00 AM#

    Public Function NewMainWindow(ByVal dir As String) As FormMain
        UseTempApplicationData()
        Dim log As String = IO.Path.Combine(dir, "ex0907.log")
        ' The seven hits come in three groups: aaa has a page, an image and products.aspx between
        ' 10:00 and 10:05 on day one, bbb has default.aspx and a 404 an hour later, and ccc has
        ' default.aspx and then a POST to products.aspx the next morning.
        IO.File.WriteAllLines(log, {AnalysisTests.Fields,
            AnalysisTests.Hit("2009-07-01 10:00:00", "/default.aspx", AnalysisTests.IE, "aaa", "http://www.google.com/search?q=x", 200, 5000, 300, 100),
            AnalysisTests.Hit("2009-07-01 10:00:01", "/images/logo.gif", AnalysisTests.IE, "aaa", AnalysisTests.Site & "default.aspx", 200, 2000, 250, 10),
            AnalysisTests.Hit("2009-07-01 10:05:00", "/products.aspx", AnalysisTests.IE, "aaa", AnalysisTests.Site & "default.aspx", 200, 8000, 400, 300),
            AnalysisTests.Hit("2009-07-01 11:00:00", "/default.aspx", AnalysisTests.FF, "bbb", "http://search.yahoo.com/search?p=y", 200, 5000, 320, 120),
            AnalysisTests.Hit("2009-07-01 11:01:00", "/missing.aspx", AnalysisTests.FF, "bbb", AnalysisTests.Site & "default.aspx", 404, 1500, 2000, 20),
            AnalysisTests.Hit("2009-07-02 09:00:00", "/default.aspx", AnalysisTests.IE, "ccc", "http://www.google.com/search?q=z", 200, 5000, 300, 200),
            AnalysisTests.Hit("2009-07-02 09:01:00", "/products.aspx", AnalysisTests.IE, "ccc", AnalysisTests.Site & "default.aspx", 200, 9000, 1200, 500, "POST")})
        ' Each window gets a fresh default project, so a test that inserts or clears log files
        ' leaves the other tests' projects unchanged.
        Dim project As Project = ProjectHelper.GetDefaultProject(ProjectTemplateType.ASP_NET_Web_Appliation, Nothing)
        project.LogFileNames.Add(log)
        ' The project and preferences go straight into the private fields the menu handlers read,
        ' so no project file or preferences file is loaded and the form's Load is never raised.
        Dim main As New FormMain()
        SetField(main, "_currentProject", project)
        SetField(main, "_currentPreferences", PreferencesHelper.GetDefaultPreferences())
        Return main
    End Function

    ''' <summary>
    ''' Project and Preferences return the objects the window holds, so a change a test makes
    ''' through them is what the next menu command sees.
    ''' </summary>
    Public Function Project(ByVal main As FormMain) As Project
        Return DirectCast(GetField(main, "_currentProject"), Project)
    End Function

    Public Function Preferences(ByVal main As FormMain) As UserPreferences
        Return DirectCast(GetField(main, "_currentPreferences"), UserPreferences)
    End Function

    ''' <summary>Answers the (Mono) save-file dialog: types the path as the file name and clicks Save.</summary>
    Public Function SaveFileAs(ByVal path As String) As Action(Of Form)
        Return Sub(f)
                   ' The match uses an exact type test with Is GetType, so it excludes types
                   ' derived from ComboBox, and it requires the DropDown style. Single throws,
                   ' failing the test, if the dialog has no such combo box or more than one.
                   f.Controls.OfType(Of ComboBox)().Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   ModalDialogs.Click(f, "Save")
               End Sub
    End Function

    ''' <summary>The texts of the nodes of a tree, depth first, children indented by two spaces.</summary>
    Public Function NodeTexts(ByVal nodes As TreeNodeCollection, Optional ByVal indent As String = "") As String()
        ' For a root "Summary" with a child "Totals", this returns {"Summary", "  Totals"}. Each
        ' level adds two spaces and siblings keep their order. The recursion stops at nodes whose
        ' Nodes collection is empty.
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {indent & n.Text}.Concat(NodeTexts(n.Nodes, indent & "  "))).ToArray()
    End Function

End Module

' Actions › Search (FormMain.SearchLogsForHits) from the search dialog through the progress window to the results
' window (groups, hits, entry detail, Show Criteria, File › Export to CSV), and File › Exit.
<Collection("Search")>
Public Class SearchWindowTests
    Implements IDisposable

    Private ReadOnly _dir As String = IO.Directory.CreateDirectory(TempFolder()).FullName
    Private ReadOnly _main As FormMain = NewMainWindow(_dir)
    ''' <summary>
    ''' In the log, this condition matches only aaa's third hit and ccc's second hit.
    ''' </summary>
    Private ReadOnly _products As ConditionSet = SearchTests.Group(ConditionGroupOperator.AND, SearchTests.Spec(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.Equals, "products.aspx"))

    ''' <summary>
    ''' The window is disposed first, and then the folder holding its project's log is deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _main.Dispose()
        IO.Directory.Delete(_dir, True)
    End Sub

    ''' <summary>Answers the search dialog with a search type, criteria and "include only web pages".</summary>
    Private Function SearchFor(ByVal type As LogSearchType, ByVal criteria As ConditionSet) As Action(Of Form)
        Return Sub(f)
                   ' The DirectCast throws if the dialog being answered is not a
                   ' FormSearchLogsForHits. The type and criteria go through public properties,
                   ' while the web-pages box is reached through its private field.
                   Dim dialog As FormSearchLogsForHits = DirectCast(f, FormSearchLogsForHits)
                   dialog.SearchFor = type
                   dialog.SearchCriteria = criteria
                   DirectCast(GetField(dialog, "CheckBoxIncludeOnlyWebPages"), CheckBox).Checked = True
                   ModalDialogs.Click(dialog, "Search")
               End Sub
    End Function

    Private Function Results() As FormSearchResults
        ' Single fails unless exactly one results window is an MDI child, so a second search in
        ' the same test must replace the first window or open none.
        Return _main.MdiChildren.OfType(Of FormSearchResults)().Single()
    End Function

    Private Function ResultsTree() As TreeView
        Return DirectCast(GetField(Results(), "TreeViewSearchResults"), TreeView)
    End Function

    Private Shared Function Caption(ByVal first As Date, ByVal last As Date) As String
        ' Both times use the current culture's default Date.ToString(). For visit aaa the caption
        ' is VisitA's text, a hyphen, then the text for 10:05 on the same day.
        Return first.ToString() & "-" & last.ToString()
    End Function

    ' The last search's settings seed the dialog; the results window lists a group per visit, a node per hit, and
    ' the selected hit's fields.
    <Fact>
    Public Sub SearchShowsEachMatchingVisitWithItsHitsAndTheSelectedHitsFields()
        Dim prefs As UserPreferences = Preferences(_main)
        ' The dialog below is answered with a bare Search click, so the sessions type, the
        ' products criteria and the web-pages setting reach the search only through these saved
        ' values.
        prefs.SavePreviousSearchCriteria = True
        prefs.LastSearchType = LogSearchType.Sessions
        prefs.LastSearchCeriteria = _products
        prefs.LastSearchIncludeOnlyWebPages = True
        Dim progress As New List(Of String)
        ' At each progress report, the handler records the captions of the progress windows open
        ' at that moment. This shows that a progress window exists while the search runs.
        Dim record As ProgressEvents.ProgressReportedEventHandler = Sub(a, p) progress.AddRange(Application.OpenForms.OfType(Of FormProgress)().Select(Function(f) f.Text))
        AddHandler ProgressEvents.ProgressReported, record
        Try
            Using d As New ModalDialogs("Search")
                CallMethod(_main, "MenuItemActionsSearch_Click", Nothing, EventArgs.Empty)
                Assert.Equal({"Search Logs"}, d.Shown)
            End Using
        Finally
            RemoveHandler ProgressEvents.ProgressReported, record
        End Try
        Assert.Contains("Searching", progress)
        ' The progress window is closed once the search has returned.
        Assert.Empty(Application.OpenForms.OfType(Of FormProgress)())

        ' aaa's logo.gif is missing because only web pages are included. Visit bbb is missing
        ' because it never requests products.aspx. Each hit node reads as its time, method and URI
        ' stem, indented under its visit.
        Assert.Equal({Caption(VisitA, VisitA.AddMinutes(5)), "  " & VisitA.ToString() & " GET /default.aspx", "  " & VisitA.AddMinutes(5).ToString() & " GET /products.aspx",
                      Caption(VisitC, VisitC.AddMinutes(1)), "  " & VisitC.ToString() & " GET /default.aspx", "  " & VisitC.AddMinutes(1).ToString() & " POST /products.aspx"},
                     NodeTexts(ResultsTree().Nodes))
        Dim grid As DataGridView = DirectCast(GetField(GetField(Results(), "UserControlWebLogEntryDetail1"), "DataGridView1"), DataGridView)
        ' The main window is not shown, so the tree gets its window (without which it raises no AfterSelect) here.
        Dim handle As IntPtr = ResultsTree().Handle
        ' This is the second hit of the second group: ccc's POST to /products.aspx.
        ResultsTree().SelectedNode = ResultsTree().Nodes(1).Nodes(1)
        ' Each grid row holds a field name in column 0 and its value in column 1. ToDictionary
        ' throws if a name appears twice.
        Dim fields As Dictionary(Of String, String) = grid.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells(0).Value), Function(r) CStr(r.Cells(1).Value))
        Assert.Equal({"POST", "/products.aspx", "192.168.1.5", "Internet Explorer 7", "ccc"},
                     {fields("Method"), fields("URI Stem"), fields("Client IP Address"), fields("Browser Type"), fields("Cookie: ASP.NET_SessionId")})
        ' Selecting a group node instead of a hit empties the detail grid.
        ResultsTree().SelectedNode = ResultsTree().Nodes(0)
        Assert.Equal(0, grid.Rows.Count)
        Assert.Equal(LogSearchType.Sessions, prefs.LastSearchType)
    End Sub

    ' A group holds one hit for a hits search, and is named after its transaction for a transactions search.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub HitsAndTransactionsHaveTheirOwnGroupCaptions(ByVal transactions As Boolean)
        Using d As New ModalDialogs(SearchFor(If(transactions, LogSearchType.Transactions, LogSearchType.Hits), _products))
            ' The test calls SearchLogsForHits directly, bypassing the menu handler. SearchFor
            ' supplies the type and the products criteria to the dialog.
            CallMethod(_main, "SearchLogsForHits")
        End Using
        ' A hits search gives one group per matching hit, captioned with its time alone (aaa's
        ' 10:05 and ccc's 9:01 the next day). A transactions search gives captions that name an
        ' Unknown Transaction and span from each visit's start to its products.aspx hit.
        Dim first As Date = VisitA.AddMinutes(5), last As Date = VisitC.AddMinutes(1)
        Assert.Equal(If(Not transactions, {first.ToString(), last.ToString()}, {"Unknown Transaction: " & Caption(VisitA, first), "Unknown Transaction: " & Caption(VisitC, last)}),
                     ResultsTree().Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
    End Sub

    ' Show Criteria lists the conditions read-only; File › Export asks for the level (insisting on a choice) and
    ' writes the selected group.
    <Fact>
    Public Sub ResultsWindowShowsTheCriteriaAndExportsTheSelectedGroupToCsv()
        Using d As New ModalDialogs(SearchFor(LogSearchType.Sessions, _products))
            CallMethod(_main, "SearchLogsForHits")
        End Using
        ' The callback copies what the criteria dialog shows into these locals before clicking OK,
        ' so the asserts after the Using block can check them.
        Dim criteria As String() = Nothing, readOnlyView As Boolean
        Using d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                                            Dim view As Object = GetField(f, "UserControlViewSearchCriteria1")
                                                            criteria = NodeTexts(DirectCast(GetField(view, "TreeViewSearchCriteria"), TreeView).Nodes)
                                                            ' IsReadOnly is read late-bound through an Object
                                                            ' variable, which compiles only with Option Strict
                                                            ' off.
                                                            readOnlyView = CBool(view.IsReadOnly)
                                                            ModalDialogs.Click(f, "OK")
                                                        End Sub))
            CallMethod(Results(), "ButtonShowCriteria_Click", Nothing, EventArgs.Empty)
            Assert.Equal({"Search Criteria"}, d.Shown)
        End Using
        Assert.True(readOnlyView)
        ' The tree has two lines, and the second one carries the condition's value.
        Assert.Equal(2, criteria.Length)
        Assert.Contains("products.aspx", criteria(1))

        Dim csv As String = IO.Path.Combine(_dir, "visit.csv")
        ' Nodes(1) is visit ccc, so exporting only the selected item writes ccc's two hits.
        ResultsTree().SelectedNode = ResultsTree().Nodes(1)
        ' OK with neither level chosen (the first is chosen on entry) is refused; the click waits for the answering
        ' tick to end, so that the next tick can answer the message it opens.
        Using d As New ModalDialogs(SaveFileAs(csv), New Action(Of Form)(Sub(f) f.BeginInvoke(New MethodInvoker(Sub()
                                                                             ' Unchecking the preselected option leaves neither
                                                                             ' option checked, so the first OK brings up "Please
                                                                             ' select an option". Checking it again lets the
                                                                             ' second OK go through.
                                                                             Dim selected As RadioButton = DirectCast(GetField(f, "RadioButtonShowSelectedItemOnly"), RadioButton)
                                                                             selected.Checked = False
                                                                             ModalDialogs.Click(f, "OK")
                                                                             selected.Checked = True
                                                                             ModalDialogs.Click(f, "OK")
                                                                         End Sub))))
            CallMethod(_main, "MenuItemFileExport_Click", Nothing, EventArgs.Empty)
            ' The dialogs appear in this order: the save-file dialog, the level choice, the
            ' refusal, and the completion message.
            Assert.Equal({"Select Export File Name...", "Select Export Level", "Please select an option", "Export Completed."}, d.Shown)
        End Using
        Dim lines As String() = IO.File.ReadAllLines(csv)
        ' The file holds a header line plus ccc's two hits; aaa's hits are not written.
        Assert.Equal(3, lines.Length)
        ' The first column of each data line parses back to the hit time, and the lines are in log
        ' order.
        Assert.Equal({VisitC, VisitC.AddMinutes(1)}, lines.Skip(1).Select(Function(l) Date.Parse(l.Split(","c)(0))))
    End Sub

    ' Cancel on the progress window, confirmed, stops the search and opens no results.
    <Fact>
    Public Sub CancelOnTheProgressWindowStopsTheSearch()
        Dim cancel As ProgressEvents.ProgressReportedEventHandler = Sub(a, p)
                                                                        ' At each report, the handler clicks Cancel on every
                                                                        ' open progress window. ToList copies the open forms
                                                                        ' first, because a click can close a form while the
                                                                        ' loop is still enumerating.
                                                                        For Each progress As FormProgress In Application.OpenForms.OfType(Of FormProgress)().ToList()
                                                                            ModalDialogs.Click(progress, "Cancel")
                                                                        Next
                                                                    End Sub
        AddHandler ProgressEvents.ProgressReported, cancel
        Try
            ' The answers go in order: the search dialog, then "Yes" to confirm cancelling, then
            ' "OK" to the cancelled message.
            Using d As New ModalDialogs(SearchFor(LogSearchType.Sessions, _products), "Yes", "OK")
                CallMethod(_main, "SearchLogsForHits")
                Assert.Equal({"Search Logs", "Cancel current action?", "Action cancelled."}, d.Shown)
            End Using
        Finally
            RemoveHandler ProgressEvents.ProgressReported, cancel
        End Try
        Assert.Empty(_main.MdiChildren)
    End Sub

    ' A project without log files gets no search dialog; a search that matches nothing opens no window.
    <Fact>
    Public Sub SearchNeedsLogFilesAndSaysWhenNothingMatches()
        ' No log line requests none.aspx, so the search finishes with zero results and only a
        ' message box follows the dialog.
        Dim nothingMatches As ConditionSet = SearchTests.Group(ConditionGroupOperator.AND, SearchTests.Spec(ComparisonDataItem.Object_Name, Nothing, ComparisonCondition.Equals, "none.aspx"))
        Using d As New ModalDialogs(SearchFor(LogSearchType.Sessions, nothingMatches))
            CallMethod(_main, "SearchLogsForHits")
            Assert.Equal({"Search Logs", "No results found."}, d.Shown)
        End Using
        ' Clearing the list changes the window's own project, because Project returns the object
        ' the window holds.
        Project(_main).LogFileNames.Clear()
        Using d As New ModalDialogs()
            CallMethod(_main, "SearchLogsForHits")
            ' With no log files, the message appears before any search dialog and stands alone.
            Assert.Equal({"Current project has no log files set.  Please define log files before proceeding."}, d.Shown)
        End Using
        Assert.Empty(_main.MdiChildren)
    End Sub

    ' File › Exit writes the preferences and the registration information.
    <Fact>
    Public Sub ExitSavesPreferencesAndRegistrationInformation()
        Dim folder As String = UseTempApplicationData()
        ' Deleting the folder first means the loads below can only read what File › Exit writes.
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        Preferences(_main).MostRecentlyUsedFiles.Add("/data/shop.wla")
        SetField(_main, "_currentUserRegistrationInformation", New UserRegistrationInformation With {.FirstName = "Ann", .Email = "ann@example.org"})
        ' Reading Handle gives the main window a native window before Exit runs, without showing
        ' it.
        Dim handle As IntPtr = _main.Handle

        Using d As New ModalDialogs()
            CallMethod(_main, "MenuItemFileExit_Click", Nothing, EventArgs.Empty)
            Assert.Empty(d.Shown)
        End Using

        ' Both values are loaded fresh from disk rather than taken from the window's objects.
        Assert.Equal("/data/shop.wla", PreferencesHelper.LoadUserPreferences().MostRecentlyUsedFiles.FileList(0))
        Assert.Equal("ann@example.org", PreferencesHelper.LoadUserRegistrationInformation().Email)
    End Sub

End Class
