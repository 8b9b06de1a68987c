' Shows a local RDLC report beside a tree of its report sections and lets the user jump, print or
' export to PDF. The constructor only stores its arguments; on Load, BindReport feeds the report
' and subreport definitions, the subreport handler and the parameters into ReportViewer1, and then
' the tree is built from the section hierarchy. Picking a node finds the section whose text
' matches the node and jumps to that section's bookmark. _treeViewLoading is set while the tree is
' rebuilt so that selection events raised during the rebuild are ignored.
Option Explicit On 
Option Strict On

Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Reports
Imports FennoTor.WebLogAnalyzer.UI.Modules
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.Data

Public Class FormAnalysisReportViewer
    Private _reportSections As ReportSectionCollection
    Private _reportData As DataSet
    Private _reportFileName As String
    Private _subreportFileNames() As String
    Private _subreportProcessingHandler As SubreportProcessingEventHandler
    Private _reportParameters() As ReportParameter
    Private _treeViewLoading As Boolean = False

#Region "Constructors and overrides"
    Public Sub New(ByVal ReportFileName As String, ByVal SubReportFileNames() As String, ByVal ReportData As DataSet, ByVal ReportSections As ReportSectionCollection, ByVal Handler As SubreportProcessingEventHandler, ByVal Parms() As ReportParameter)

        MyBase.New()
        InitializeComponent()
        _reportSections = ReportSections
        _reportData = ReportData
        ' A name that already contains ".rdlc" anywhere, or Nothing, is kept as given; otherwise
        ' the extension is appended, so "Traffic" becomes "Traffic.rdlc".
        If ReportFileName Is Nothing OrElse ReportFileName.IndexOf(".rdlc") >= 0 Then
            _reportFileName = ReportFileName
        Else
            _reportFileName = ReportFileName & ".rdlc"
        End If
        _subreportFileNames = SubReportFileNames
        _subreportProcessingHandler = Handler
        _reportParameters = Parms


    End Sub
#End Region

    Private Sub FormAnalysisReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The report is bound before the tree is filled, so navigation only ever targets a report
        ' that has been loaded.
        BindReport()
        LoadNavigationTreeViewControl()


    End Sub
#Region "Event handlers"
    '' Support scrolling to the associated report location based on the user
    '' selected report section.
    Protected Overridable Sub TreeViewReportNavigation_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewReportNavigation.AfterSelect
        ' Clearing nodes and resetting SelectedNode while loading can raise AfterSelect, and this
        ' flag makes those events do nothing.
        If Not _treeViewLoading AndAlso _reportSections.NumberOfReportSections > 0 Then
            ' Each top-level section is searched in turn; the first match with a known page wins,
            ' so sections with duplicate texts resolve to the first one in depth-first order.
            For Each rptSection As ReportSection In _reportSections.ReportSections
                Dim rs As ReportSection = GetReportSectionBasedOnText(e.Node.Text, rptSection)
                If Not rs Is Nothing AndAlso rs.PageNumber <> -1 Then
                    ' The section's SectionId is used as the bookmark id inside the report
                    ' definition.
                    ReportViewer1.JumpToBookmark(rs.SectionId)
                    Exit For
                End If
            Next
        End If
    End Sub

#End Region

#Region "Public methods"
    Public Sub PrintReport()
        ReportViewer1.PrintDialog()
    End Sub

    Public Sub ExportReport()
        Dim SaveFileName As String = Nothing
        Dim bytes() As Byte
        Dim warnings As Microsoft.Reporting.WinForms.Warning() = Nothing
        Dim streamIds As String() = Nothing
        Dim mimeType As String = Nothing
        Dim encoding As String = Nothing
        Dim extension As String = Nothing


        ' SaveFileName is filled by the dialog helper; a False result means the user gave no path
        ' and nothing is rendered.
        If Not StandardDialogs.GetSingleFilePathFromDialog("Save Adobe Acrobat File (PDF)...", Me, Types.Enumerations.FileAccessType.fa_Write, Nothing, "*.pdf", "Portable Document Format (*.pdf)|*.pdf", SaveFileName) Then Exit Sub
        ' Only the rendered bytes are used; the MIME type, encoding, extension, stream ids and
        ' warnings returned here are ignored.
        bytes = ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streamIds, warnings)
        ' FileMode.Create replaces any existing file at that path.
        Dim fs As New FileStream(SaveFileName, FileMode.Create, FileAccess.Write)
        fs.Write(bytes, 0, bytes.Length)
        fs.Close()
    End Sub
#End Region
#Region "Private methods"
    '' Load backing report and subreports.
    Private Sub BindReport()
        ' Reset drops any previously loaded definitions and handlers so a repeated bind starts
        ' from a clean viewer.
        ReportViewer1.Reset()
        ReportViewer1.ProcessingMode = ProcessingMode.Local
        ReportViewer1.LocalReport.LoadReportDefinition(ReportHelper.GetReportDefinition(_reportFileName))
        If Not _subreportFileNames Is Nothing Then
            For Each subreport As String In _subreportFileNames
                ' Each subreport is registered under its bare name, which is how the main report
                ' refers to it, while its definition is read from the name plus ".rdlc", e.g.
                ' "Detail" from "Detail.rdlc".
                ReportViewer1.LocalReport.LoadSubreportDefinition(subreport, ReportHelper.GetReportDefinition(subreport & ".rdlc"))
            Next
        End If

        AddHandler ReportViewer1.LocalReport.SubreportProcessing, _subreportProcessingHandler

        If Not _reportParameters Is Nothing Then
            ' Parameters are applied only after the definitions are loaded, since they must match
            ' parameters declared there.
            ReportViewer1.LocalReport.SetParameters(_reportParameters)
        End If
        ReportViewer1.RefreshReport()

    End Sub
    '' Load the navigation tree view based on the report sections defined.
    Private Sub LoadNavigationTreeViewControl()

        Try
            ' The Finally block clears the flag even if building the tree throws, so later user
            ' selections still navigate.
            _treeViewLoading = True
            Me.TreeViewReportNavigation.Nodes.Clear()
            If Not _reportSections Is Nothing AndAlso _reportSections.NumberOfReportSections > 0 Then
                For Each rptSection As ReportSection In _reportSections.ReportSections
                    AddSection(Nothing, rptSection)
                Next
            End If
            Me.TreeViewReportNavigation.SelectedNode = Nothing
            Me.TreeViewReportNavigation.ExpandAll()

        Finally
            _treeViewLoading = False
        End Try
    End Sub
    '' Recursive method for populating the tree view with the current section and its
    '' associated subsections.
    Private Sub AddSection(ByVal ParentNode As TreeNode, ByVal Section As ReportSection)

        Dim currentNode As TreeNode

        ' The node text is the only link back to its section; AfterSelect finds the section again
        ' by comparing this text.
        currentNode = New TreeNode(Section.SectionText)
        If ParentNode Is Nothing Then
            Me.TreeViewReportNavigation.Nodes.Add(currentNode)
        Else
            ParentNode.Nodes.Add(currentNode)
        End If
        If Section.SubSectionCount > 0 Then
            For Each sect As ReportSection In Section.SubSection
                AddSection(currentNode, sect)
            Next
        End If
    End Sub
    '' Search for the report section associated with the user selected section in
    '' the navigation tree view control.
    Private Function GetReportSectionBasedOnText(ByVal Text As String, ByVal CurrentSection As ReportSection) As ReportSection
        Dim rs As ReportSection = Nothing
        ' The comparison ignores case; the section itself is checked before its subsections,
        ' giving a pre-order depth-first search.
        If String.Compare(CurrentSection.SectionText, Text, True) = 0 Then
            Return CurrentSection
        Else
            If CurrentSection.SubSectionCount > 0 Then
                For Each rs In CurrentSection.SubSection
                    Dim ret As ReportSection = GetReportSectionBasedOnText(Text, rs)
                    If Not ret Is Nothing Then
                        Return ret
                    End If
                Next
            End If
        End If
        Return Nothing
    End Function
#End Region
End Class
