' Moves a user's registration details between this control's text boxes and radio buttons and a
' UserRegistrationInformation object, and checks the entries before they are used.
' GetRegistrationInformation trims every text field and reads only the two "Yes" radio buttons as
' the contact preferences. SetRegistrationInformation writes the values back and sets each Yes/No
' pair to opposite states. IsValid hands off to a private check that stops at the first broken
' rule and can show a message box for it.
Imports FennoTor.Foundation.Types


Namespace UserControls
Public Class UserControlRegistrationInformation
#Region "Properties"
    Public ReadOnly Property IsValid(Optional ByVal ShowMsg As Boolean = False) As Boolean
        Get
            Return IsDataValid(ShowMsg)
        End Get
    End Property
#End Region

#Region "Methods"

#Region "Private"
    Private Function IsDataValid(ByVal ShowMsgBox As Boolean) As Boolean
        ' Passes when a company name is given, or when both first and last names are given; an
        ' empty company with first name "Ann" and a blank last name fails.
        If (TextBoxCompanyName.Text.Trim = String.Empty) AndAlso (TextBoxFirstName.Text.Trim.Equals(String.Empty) OrElse TextBoxLastName.Text.Trim.Equals(String.Empty)) Then
            If (ShowMsgBox) Then
                MsgBox("Please enter either company name or first/last name.")
            End If
            Return False
        End If
        If TextBoxEmail.Text.Trim.Equals(String.Empty) Then
            If (ShowMsgBox) Then
                MsgBox("Please enter email address.")
            End If
            Return False
        End If
        If String.Compare(TextBoxEmail.Text.Trim, TextBoxConfirmEmail.Text.Trim, True) <> 0 Then
            If (ShowMsgBox) Then
                MsgBox("E-Mail and Confirm E-Mail addresses are not the same.")
            End If
            Return False
        End If
        Return True
    End Function
#End Region

#Region "Public"
    Public Function GetRegistrationInformation() As UserRegistrationInformation
        Dim NewInformation As New UserRegistrationInformation

        NewInformation.CompanyName = TextBoxCompanyName.Text.Trim
        NewInformation.FirstName = TextBoxFirstName.Text.Trim
        NewInformation.LastName = TextBoxLastName.Text.Trim
        NewInformation.Address = TextBoxAddress.Text.Trim
        NewInformation.City = TextBoxCity.Text.Trim
        NewInformation.State = TextBoxState.Text.Trim
        NewInformation.ZipCode = TextBoxZip.Text.Trim
        NewInformation.Phone = TextBoxPhone.Text.Trim
        NewInformation.Email = TextBoxEmail.Text.Trim
        NewInformation.Country = TextBoxCountry.Text.Trim
        ' If neither button of a pair is checked, the preference comes back False.
        NewInformation.FennotorContactPreference = RadioButtonUpdatesYes.Checked
        NewInformation.PartnerContactPreference = RadioButtonPartnersYes.Checked

        Return NewInformation
    End Function

    Public Sub SetRegistrationInformation(ByVal Info As UserRegistrationInformation)
        TextBoxCompanyName.Text = Info.CompanyName
        TextBoxFirstName.Text = Info.FirstName
        TextBoxLastName.Text = Info.LastName
        TextBoxAddress.Text = Info.Address
        TextBoxCity.Text = Info.City
        TextBoxState.Text = Info.State
        TextBoxZip.Text = Info.ZipCode
        TextBoxPhone.Text = Info.Phone
        TextBoxEmail.Text = Info.Email
        TextBoxCountry.Text = Info.Country
        RadioButtonUpdatesYes.Checked = Info.FennotorContactPreference
        ' Both buttons of each pair are set, so the form shows exactly one choice matching the
        ' stored value.
        RadioButtonUpdatesNo.Checked = Not Info.FennotorContactPreference
        RadioButtonPartnersYes.Checked = Info.PartnerContactPreference
        RadioButtonPartnersNo.Checked = Not Info.PartnerContactPreference
    End Sub
#End Region

#End Region
End Class
End Namespace
