Imports Xunit
Imports System.Xml
Imports FennoTor.WebLogAnalyzer.Reports

' The analysis reports (overall and performance) load their main definition and each subreport through
' ReportHelper.GetReportDefinition with the bare resource name.
Public Class ReportDefinitionTests

    ''' <summary>
    ''' The test checks only the names in this list, so a report definition left off it is never
    ''' loaded here.
    ''' </summary>
    <Fact>
    Public Sub EachReportDefinitionLoadsAsRdlcXml()
        Dim names() As String = {"ReportOverallAnalysis", "ReportSummary", "ReportTopWebPages", "ReportMostRequestedImages",
            "ReportMostRequestedFiles", "ReportTopTransactions", "ReportDailyActivity", "ReportDayOfWeekActivity",
            "ReportHourlyActivity", "ReportTopWebBrowsers", "ReportTopOperatingSystems", "ReportTopReferralURLs",
            "ReportTopReferralDomains", "ReportHttpStatusCodes", "ReportTopErrorHits", "ReportPerformanceSummary",
            "ReportPerformanceLongestProcessingPages", "ReportPerformanceHeaviestRequestPages",
            "ReportPerformanceHeaviestResponsePages", "ReportPerformanceServerUtilization", "ReportPerformanceResponseDegradation"}
        ' Each bare name gets ".rdlc" appended before the lookup, which makes up the resource name
        ' that GetReportDefinition receives.
        For Each name As String In names
            Dim definition As New XmlDocument
            ' The Using block disposes the returned memory stream once XmlDocument.Load has read
            ' it.
            Using stream As IO.MemoryStream = ReportHelper.GetReportDefinition(name & ".rdlc")
                definition.Load(stream)
            End Using
            ' LocalName drops any namespace prefix, so only the root element's name is compared
            ' and the document's namespace is not checked.
            Assert.Equal("Report", definition.DocumentElement.LocalName)
        Next
    End Sub

End Class
