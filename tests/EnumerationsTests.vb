Imports Xunit
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations

' Projects (.wla) and preferences are written by XmlSerializer, which writes an enum value under the
' first name declared for it; the names added for the callers must read back as the same values.
Public Class EnumerationsTests

    <Fact>
    Public Sub ProjectWithConditionFileTypesAndSessionCookieOpensWithSameValues()
        Dim prj As New Project
        prj.AddFileTypeDefinition("*.aspx", FileTypeEnum.Web_Page)
        prj.AddFileTypeDefinition("*.gif", FileTypeEnum.Image)
        prj.SessionIdentification = New SessionIdentification
        ' The value is set through the name COOKIEIDFIELD, and the check after reloading expects
        ' Cookie, so both names must denote one value.
        prj.SessionIdentification.SessionIdField = SessionIdentification.SessionIdentificationFieldType.COOKIEIDFIELD
        prj.SessionIdentification.SessionFieldId = New ValueSelection With {.ValueField = ComparisonDataItem.Cookie, .KeyValue = "ASP.NET_SessionId"}
        prj.EnableFilter = True
        prj.Filter = New FilterDefinition
        ' Some_Pages is set here and checked as AND_Any_Request after reloading, so the two names
        ' must hold the same value.
        prj.Filter.FilterConditionset.Operator = ConditionGroupOperator.Some_Pages
        Dim spec As New ConditionSpecification With {.ConditionType = ComparisonCondition.Starts_With, .ComparisonValues = New String() {"/checkout"}}
        spec.FieldValue = New ValueSelection With {.ValueField = ComparisonDataItem.Object_Name}
        prj.Filter.FilterConditionset.AddSearchCriteriaItem(spec)
        prj.ReportDefinitions = ReportDefinitionSet.GetDefaultReportDefinitions()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".wla")

        prj.SaveToFile(path)
        ' Load returns a general type, so the result is cast back to Project.
        Dim opened As Project = CType(New Project().Load(path), Project)
        ' The file is deleted before the assertions so a failing check does not leave it behind.
        IO.File.Delete(path)

        Assert.Equal(FileTypeEnum.Web_Page, opened.FileTypeDefinitions(0).FileType)
        Assert.Equal(FileTypeEnum.Image, opened.FileTypeDefinitions(1).FileType)
        Assert.Equal(SessionIdentification.SessionIdentificationFieldType.Cookie, opened.SessionIdentification.SessionIdField)
        Assert.Equal(ComparisonDataItem.Cookie, opened.SessionIdentification.SessionFieldId.ValueField)
        Assert.Equal(ConditionGroupOperator.AND_Any_Request, opened.Filter.FilterConditionset.Operator)
        Assert.Equal(spec, opened.Filter.FilterConditionset.Specification(0))
        ' The whole default report definition set must read back equal to the one that was saved.
        Assert.True(prj.ReportDefinitions.Equals(opened.ReportDefinitions))
    End Sub

End Class
