''' <summary>
''' Entry point that registers the unhandled-exception handler and its report-sending callback
''' before creating FormMain and running it as the application's message loop.
''' </summary>
Module ModuleMain

    Public Sub Main()

        FennoTor.Foundation.ExceptionManagement.Windows.UnhandledExceptionManager.AddHandler(False)
        FennoTor.Foundation.ExceptionManagement.Windows.UnhandledExceptionManager.SendExceptionReportDelegate = AddressOf FennoTor.WebLogAnalyzer.UI.Forms.FormMain.SendErrorReport
        Dim newFormMain As New FennoTor.WebLogAnalyzer.UI.Forms.FormMain
        System.Windows.Forms.Application.Run(newFormMain)

    End Sub

End Module
