Imports FennoTor.Foundation.LicenseManager
Imports FennoTor.Foundation.Types
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports System.Configuration
Imports FennoTor.WebLogAnalyzer.UI.UIProcess
Imports FennoTor.WebLogAnalyzer.Business

''' <summary>
''' Dialog shown when the license status is not valid. It closes with OK once a permanent or trial
''' key is accepted, and with Abort when the user exits, so the caller can branch on DialogResult.
''' </summary>
Public Class FormInvalidLicense
    ''' <summary>
    ''' Decides the text and visible controls in SetUpControlsBasedOnLicenseStatus. It stays
    ''' NoLicenseFound until the constructor overwrites it.
    ''' </summary>
    Private _licenseStatus As LicenseStatus = LicenseStatus.NoLicenseFound
    Private _unboundKey As String
    ''' <summary>
    ''' Registration details passed to each child dialog and replaced by what that dialog returns.
    ''' The caller reads them through the property after this dialog closes.
    ''' </summary>
    Private _currentUserRegistrationInformation As UserRegistrationInformation

    Public ReadOnly Property CurrentUserRegistrationInformation As UserRegistrationInformation
        Get
            Return _currentUserRegistrationInformation
        End Get
    End Property

    Public Sub New(LicenseStatus As LicenseStatus, Info As UserRegistrationInformation)
        InitializeComponent()
        _licenseStatus = LicenseStatus

        ' Stores a copy from Duplicate so child dialogs never edit the caller's object. When Info
        ' is Nothing the field stays Nothing and is passed on as Nothing.
        If Info Is Nothing = False Then _currentUserRegistrationInformation = Info.Duplicate()
    End Sub

    Private Sub LinkLabelBuyNow_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelBuyNow.LinkClicked
        UserInterfaceController.OpenBuyNowLink()
    End Sub

    Private Sub ButtonExit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub ButtonEnterPermKey_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEnterPermKey.Click
        Dim form As New FormAddLicenseKey(_currentUserRegistrationInformation)
        If form.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Registration info is taken back from the key dialog only on OK, so a cancel keeps
            ' the previous value and this dialog stays open.
            _currentUserRegistrationInformation = form.CurrentUserRegistrationInformation
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
        form.Dispose()
    End Sub

    Private Sub ButtonActivateTrial_Click(sender As System.Object, e As System.EventArgs) Handles ButtonActivateTrial.Click
        Dim expirationDate As Date
        Dim form As New FormEnterTrialKey
        Dim licenseMessage As String = Nothing

        If form.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            _unboundKey = form.MaskedTextBoxLicenseKey.Text
            ' The key is saved before it is inspected. IsEvaluationLicense is called only to fill
            ' expirationDate for the message, and its return value is not checked.
            LicenseHelper.SaveLicenseKey(_unboundKey)
            LicenseHelper.IsEvaluationLicense(_unboundKey, expirationDate, licenseMessage)
            MsgBox("Your trial license is now activated.  This trial license will expire on " & expirationDate.ToString("MM/dd/yyyy") & ".", MsgBoxStyle.OkOnly, "Trial License Key Accepted")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
        form.Dispose()
    End Sub

    Private Sub SetUpControlsBasedOnLicenseStatus()
        ' Any other status matches no Case and leaves the designer defaults as they are.
        Select Case _licenseStatus
            Case LicenseStatus.NoLicenseFound
                RichTextBox1.Text = My.Resources.ResourceManager.GetString("InvalidLicense_NoneFound")


            Case LicenseStatus.EvaluationPeriodExpired
                RichTextBox1.Text = My.Resources.ResourceManager.GetString("InvalidLicense_TrialExpired")
                ' An expired trial hides both trial routes, which leaves permanent key entry, the
                ' buy link and exit.
                ButtonActivateTrial.Visible = False
                LinkLabelRequestTrial.Visible = False
        End Select

    End Sub

    Private Sub FormInvalidLicense_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SetUpControlsBasedOnLicenseStatus()
        ' The test button shows only when the ShowTestMenu setting equals "True", ignoring case. A
        ' missing setting gives Nothing, which compares as unequal, so the button stays hidden.
        ButtonSetNewTrialKey.Visible = (String.Compare(ConfigurationManager.AppSettings.Item("ShowTestMenu"), "True", True) = 0)
    End Sub

    Private Sub LinkLabelRequestTrial_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelRequestTrial.LinkClicked
        Dim form As New FormRegisterForTrial(_currentUserRegistrationInformation)
        form.ShowDialog(Me)

        If form.DialogResult = Windows.Forms.DialogResult.OK Then
            _currentUserRegistrationInformation = form.UserRegistrationInformation
            ' Registration is saved only on OK. This dialog stays open afterwards, so the user
            ' still has to enter a trial or permanent key.
            PreferencesHelper.SaveUserRegistrationInfo(_currentUserRegistrationInformation)
        End If
        form.Dispose()
    End Sub

    Private Sub ButtonSetNewTrialKey_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSetNewTrialKey.Click
        ' Builds an evaluation key that expires 30 days after today's date, with the time of day
        ' dropped, and saves it without closing the dialog.
        Dim key As String = LicenseHelper.GenerateEvaluationLicenseKey(Date.Now.Date.AddDays(30))
        LicenseHelper.SaveLicenseKey(key)
    End Sub
End Class
