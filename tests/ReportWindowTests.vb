Imports Xunit
Imports System.Linq
Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.UI.Forms

' Actions › Analyze › General Analysis and Performance Analysis as FormMain runs them: the progress window, the
' report window (section tree, the tables in the report-viewer stand-in, section navigation), File › Print,
' File › Export to PDF, and the prompt for a log file that is gone.
<Collection("Analysis")>
Public Class ReportWindowTests
    Implements IDisposable

    Private ReadOnly _dir As String = IO.Directory.CreateDirectory(TempFolder()).FullName
    Private ReadOnly _main As FormMain = NewMainWindow(_dir)

    Public Sub Dispose() Implements IDisposable.Dispose
        _main.Dispose()
        IO.Directory.Delete(_dir, True)
    End Sub

    Private Function Report() As FormAnalysisReportViewer
        Return _main.MdiChildren.OfType(Of FormAnalysisReportViewer)().Single()
    End Function

    Private Function Sections() As TreeView
        Return DirectCast(GetField(Report(), "TreeViewReportNavigation"), TreeView)
    End Function

    ''' <summary>The tables the report viewer shows, by data source name.</summary>
    Private Function Tables() As Dictionary(Of String, DataTable)
        Dim viewer As Control = DirectCast(GetField(Report(), "ReportViewer1"), Control)
        Return viewer.Controls(0).Controls.OfType(Of DataGridView)().ToDictionary(Function(g) g.Name, Function(g) DirectCast(g.DataSource, DataTable))
    End Function

    ''' <summary>
    ''' Runs a menu command that opens a report window, then raises the window's Load, which its Show raises only
    ''' inside a main window that has been shown (and so loaded, which would run the licence check).
    ''' </summary>
    Private Sub OpenReport(ByVal menuHandler As String)
        Using d As New ModalDialogs()
            CallMethod(_main, menuHandler, Nothing, EventArgs.Empty)
            Assert.Empty(d.Shown)
        End Using
        CallMethod(Report(), "OnLoad", EventArgs.Empty)
    End Sub

    Private Sub GeneralAnalysis()
        OpenReport("MenuItemActionsAnalyze_Click")
    End Sub

    <Fact>
    Public Sub GeneralAnalysisShowsTheSectionsAndTablesAndJumpsToASection()
        Dim progress As New List(Of String)
        Dim record As ProgressEvents.ProgressReportedEventHandler = Sub(a, p) progress.AddRange(Application.OpenForms.OfType(Of FormProgress)().Select(Function(f) f.Text))
        AddHandler ProgressEvents.ProgressReported, record
        Try
            GeneralAnalysis()
        Finally
            RemoveHandler ProgressEvents.ProgressReported, record
        End Try
        Assert.Contains("Performing Analysis", progress)
        Assert.Empty(Application.OpenForms.OfType(Of FormProgress)())

        Assert.Equal("Analysis Reports", Report().Text)
        Assert.Equal({"Summary", "Activity", "Users", "Referrers", "HTTP Request Status"}, Sections().Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        Assert.Equal(18, NodeTexts(Sections().Nodes).Length)
        Dim shown As Dictionary(Of String, DataTable) = Tables()
        Assert.Equal(14, shown.Count)
        Assert.Equal({"200|6", "404|1"}, shown("GeneralStatisticsDataSet_StatusCodes").Rows.Cast(Of DataRow)().Select(Function(r) r("StatusCode").ToString() & "|" & r("NumberOfHits").ToString()))
        Assert.Equal({"/default.aspx", "/products.aspx", "/missing.aspx"}, shown("GeneralStatisticsDataSet_TopPageViews").Rows.Cast(Of DataRow)().Select(Function(r) r("URI").ToString()))

        ' A section jumps to its part of the report; a group of sections has none.
        Dim page As ScrollableControl = DirectCast(DirectCast(GetField(Report(), "ReportViewer1"), Control).Controls(0), ScrollableControl)
        ' The main window is not shown, so the tree and the report page get their windows and layout (without which
        ' there is no AfterSelect and no scrolling) here.
        Dim handle As IntPtr = Sections().Handle
        handle = page.Handle
        page.PerformLayout()
        Sections().SelectedNode = Sections().Nodes(4)
        Assert.Equal(0, page.AutoScrollPosition.Y)
        Sections().SelectedNode = Sections().Nodes(4).Nodes(0)
        Assert.True(page.AutoScrollPosition.Y < 0)
    End Sub

    ' The performance report replaces the report window that is open.
    <Fact>
    Public Sub PerformanceAnalysisReplacesTheReportWindowWithItsOwn()
        GeneralAnalysis()
        OpenReport("MenuItemActionsPerformanceAnalysis_Click")
        Assert.Equal("Performance Analysis Reports", Report().Text)
        Assert.Equal({"Response Time", "Bandwidth Usage", "Load"}, Sections().Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        Dim servers As DataTable = Tables()("PerformanceAnalysisDataSet_ServerUtilization")
        Assert.Equal({"WEB1|7"}, servers.Rows.Cast(Of DataRow)().Select(Function(r) r("ServerName").ToString() & "|" & r("NumberOfHits").ToString()))
        Assert.Equal(6, Tables().Count)
    End Sub

    ' File › Print opens the print dialog for the report.
    <Fact>
    Public Sub PrintOpensThePrintDialog()
        GeneralAnalysis()
        Using d As New ModalDialogs("Cancel")
            CallMethod(_main, "MenuItemFilePrint_Click", Nothing, EventArgs.Empty)
            Assert.Equal({"Print"}, d.Shown)
        End Using
    End Sub

    ' File › Export writes the report as a PDF; cancelling the file dialog writes nothing.
    <Fact>
    Public Sub ExportWritesTheReportAsPdf()
        GeneralAnalysis()
        Using d As New ModalDialogs("Cancel")
            CallMethod(_main, "MenuItemFileExport_Click", Nothing, EventArgs.Empty)
            Assert.Equal({"Save Adobe Acrobat File (PDF)..."}, d.Shown)
        End Using
        Dim pdf As String = IO.Path.Combine(_dir, "report.pdf")
        Using d As New ModalDialogs(SaveFileAs(pdf))
            CallMethod(_main, "MenuItemFileExport_Click", Nothing, EventArgs.Empty)
        End Using
        Dim text As String = IO.File.ReadAllText(pdf)
        Assert.StartsWith("%PDF-1.4", text)
        Assert.Contains("(ReportHttpStatusCodes) Tj", text)
        Assert.Contains("(    404 | NotFound | 1) Tj", text)
    End Sub

    ' A log file that is gone is named in the prompt: Skip goes on with the other files, Abort cancels the analysis.
    <Theory>
    <InlineData("Skip", 1)>
    <InlineData("Abort", 0)>
    Public Sub AMissingLogFileIsSkippedOrCancelsTheAnalysis(ByVal answer As String, ByVal windows As Integer)
        Dim gone As String = IO.Path.Combine(_dir, "gone.log")
        Project(_main).LogFileNames.Insert(0, gone)
        Dim message As String = Nothing
        Using d As New ModalDialogs(New Action(Of Form)(Sub(f)
                                                            message = DirectCast(GetField(f, "LabelMessage"), Label).Text
                                                            ModalDialogs.Click(f, answer)
                                                        End Sub))
            CallMethod(_main, "MenuItemActionsAnalyze_Click", Nothing, EventArgs.Empty)
            Assert.Equal(If(windows = 1, {"Log File Access Error"}, {"Log File Access Error", "Action canceled."}), d.Shown)
        End Using
        Assert.Equal("File " & gone & " does not exist.", message)
        Assert.Equal(windows, _main.MdiChildren.Length)
    End Sub

End Class
