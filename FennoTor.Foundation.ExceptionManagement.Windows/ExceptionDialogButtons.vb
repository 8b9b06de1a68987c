Imports System.Windows.Forms


''' <summary>
''' The permitted set of dialog button combinations available to an exception handler.
''' </summary>
Public Enum ExceptionDialogButtons
  ''' <summary>
  ''' Values mirror MessageBoxButtons, so these members convert directly.
  ''' </summary>
  [OK] = MessageBoxButtons.OK
  [OKCancel] = MessageBoxButtons.OKCancel
  [AbortRetryIgnore] = MessageBoxButtons.AbortRetryIgnore
  [YesNoCancel] = MessageBoxButtons.YesNoCancel
  [YesNo] = MessageBoxButtons.YesNo
  [RetryCancel] = MessageBoxButtons.RetryCancel
  ''' <summary>
  ''' Value 6 follows RetryCancel (5) and matches no MessageBoxButtons member.
  ''' </summary>
  [SendReportDoNotSendReport] = 6
End Enum
