Imports FennoTor.Foundation.LicenseManager

Namespace UserControls
Public Class UserControlLicenseKey

#Region "Properties"

    Public Property Value() As String
        Get
            Return GetLicenseKeyValue()
        End Get
        Set(ByVal value As String)
            SetLicenseKeyValue(value)
        End Set
    End Property

    ''' <summary>
    ''' Gets wheather the license key is valid or not
    ''' </summary>
    ''' <value>Boolean True / False</value>
    ''' <remarks></remarks>
    Public ReadOnly Property IsKeyValid() As Boolean
        Get
            Dim Message As String = Nothing

            ' Only the result is used; the message is discarded.
            Return LicenseHelper.IsLicenseValid(GetLicenseKeyValue(), Message)
        End Get
    End Property

#End Region

#Region "Events"

    ''' <summary>
    ''' Occurs when one of the license key elements has been modified.
    ''' </summary>
    Public Event LicenseKeyInvalidated()

    ''' <summary>
    ''' Occurs when the license key entry has been completed.
    ''' </summary>
    Public Event LicenseKeyValidated()

#End Region

#Region "Subs and Functions"

    ''' <summary>
    ''' Gets the license key value.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetLicenseKeyValue() As String
        Dim LicenseKeyPart As String = String.Empty

        ' Empty segments still keep their dashes, so an untouched control yields "------".
        LicenseKeyPart = TextBoxKey1.Text.Trim & "-" & _
                         TextBoxKey2.Text.Trim & "-" & _
                         TextBoxKey3.Text.Trim & "-" & _
                         TextBoxKey4.Text.Trim & "-" & _
                         TextBoxKey5.Text.Trim & "-" & _
                         TextBoxKey6.Text.Trim & "-" & _
                         TextBoxKey7.Text.Trim

        ' Segment 8 counts only when the first segment selected the expiring type; for "A" or "G"
        ' keys the value has seven parts joined by six dashes.
        If TextBoxKey8.Enabled Then
            LicenseKeyPart &= "-" & TextBoxKey8.Text.Trim
        End If

        Return LicenseKeyPart
    End Function

    ''' <summary>
    ''' SEts the license key value.
    ''' </summary>
    ''' <param name="Value"></param>
    ''' <remarks></remarks>
    Private Sub SetLicenseKeyValue(ByVal Value As String)
        If Value IsNot Nothing Then
            ' Parts beyond the eighth are ignored, and boxes with no matching part keep their old
            ' text. Each assignment raises CheckEntry, and box 1 is filled first so the key type
            ' is set before the later boxes.
            Dim licenseKey As String() = Value.Split(CChar("-"))

            Dim counter As Integer = 0
            For Each keypart As String In licenseKey
                counter += 1

                Select Case counter
                    Case 1 : TextBoxKey1.Text = keypart
                    Case 2 : TextBoxKey2.Text = keypart
                    Case 3 : TextBoxKey3.Text = keypart
                    Case 4 : TextBoxKey4.Text = keypart
                    Case 5 : TextBoxKey5.Text = keypart
                    Case 6 : TextBoxKey6.Text = keypart
                    Case 7 : TextBoxKey7.Text = keypart
                    Case 8 : TextBoxKey8.Text = keypart
                End Select

            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks the key text box that has been entered.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CheckEntry(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxKey8.TextChanged, TextBoxKey7.TextChanged, TextBoxKey6.TextChanged, TextBoxKey5.TextChanged, TextBoxKey4.TextChanged, TextBoxKey3.TextChanged, TextBoxKey2.TextChanged, TextBoxKey1.TextChanged
        Dim textBox As TextBox = CType(sender, TextBox)

        If textBox.Equals(TextBoxKey1) Then
            ' The key type is applied first, so the MaxLength of segment 7 and whether segment 8
            ' is enabled are current before the length test below.
            CheckKeyType()
        End If

        ' A segment shorter than its MaxLength always reports invalid, even if the whole key would
        ' pass.
        If textBox.Text.Length = textBox.MaxLength Then
            If textBox.SelectionStart = textBox.MaxLength Then
                ' Focus moves on only when the caret sits at the end, so editing inside an already
                ' full segment does not jump to the next box.
                Me.SelectNextControl(textBox, True, True, True, False)
            End If

            If IsKeyValid Then
                RaiseEvent LicenseKeyValidated()
            Else
                RaiseEvent LicenseKeyInvalidated()
            End If
        Else
            RaiseEvent LicenseKeyInvalidated()
        End If
    End Sub

    ''' <summary>
    ''' Handles a key text box receiving the focus.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub AutoSelectTextBoxesOnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxKey8.GotFocus, TextBoxKey7.GotFocus, TextBoxKey6.GotFocus, TextBoxKey5.GotFocus, TextBoxKey4.GotFocus, TextBoxKey3.GotFocus, TextBoxKey2.GotFocus, TextBoxKey1.GotFocus
        Dim textBox As TextBox = CType(sender, TextBox)
    End Sub

    ''' <summary>
    ''' Checks the key type when the first textbox is modified and adapts accordingly.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CheckKeyType()
        ' Check the type of key
        If TextBoxKey1.Text.ToUpper.StartsWith( _
            "A") OrElse _
            TextBoxKey1.Text.ToUpper.StartsWith("G") Then
            ' standard or enterprise license
            TextBoxKey7.MaxLength = 6
            ' If segment 8 held text, clearing it raises TextChanged and so another
            ' LicenseKeyInvalidated.
            TextBoxKey8.Text = String.Empty
            TextBoxKey8.Enabled = False
        ElseIf TextBoxKey1.Text.ToUpper.StartsWith( _
                    "E") Then
            ' expiring license
            TextBoxKey7.MaxLength = 5
            TextBoxKey8.Enabled = True
        End If
    End Sub

#End Region

End Class
End Namespace
