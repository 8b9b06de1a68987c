''' <summary>
''' Shows a message with an OK button that simply closes the dialog.
''' </summary>
Public Class FormMessageDialog

    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub

End Class
