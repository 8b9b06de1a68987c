' Asks the user for a trial license key and accepts it only when LicenseHelper validates the
' masked text box's contents. OK closes the dialog with an OK result for a valid key and otherwise
' warns and leaves it open; Cancel closes without setting a result.
Imports FennoTor.Foundation.Windows.Forms.UserControls
Imports FennoTor.Foundation.LicenseManager

Public Class FormEnterTrialKey

  ''' <summary>
  ''' Re-validates the current text on every read, so the result always reflects what is typed now.
  ''' </summary>
  ReadOnly Property IsKeyValid() As Boolean
    Get
      ' Nothing reads strErrors after the call, so callers see only pass or fail.
      Dim strErrors As String

      Return LicenseHelper.IsLicenseValid(Me.MaskedTextBoxLicenseKey.Text, strErrors)

    End Get
  End Property

  Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

    If IsKeyValid Then

      Me.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.Close()

    Else

      MsgBox("Trial License Key provided is not valid.  Please verify that you entered the correct Trial License " & _
       "Key value.", MsgBoxStyle.Exclamation, "Invalid Key Entered")

    End If

  End Sub

  Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click

    Me.Close()

  End Sub


End Class
