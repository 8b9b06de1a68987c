Option Explicit On
Option Strict On

Imports FennoTor.Foundation.Types
''' <summary>
''' Modal text prompt. The caller sets the title and prompt, shows the form, then reads Value.
''' </summary>
Public Class FormAddTextItem
    '-----------------------------------------------------------------------------
    ' Event handler for the OK button click event. If the user has entered a
    ' value, close the form. Otherwise, request a value from the user.
    '-----------------------------------------------------------------------------
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Whitespace-only input counts as empty and keeps the form open.
        If TextBoxTextItem.Text.Trim.Equals(String.Empty) Then
            MsgBox("Please enter a value.")
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    '-----------------------------------------------------------------------------
    ' Event handler for the cancel button click event. Simply close the form 
    ' here.
    '-----------------------------------------------------------------------------
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Button2 is the Cancel button.
        Close()
    End Sub
    '-----------------------------------------------------------------------------
    ' This method is used to set the title of the form.
    '-----------------------------------------------------------------------------
    Public Sub SetTitle(ByVal Title As String)
        Me.Text = Title
    End Sub
    '-----------------------------------------------------------------------------
    ' This method is used to set the initial the value of a prompt on the 
    ' text input form.
    '-----------------------------------------------------------------------------
    Public Sub SetPrompt(ByVal Prompt As String)
        Me.LabelPrompt.Text = Prompt
    End Sub
    '-----------------------------------------------------------------------------
    ' After the form has closed, this method allows the caller to obtain the 
    ' value entered by the user.
    '-----------------------------------------------------------------------------
    Public ReadOnly Property Value() As String
        Get
            ' The text is returned untrimmed, so leading and trailing spaces reach the caller.
            ' After Cancel it still holds whatever was typed.
            Return Me.TextBoxTextItem.Text
        End Get
    End Property
End Class
