''' <summary>
''' Dialog that, on load, fills a rich text box with the summary from
''' UserInterfaceController.GetSystemInformation and makes it read-only; the OK button just closes
''' it.
''' </summary>
Public Class FormSystemInformation

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub

    Private Sub FormSystemInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSystemInformation()
    End Sub

    ''' <summary>
    ''' Gets the system information.
    ''' </summary>
    Private Sub GetSystemInformation()
        RichTextBoxSystemInformation.Text = UIProcess.UserInterfaceController.GetSystemInformation()
        RichTextBoxSystemInformation.ReadOnly = True
    End Sub
End Class
