' Stand-in for Microsoft.Reporting.WinForms (Report Viewer for Windows Forms): the ReportViewer control.
' Not a renderer: RefreshReport shows what the LocalReport is handed, one section for each subreport (a heading
' with its name, then a grid for each data source the SubreportProcessing handler added) or, for a report without
' subreports, its own data sources. JumpToBookmark scrolls a section's heading to the top; PrintDialog prints the
' shown tables as text. The toolbar properties are kept but there is no toolbar.

Public Class ReportViewer
    Inherits UserControl

    Private _localReport As LocalReport
    Private ReadOnly _page As New FlowLayoutPanel
    Private ReadOnly _bookmarks As New Dictionary(Of String, Control)
    Private _shownLines As New List(Of String)

    Public Sub New()
        _localReport = New LocalReport(Me)
        _page.Dock = DockStyle.Fill
        _page.AutoScroll = True
        _page.FlowDirection = FlowDirection.TopDown
        _page.WrapContents = False
        Controls.Add(_page)
    End Sub

    Public ReadOnly Property LocalReport As LocalReport
        Get
            Return _localReport
        End Get
    End Property

    Public Property ProcessingMode As ProcessingMode = ProcessingMode.Local
    Public Property DocumentMapCollapsed As Boolean
    Public Property ShowBackButton As Boolean = True
    Public Property ShowContextMenu As Boolean = True
    Public Property ShowCredentialPrompts As Boolean = True
    Public Property ShowDocumentMapButton As Boolean = True
    Public Property ShowParameterPrompts As Boolean = True
    Public Property ShowPromptAreaButton As Boolean = True
    Public Property ShowRefreshButton As Boolean = True
    Public Property ShowStopButton As Boolean = True

    ''' <summary>Drops the loaded definitions, data sources, parameters and handlers, and clears the view.</summary>
    Public Sub Reset()
        _localReport = New LocalReport(Me)
        ClearPage()
        _shownLines = New List(Of String)
    End Sub

    Public Sub RefreshReport()
        Dim sections As List(Of ShownSection) = _localReport.Process()
        _shownLines = _localReport.TextLines(sections)
        _page.SuspendLayout()
        ClearPage()
        If _localReport.HasParameters Then _page.Controls.Add(NewLabel(_localReport.ParameterText, False))
        For Each section As ShownSection In sections
            Dim heading As Label = NewLabel(section.Title, True)
            _page.Controls.Add(heading)
            _bookmarks(section.Bookmark) = heading
            For Each note As String In section.Notes
                _page.Controls.Add(NewLabel(note, False))
            Next
            For Each source As ReportDataSource In section.DataSources
                _page.Controls.Add(NewLabel(source.Name, False))
                Dim grid As New DataGridView With {.Name = source.Name, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False}
                grid.DataSource = source.Value
                Dim rows As Integer = If(TypeOf source.Value Is DataTable, DirectCast(source.Value, DataTable).Rows.Count, 0)
                grid.Size = New Size(Math.Max(300, _page.ClientSize.Width - 30), Math.Min(400, grid.ColumnHeadersHeight + rows * grid.RowTemplate.Height + 3))
                _page.Controls.Add(grid)
            Next
        Next
        _page.ResumeLayout()
    End Sub

    ''' <summary>Scrolls the section whose bookmark is bookmarkId (the subreport's name) to the top.</summary>
    Public Sub JumpToBookmark(ByVal bookmarkId As String)
        Dim heading As Control = Nothing
        If _bookmarks.TryGetValue(bookmarkId, heading) Then
            _page.AutoScrollPosition = New Point(0, heading.Top - _page.AutoScrollPosition.Y)
        End If
    End Sub

    ''' <summary>Opens the print dialog; on OK prints the shown tables as text lines.</summary>
    Public Function PrintDialog() As DialogResult
        Using document As New PrintDocument, dialog As New System.Windows.Forms.PrintDialog
            Dim nextLine As Integer = 0
            AddHandler document.BeginPrint, Sub(sender, e) nextLine = 0
            AddHandler document.PrintPage,
                Sub(sender, e)
                    Dim y As Single = e.MarginBounds.Top
                    While nextLine < _shownLines.Count AndAlso y + Font.Height <= e.MarginBounds.Bottom
                        e.Graphics.DrawString(_shownLines(nextLine), Font, Brushes.Black, e.MarginBounds.Left, y)
                        y += Font.Height
                        nextLine += 1
                    End While
                    e.HasMorePages = nextLine < _shownLines.Count
                End Sub
            dialog.Document = document
            Dim result As DialogResult = dialog.ShowDialog(Me)
            If result = DialogResult.OK Then document.Print()
            Return result
        End Using
    End Function

    Private Sub ClearPage()
        _bookmarks.Clear()
        While _page.Controls.Count > 0
            _page.Controls(0).Dispose()
        End While
    End Sub

    Private Function NewLabel(ByVal text As String, ByVal isHeading As Boolean) As Label
        Dim item As New Label With {.Text = text, .AutoSize = True}
        If isHeading Then
            item.Name = text
            item.Font = New Font(Font, FontStyle.Bold)
            item.Margin = New Padding(3, 12, 3, 3)
        End If
        Return item
    End Function
End Class
