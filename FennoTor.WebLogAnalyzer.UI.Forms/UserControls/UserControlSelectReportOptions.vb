' Edits a report definition set through a repeater that creates one threshold control per
' definition. Setting ReportDefinitions stores a duplicate of the given set and binds the repeater
' to the duplicate's definitions. Reading the property copies each control's selected threshold
' type and value back into that duplicate before returning it, so callers get the duplicate rather
' than the object they assigned. Write-back happens only after a non-null set has been bound.
#Region "Options"
Option Explicit On
Option Strict On
#End Region

#Region "Imports"
Imports FennoTor.Foundation.ExceptionManagement
Imports FennoTor.WebLogAnalyzer.Business
#End Region

Namespace UserControls
Public Class UserControlSelectReportOptions

#Region "Private Variables"
    Private _reportDefinitions As Types.ReportDefinitionSet
    ''' <summary>
    ''' Becomes True on the first bind and is not reset when Nothing is assigned; the getter's null
    ''' check covers that case.
    ''' </summary>
    Private _repeaterBound As Boolean = False
#End Region

#Region "Public Properties"

    Public Property ReportDefinitions() As Types.ReportDefinitionSet
        Get
            If _repeaterBound AndAlso _reportDefinitions IsNot Nothing Then
                UpdateReportDefinitionsFromRepeater()
            End If

            Return _reportDefinitions
        End Get
        Set(ByVal value As Types.ReportDefinitionSet)

            If value Is Nothing Then
                _reportDefinitions = Nothing
            Else
                ' The duplicate must be stored before binding because BindReportDefinitions binds
                ' the field, not its parameter.
                _reportDefinitions = value.Duplicate
                BindReportDefinitions(value)
            End If
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Sub UserControlSelectReportOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub RepeaterReportOptions_ItemDataBound(ByVal ItemIndex As Integer, ByVal DataItem As Object, ByRef AllocatedControl As FennoTor.Foundation.Windows.Forms.UserControls.RepeaterBase) Handles RepeaterReportOptions.ItemDataBound
        ' The repeater asks for a control per item; any other control type here would make the
        ' DirectCast in UpdateReportDefinitionsFromRepeater fail.
        AllocatedControl = New UserControlSingleReportOptionThreshold
    End Sub

#End Region

#Region "Private Methods"

    Private Sub BindReportDefinitions(ByVal ReportDefinitions As FennoTor.WebLogAnalyzer.Types.ReportDefinitionSet)
        'Bind report definitions with the options control
        If ReportDefinitions IsNot Nothing Then
            RepeaterReportOptions.DataSource = _reportDefinitions.ReportDefinitions
            RepeaterReportOptions.DataBind()
            _repeaterBound = True
        End If
    End Sub

    Private Sub UpdateReportDefinitionsFromRepeater()
        'Update the report definitions object with the option selections
        Dim reportDefinitionControls As ArrayList = RepeaterReportOptions.ControlItems
        Dim reportDefinitionControl As UserControlSingleReportOptionThreshold

        ' Definitions and repeater controls are matched by position, so ControlItems must be in
        ' the same order and at least as long: three definitions read controls 0 to 2.
        For Count As Integer = 0 To _reportDefinitions.ReportDefinitions.GetLength(0) - 1
            reportDefinitionControl = DirectCast(reportDefinitionControls(Count), UserControlSingleReportOptionThreshold)
            _reportDefinitions.ReportDefinitions(Count).ThresholdValue = reportDefinitionControl.SelectedThresholdValue
            _reportDefinitions.ReportDefinitions(Count).TypeOfThreshold = reportDefinitionControl.SelectedThresholdType
        Next

    End Sub

#End Region

End Class
End Namespace
