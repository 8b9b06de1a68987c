Imports Xunit
Imports System.Linq
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations

' File › New Project from a template (FormNewProjectWizard), File › Save Project and File › Open Project (FormMain)
' through ProjectHelper, with the conversions of projects saved by older versions.
Public Class ProjectTests
    Implements IDisposable

    ''' <summary>
    ''' The folder from TempFolder is created before use, and Dispose removes it with every project
    ''' saved in it.
    ''' </summary>
    Private ReadOnly _dir As String = IO.Directory.CreateDirectory(TempFolder()).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(_dir, True)
    End Sub

    <Fact>
    Public Sub EachTemplateMakesAProjectThatIsSavedAndOpenedAgain()
        Dim pages As New List(Of String)
        ' Templates are walked by the display names the wizard shows, then turned back into enum
        ' names and values. This also checks that display name and value round-trip for each
        ' template.
        For Each display As String In GeneralHelper.GetEnumerationNames(GetType(ProjectTemplateType)).Select(Function(n) GeneralHelper.GetDisplayItemFromEnum(n))
            Dim template As ProjectTemplateType = CType(GeneralHelper.GetEnumValueFromString(GetType(ProjectTemplateType), GeneralHelper.GetEnumNameFromDisplayItem(display)), ProjectTemplateType)
            Dim path As String = IO.Path.Combine(_dir, template.ToString() & ".wla")
            Dim made As Project = ProjectHelper.GetDefaultProject(template, Nothing)
            ' DirtyFlag is set before saving so the next assertion proves that SaveProject clears
            ' it.
            made.DirtyFlag = True
            ProjectHelper.SaveProject(made, path)
            Assert.False(made.DirtyFlag)

            Dim opened As Project = ProjectHelper.OpenProject(path, ReportDefinitionSet.GetDefaultReportDefinitions())
            Assert.False(opened.DirtyFlag)
            Assert.Equal(path, opened.ProjectFilePath)
            ' File type definitions are compared as "type pattern" strings in order, not as
            ' objects.
            Assert.Equal(made.FileTypeDefinitions.Select(Function(t) t.FileType.ToString() & " " & t.FilePattern), opened.FileTypeDefinitions.Select(Function(t) t.FileType.ToString() & " " & t.FilePattern))
            Assert.Equal(made.SessionIdentification.SessionFieldId, opened.SessionIdentification.SessionFieldId)
            Assert.True(made.ReportDefinitions.Equals(opened.ReportDefinitions))
            pages.Add(display & ": " & String.Join(" ", opened.FileTypeDefinitions.Where(Function(t) t.FileType = FileTypeEnum.Web_Page).Select(Function(t) t.FilePattern)) &
                      " | " & opened.SessionIdentification.SessionFieldId.KeyValue & " " & opened.SessionIdentification.SessionTimeOutMinutes)
        Next
        ' Each entry lists the web page patterns, then the session cookie name and timeout. The
        ' HTML Only and Any templates have no session key and a timeout of -1, hence the double
        ' space. Display names must match exactly as GetDisplayItemFromEnum returns them.
        Assert.Equal({"ASP NET Web Appliation: *.aspx *.html *.htm | ASP.NET_SessionId 60", "ASP Web Application: *.asp *.htm *.html | ASPSESSIONID 60",
                      "HTML Only Web Application: *.html *.htm |  -1", "Any Web Application: *.asp *.aspx *.htm *.html *.jsp |  -1"}, pages)
    End Sub

    ' A project saved before visitor ids, session fields and transaction definitions were value selections and sets:
    ' each old setting moves to its new place and the project is marked as changed.
    <Fact>
    Public Sub OlderProjectIsConvertedWhenOpened()
        Dim old As New Project
        old.VisitorIdentification = New FieldIdentification With {.FieldType = SearchDataItem.Cookie, .KeyValue = "VisitorCookie"}
        old.SessionIdentification.SessionIdField = SessionIdentification.SessionIdentificationFieldType.COOKIEIDFIELD
        old.SessionIdentification.AdditionalDetail = "ASPSESSIONID"
        old.SessionIdentification.SessionTimeOutMinutes = 30
        old.TransactionId = New ConditionSet With {.Specification = {New ConditionSpecification With {
            .FieldValue = New ValueSelection With {.ValueField = ComparisonDataItem.Object_Name}, .ConditionType = ComparisonCondition.Equals, .ComparisonValues = {"cart.aspx"}}}}
        Dim path As String = IO.Path.Combine(_dir, "old.wla")
        ' The project is saved with Project.SaveToFile rather than ProjectHelper, so the file
        ' carries only the older settings.
        old.SaveToFile(path)

        Dim opened As Project = ProjectHelper.OpenProject(path, ReportDefinitionSet.GetDefaultReportDefinitions())

        ' Conversion must mark the opened project as changed, so it counts as unsaved even though
        ' nothing has been edited yet.
        Assert.True(opened.DirtyFlag)
        ' The old Cookie field type with key VisitorCookie must become a Cookie value selection
        ' with the same key.
        Assert.Equal(New ValueSelection With {.ValueField = ComparisonDataItem.Cookie, .KeyValue = "VisitorCookie"}, opened.VisitorId)
        Assert.Equal(New ValueSelection With {.ValueField = ComparisonDataItem.Cookie, .KeyValue = "ASPSESSIONID"}, opened.SessionIdentification.SessionFieldId)
        Assert.Equal(30, opened.SessionIdentification.SessionTimeOutMinutes)
        ' The old TransactionId is cleared. Its conditions become the entry page criteria of one
        ' transaction named "Untitled Transaction".
        Assert.Null(opened.TransactionId)
        Dim definition As TransactionDefinition = opened.TransactionDefinitions.Definitions.Single()
        Assert.Equal("Untitled Transaction", definition.TransactionName)
        Assert.Equal(old.TransactionId, definition.EntryPageCriteriaDefinition)
        Assert.NotNull(opened.ReportDefinitions)
    End Sub

    <Fact>
    Public Sub FileThatIsNotAProjectIsAnInvalidProjectFileFormat()
        Dim path As String = IO.Path.Combine(_dir, "notes.wla")
        IO.File.WriteAllText(path, "<Preferences />")
        ' A well-formed XML file with another root element must be rejected with a plain Exception
        ' carrying exactly this message.
        Assert.Equal("Invalid Project File Format.", Assert.Throws(Of Exception)(Function() ProjectHelper.OpenProject(path, ReportDefinitionSet.GetDefaultReportDefinitions())).Message)
    End Sub

End Class
