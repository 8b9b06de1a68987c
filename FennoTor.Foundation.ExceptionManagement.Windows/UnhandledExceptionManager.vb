Imports System.Threading

''' <summary>
''' Takes the error details of an unhandled exception to the place where reports are sent.
''' </summary>
Public Delegate Sub SendExceptionReport(ByVal ErrorDetails As String)

''' <summary>
''' Catches the application's unhandled exceptions, shows each in FormUnhandledException and, when
''' the user chooses to send a report (ExceptionDialogButtons.SendReportDoNotSendReport), passes
''' the error details to SendExceptionReportDelegate.
''' </summary>
Public Class UnhandledExceptionManager

    ''' <summary>
    ''' Called with the error details when the user chooses to send a report; Nothing sends none.
    ''' </summary>
    Public Shared SendExceptionReportDelegate As SendExceptionReport

    ''' <summary>
    ''' Hooks the unhandled exceptions of the application domain and, unless ConsoleApp is True,
    ''' those of the Windows Forms threads (Application.ThreadException). Call it before the first
    ''' form is created. Hooking again replaces the earlier hooks, so each exception is shown once.
    ''' </summary>
    Public Shared Sub [AddHandler](ByVal ConsoleApp As Boolean)
        RemoveHandler Application.ThreadException, AddressOf OnThreadException
        RemoveHandler AppDomain.CurrentDomain.UnhandledException, AddressOf OnUnhandledException
        If Not ConsoleApp Then
            AddHandler Application.ThreadException, AddressOf OnThreadException
        End If
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf OnUnhandledException
    End Sub

    Private Shared Sub OnThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        HandleException(e.Exception)
    End Sub

    Private Shared Sub OnUnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        HandleException(TryCast(e.ExceptionObject, Exception))
    End Sub

    ''' <summary>
    ''' Shows the error and asks whether to send a report; only the Send Report button
    ''' (DialogResult.Yes) calls SendExceptionReportDelegate.
    ''' </summary>
    Private Shared Sub HandleException(ByVal ex As Exception)
        Using dialog As New FormUnhandledException(ex)
            If dialog.ShowDialog() = DialogResult.Yes AndAlso SendExceptionReportDelegate IsNot Nothing Then
                SendExceptionReportDelegate(dialog.ErrorDetails)
            End If
        End Using
    End Sub

End Class
