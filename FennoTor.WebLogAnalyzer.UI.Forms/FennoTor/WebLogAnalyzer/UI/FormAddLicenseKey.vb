' A wizard dialog that checks a license key, collects customer registration details, runs
' activation and then saves the key and details. The key page enables Next only while the key
' control reports a valid key. The customer page keeps the user there until the registration
' control validates. The completing page calls ActivateProduct and moves forward on success or
' back on failure. Registration details given to the constructor prefill the form, and
' ActivateProduct replaces them with what the user entered.
Imports FennoTor.WebLogAnalyzer.UI.Forms
Namespace Global.FennoTor.WebLogAnalyzer.UI
Public Class FormAddLicenseKey

   Private _productTitle As String
   ''' <summary>
   ''' Holds the constructor's argument until ActivateProduct overwrites it with the control's
   ''' current details.
   ''' </summary>
   Private _currentUserRegistrationInformation As Foundation.Types.UserRegistrationInformation

   Public Property ProductTitle() As String
      Get
         Return _productTitle
      End Get
      Set(ByVal value As String)
         _productTitle = value
      End Set
   End Property

   Public ReadOnly Property CurrentUserRegistrationInformation() As Foundation.Types.UserRegistrationInformation
      Get
         Return _currentUserRegistrationInformation
      End Get
   End Property

   Sub New(ByVal UserRegInfo As Foundation.Types.UserRegistrationInformation)

      ' This call is required by the Windows Form Designer.
      InitializeComponent()

      _currentUserRegistrationInformation = UserRegInfo
      ' A null argument skips prefilling and leaves the control as the designer set it up.
      If UserRegInfo IsNot Nothing Then UserControlRegistrationInfo1.SetRegistrationInformation(UserRegInfo)
      ' Add any initialization after the InitializeComponent() call.

   End Sub

   Private Sub Wizard1_CloseFromCancel(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Wizard1.CloseFromCancel

      ' Answering No sets e.Cancel so the wizard stays open; Yes lets the close go ahead.
      If MsgBox("Are you sure you want to cancel", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
         e.Cancel = True
      End If

   End Sub

   Private Sub UserControlLicenseKey1_LicenseKeyInvalidated() Handles UserControlLicenseKey1.LicenseKeyInvalidated
      Wizard1.NextEnabled = False
   End Sub

   Private Sub UserControlLicenseKey1_LicenseKeyValidated() Handles UserControlLicenseKey1.LicenseKeyValidated
      Wizard1.NextEnabled = True
      Wizard1.SelectNextControl(Wizard1.ActiveControl, True, True, True, False)
   End Sub

   Private Sub WizardPageLicenseKey_ShowFromBack(ByVal sender As Object, ByVal e As System.EventArgs) Handles WizardPageLicenseKey.ShowFromNext, WizardPageLicenseKey.ShowFromBack
      ' Handles both arrival directions, so Next always reflects the current key state on entry
      ' instead of whatever another page left it at.
      Wizard1.NextEnabled = UserControlLicenseKey1.IsKeyValid
   End Sub

   Private Sub WizardPageCustomerInfo_CloseFromNext(ByVal sender As Object, ByVal e As FennoTor.Foundation.UI.Forms.UserControls.PageEventArgs) Handles WizardPageCustomerInfo.CloseFromNext

      If UserControlRegistrationInfo1.IsValid(True) = False Then
         ' Pointing e.Page back at this same page keeps the wizard here when validation fails.
         e.Page = WizardPageCustomerInfo
      End If

   End Sub

   Private Sub WizardPageCompletingActivation_ShowFromNext(ByVal sender As Object, ByVal e As System.EventArgs) Handles WizardPageCompletingActivation.ShowFromNext
      Dim msg As String = String.Empty

      ' Both buttons are disabled while activation runs, and Next() or Back() then moves the
      ' wizard programmatically.
      Wizard1.NextEnabled = False
      Wizard1.BackEnabled = False

      If ActivateProduct(msg) = True Then
         Wizard1.Next()
      Else
         Wizard1.Back()
      End If

   End Sub

   Private Sub WizardPageCompleted_ShowFromNext(ByVal sender As Object, ByVal e As System.EventArgs) Handles WizardPageCompleted.ShowFromNext

      Wizard1.BackEnabled = False

   End Sub

   Private Function ActivateProduct(ByRef Msg As String) As Boolean

      Dim licenseServer As Business.ActivationHelper
      Dim result As Boolean = False

      _currentUserRegistrationInformation = UserControlRegistrationInfo1.GetRegistrationInformation()

      Dim licenseKey As String = UserControlLicenseKey1.Value
      licenseServer = New Business.ActivationHelper
      ' Only keys recognized as activation keys go to the activation helper; any other key skips
      ' straight to saving.
      If Foundation.LicenseManager.LicenseHelper.IsActivationKey(licenseKey) = True Then

         If licenseServer.ActivateLicense(_currentUserRegistrationInformation, _
            licenseKey, _
            Foundation.LicenseManager.LicenseHelper.GetComputerId(), _
            Foundation.LicenseManager.LicenseHelper.GetComputerName(), _
            String.Empty, _
            Msg, _
            licenseKey) = False Then

            MsgBox(Msg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "License Activation Error")
            Return False
         End If
      End If

      ' Runs after a successful activation or for a non-activation key, and nothing is saved when
      ' activation fails.
      Foundation.LicenseManager.LicenseHelper.SaveLicenseKey(licenseKey)
      Business.PreferencesHelper.SaveUserRegistrationInfo(_currentUserRegistrationInformation)
      Return True

   End Function

End Class
End Namespace
