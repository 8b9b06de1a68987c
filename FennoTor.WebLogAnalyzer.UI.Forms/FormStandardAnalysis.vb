' Shows a local RDLC report over a data set the caller supplies. The constructor keeps the data
' set, and on Load the report file is located under the ReportPath app setting, bound to the set's
' TopPageViews table, and rendered.
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.Configuration
Imports FennoTor.WebLogAnalyzer.Types

Public Class FormStandardAnalysis
    Private _reportDataSet As DataSet
    Public Sub New(ByVal DS As DataSet)
        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _reportDataSet = DS

    End Sub
    Private Sub FormStandardAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BindReports()
        Me.ReportViewer1.RefreshReport()


    End Sub
    Private Sub BindReports()
        Dim reportPath = System.IO.Path.Combine(ConfigurationManager.AppSettings("ReportPath"), "ReportTopWebBrowsers.rdlc")
        Me.ReportViewer1.LocalReport.ReportPath = reportPath
        ' Clearing first stops a repeated bind from stacking duplicate data sources.
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("GeneralStatisticsDataSet_TopPageViews", _reportDataSet.Tables("TopPageViews")))
        Me.ReportViewer1.LocalReport.Refresh()

    End Sub


End Class
