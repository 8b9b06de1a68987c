' Stand-in for Microsoft.Reporting.WinForms (Report Viewer for Windows Forms, local processing mode): LocalReport
' and the small types around it. No report renderer: the definitions are read as RDLC XML only to find the
' subreports (Subreport elements: ReportName, Bookmark) and the data sets each one declares. Processing raises
' SubreportProcessing once for each subreport the main definition names and keeps the data sources handed back.

Public Enum ProcessingMode
    Local
    Remote
End Enum

Public NotInheritable Class Warning
End Class

Public NotInheritable Class ReportParameter
    Public Sub New(ByVal name As String, ByVal value As String)
        Me.Name = name
        Values.Add(value)
    End Sub

    Public Property Name As String
    Public ReadOnly Property Values As New StringCollection
End Class

Public NotInheritable Class ReportDataSource
    Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
        Me.Name = name
        Value = dataSourceValue
    End Sub

    Public Property Name As String
    Public Property Value As Object
End Class

Public NotInheritable Class SubreportProcessingEventArgs
    Inherits EventArgs

    Friend Sub New(ByVal reportPath As String)
        Me.ReportPath = reportPath
    End Sub

    Public ReadOnly Property ReportPath As String
    Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)
End Class

Public Delegate Sub SubreportProcessingEventHandler(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

''' <summary>One shown part of a report: a subreport (or the main report when it names none) and its data.</summary>
Friend NotInheritable Class ShownSection
    Public Title As String
    Public Bookmark As String
    Public DataSources As IList(Of ReportDataSource)
    Public Notes As New List(Of String)
End Class

Public NotInheritable Class LocalReport
    Private ReadOnly _viewer As ReportViewer
    Private _definition As XmlDocument
    Private ReadOnly _subreportDefinitions As New Dictionary(Of String, XmlDocument)
    Private ReadOnly _parameters As New List(Of ReportParameter)

    Friend Sub New(ByVal viewer As ReportViewer)
        _viewer = viewer
    End Sub

    Public Event SubreportProcessing As SubreportProcessingEventHandler

    Public Property ReportPath As String
    Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)

    Public Sub LoadReportDefinition(ByVal report As Stream)
        _definition = ReadDefinition(report)
    End Sub

    Public Sub LoadSubreportDefinition(ByVal reportName As String, ByVal report As Stream)
        _subreportDefinitions(reportName) = ReadDefinition(report)
    End Sub

    Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
        For Each parameter As ReportParameter In parameters
            ' Any parameter name is kept here, whereas the library rejects a parameter that its
            ' report definition does not declare.
            _parameters.RemoveAll(Function(p) p.Name = parameter.Name)
            _parameters.Add(parameter)
        Next
    End Sub

    Public Sub Refresh()
        _viewer.RefreshReport()
    End Sub

    Public Function Render(ByVal format As String, ByVal deviceInfo As String, ByRef mimeType As String, ByRef encoding As String, ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
        If String.Compare(format, "PDF", True) <> 0 Then
            ' Only PDF renders here. The library's Render also takes formats such as Excel, Word
            ' and Image, which this stub refuses with NotSupportedException.
            Throw New NotSupportedException("The report viewer stand-in renders PDF only, not " & format & ".")
        End If
        mimeType = "application/pdf"
        encoding = Nothing
        fileNameExtension = "pdf"
        streams = New String() {}
        ' Warnings always come back empty here, and Warning has no members, unlike the library,
        ' whose warnings carry a code, a message and a severity.
        warnings = New Warning() {}
        Return PdfText.Write(TextLines(Process()))
    End Function

    ''' <summary>Raises SubreportProcessing for each subreport the main definition names, in its order.</summary>
    Friend Function Process() As List(Of ShownSection)
        Dim sections As New List(Of ShownSection)
        If _definition Is Nothing AndAlso Not String.IsNullOrEmpty(ReportPath) AndAlso File.Exists(ReportPath) Then
            Using report As Stream = File.OpenRead(ReportPath)
                _definition = ReadDefinition(report)
            End Using
        End If
        Dim subreports As XmlNodeList = Nothing
        If _definition IsNot Nothing Then subreports = _definition.GetElementsByTagName("Subreport")

        If subreports Is Nothing OrElse subreports.Count = 0 Then
            Dim title As String = If(String.IsNullOrEmpty(ReportPath), "Report", Path.GetFileNameWithoutExtension(ReportPath))
            sections.Add(NewSection(title, title, DataSources, _definition))
        Else
            For Each subreport As XmlElement In subreports
                Dim name As String = subreport("ReportName").InnerText
                Dim bookmark As XmlElement = subreport("Bookmark")
                Dim args As New SubreportProcessingEventArgs(name)
                ' This fires once for each Subreport element of the main definition. The library
                ' raises it for each subreport instance it processes, which can be many times
                ' inside a repeating region.
                RaiseEvent SubreportProcessing(Me, args)
                Dim definition As XmlDocument = Nothing
                _subreportDefinitions.TryGetValue(name, definition)
                Dim section As ShownSection = NewSection(name, If(bookmark Is Nothing, name, bookmark.InnerText), args.DataSources, definition)
                If definition Is Nothing Then section.Notes.Add("No definition loaded for subreport '" & name & "'.")
                sections.Add(section)
            Next
        End If
        Return sections
    End Function

    ''' <summary>What is shown, as plain text lines (for printing and the PDF).</summary>
    Friend Function TextLines(ByVal sections As List(Of ShownSection)) As List(Of String)
        Dim lines As New List(Of String)
        If _parameters.Count > 0 Then lines.Add(ParameterText)
        For Each section As ShownSection In sections
            lines.Add(section.Title)
            For Each note As String In section.Notes
                lines.Add("  " & note)
            Next
            For Each source As ReportDataSource In section.DataSources
                lines.Add("  " & source.Name)
                Dim table As DataTable = TryCast(source.Value, DataTable)
                If table Is Nothing Then
                    lines.Add("    (no table)")
                    Continue For
                End If
                Dim cells As New List(Of String)
                For Each column As DataColumn In table.Columns
                    cells.Add(column.ColumnName)
                Next
                lines.Add("    " & String.Join(" | ", cells))
                For Each row As DataRow In table.Rows
                    cells.Clear()
                    For Each value As Object In row.ItemArray
                        cells.Add(Convert.ToString(value))
                    Next
                    lines.Add("    " & String.Join(" | ", cells))
                Next
            Next
            lines.Add(String.Empty)
        Next
        Return lines
    End Function

    Friend ReadOnly Property ParameterText As String
        Get
            Dim pairs As New List(Of String)
            For Each parameter As ReportParameter In _parameters
                pairs.Add(parameter.Name & "=" & String.Join(",", parameter.Values.Cast(Of String)()))
            Next
            Return "Parameters: " & String.Join(", ", pairs)
        End Get
    End Property

    Friend ReadOnly Property HasParameters As Boolean
        Get
            Return _parameters.Count > 0
        End Get
    End Property

    ''' <summary>A section with a note for each data set of its definition that got no data source.</summary>
    Private Shared Function NewSection(ByVal title As String, ByVal bookmark As String, ByVal sources As IList(Of ReportDataSource), ByVal definition As XmlDocument) As ShownSection
        Dim section As New ShownSection With {.Title = title, .Bookmark = bookmark, .DataSources = sources}
        If definition IsNot Nothing Then
            For Each dataSet As XmlElement In definition.GetElementsByTagName("DataSet")
                Dim dataSetName As String = dataSet.GetAttribute("Name")
                If Not sources.Any(Function(s) s.Name = dataSetName) Then
                    ' When a data set has no data source, the library stops processing with an
                    ' error, while this stub only adds a note and goes on.
                    section.Notes.Add("No data source supplied for data set '" & dataSetName & "'.")
                End If
            Next
        End If
        Return section
    End Function

    Private Shared Function ReadDefinition(ByVal report As Stream) As XmlDocument
        Dim definition As New XmlDocument
        definition.Load(report)
        Return definition
    End Function
End Class
