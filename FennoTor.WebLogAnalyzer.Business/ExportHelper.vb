Imports System.IO
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.ServiceAgents

Public Module ExportHelper

    Public Sub ExportToCsv(ByVal Results As ArrayList, ByVal Path As String)
        Dim Report As New LogSearchReport
        Dim FirstMonth As Boolean = True
        'only export if results are available
        If Not Results Is Nothing Then
            For Each HitCollection As HitCollection In Results
                ' A collection whose Hits is Nothing is skipped and adds no blank line, but an
                ' empty Hits list still counts as a month.
                If Not HitCollection.Hits Is Nothing Then
                    'if this is not the first month, then add a blank line
                    If Not FirstMonth Then Report.AddBlankLine()

                    For Each HitEntry As WebLogEntry In HitCollection.Hits
                        'add the hit entry
                        Report.AddWebLogEntry(HitEntry)
                    Next

                    'this month is over
                    FirstMonth = False
                End If
            Next
        End If

        'write to file
        Try
            ' Runs even when Results is Nothing, so the file is still overwritten with the empty
            ' report.
            File.WriteAllText(Path, Report.GetReportCsvText)
        Catch ex As Exception
            ' Only the original message is kept.
            Throw New Exception("Error writing CSV export file. " & ex.Message)
        End Try
    End Sub

End Module
