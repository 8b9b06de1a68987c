Option Explicit On
Option Strict On

Imports FennoTor.WebLogAnalyzer.Types

''' <summary>
''' Dialog that edits one ConditionSpecification. The caller seeds it with InitializeCriteria and
''' reads Criteria after the dialog closes.
''' </summary>
Public Class FormAddLogSearchCriteria
    Private _criteria As ConditionSpecification

#Region "Public interfaces"

    Public Property Criteria() As ConditionSpecification
        Get
            Return _criteria
        End Get
        Set(ByVal Value As ConditionSpecification)
            _criteria = Value
        End Set
    End Property
#End Region

#Region "Event handlers, and helper functions"
    '-----------------------------------------------------------------------------
    ' Event handler for OK button click.
    '-----------------------------------------------------------------------------
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Validation runs before UpdateCriteria, so Criteria is replaced only when the screen
        ' passes.
        If ValidateScreenData() Then
            UpdateCriteria()
            Me.Close()
        End If
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Close()
    End Sub
    '-----------------------------------------------------------------------------
    ' This function populates the ConditionSpecification object that is
    ' available through the Criteria property.
    '-----------------------------------------------------------------------------
    Private Sub UpdateCriteria()
        ' Criteria is replaced by the object the control returns. It is not merged into the object
        ' passed to InitializeCriteria.
        _criteria = Me.UserControlComparisonSpecification1.GetCriteria()
    End Sub

    '-----------------------------------------------------------------------------
    ' Initialize the search criteria control with the given condition
    ' specification.
    '-----------------------------------------------------------------------------
    Public Sub InitializeCriteria(ByVal Criteria As ConditionSpecification)
        ' The property is set first because the control is initialised from the stored field.
        Me.Criteria = Criteria
        Me.UserControlComparisonSpecification1.InitializeControlData(_criteria, False)
    End Sub
    '-----------------------------------------------------------------------------
    ' This function is used to validate the data entered by the user
    ' on the screen prior to saving it.
    '-----------------------------------------------------------------------------
    Private Function ValidateScreenData() As Boolean
        Return True
    End Function
#End Region
End Class
