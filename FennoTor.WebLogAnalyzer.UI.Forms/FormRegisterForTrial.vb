Imports FennoTor.Foundation.Types
Imports FennoTor.WebLogAnalyzer.Business

''' <summary>
''' Dialog without a control box, so it closes only through Cancel or a successful trial request.
''' </summary>
Public Class FormRegisterForTrial
    Private _currentUserRegistrationInformation As UserRegistrationInformation

    ''' <summary>
    ''' Info may be Nothing, leaving the property Nothing until OK succeeds. A copy is kept for
    ''' reference while the control is filled from Info itself.
    ''' </summary>
    Public Sub New(ByVal Info As UserRegistrationInformation)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If (Info Is Nothing) = False Then
            'Keep this for reference
            _currentUserRegistrationInformation = Info.Duplicate

            'Populate User Control info
            Me.UserControlRegistrationInformation1.SetRegistrationInformation(Info)

        End If

    End Sub


    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        'Verify that there is enough information in the info
        If Me.UserControlRegistrationInformation1.IsValid(True) = True Then
            ' Stored before the request, so after a failed attempt the property already holds the
            ' edited details.
            _currentUserRegistrationInformation = Me.UserControlRegistrationInformation1.GetRegistrationInformation

            'Now we need to request the license
            Dim RequestMessage As String = Nothing

            Dim Helper As New ActivationHelper

            If Helper.ActivateTrialLicense(_currentUserRegistrationInformation, Foundation.LicenseManager.LicenseHelper.GetComputerId, Foundation.LicenseManager.LicenseHelper.GetComputerName, Nothing, RequestMessage) Then
                MsgBox(RequestMessage, MsgBoxStyle.OkOnly, "Trial License Requested")


                ' ButtonOK has no DialogResult of its own, so a failure leaves the dialog open for
                ' another try.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox(RequestMessage, MsgBoxStyle.Exclamation, "Unable to request trial license")

            End If

        End If


    End Sub

    Public ReadOnly Property UserRegistrationInformation() As UserRegistrationInformation
        Get
            Return _currentUserRegistrationInformation
        End Get

    End Property
End Class
