' Shows one report's row in a repeater list: its title, a threshold-type combo box and a numeric
' threshold-value text box. BindDataItem loads a ReportDefinition into the row, and the public
' properties read and write the same controls. The combo holds strings made by
' GetDisplayItemFromEnum from ThresholdType names. Selected text is mapped back with
' GetEnumNameFromDisplayItem before Enum.Parse. Changing the combo enables the value box only for
' the three value-bearing types. Rows after the first hide their header labels and shrink to fit.
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Types.ReportOptions
Imports FennoTor.WebLogAnalyzer.Business.GeneralHelper
Namespace UserControls
Public Class UserControlSingleReportOptionThreshold
    Inherits Foundation.Windows.Forms.UserControls.RepeaterBase

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call BindComboBox()

    End Sub


#Region "Public Properties"

    Public Property SelectedThresholdType() As ThresholdType
        Get
            Return GetSelectedThresholdType()
        End Get

        Set(ByVal Value As ThresholdType)
            Call SetSelectedThresholdType(Value)
        End Set
    End Property

    Public Property SelectedThresholdValue() As Integer
        Get
            Return GetSelectedThresholdValue()
        End Get

        Set(ByVal Value As Integer)
            Call SetSelectedThresholdValue(Value)
        End Set
    End Property

    Public Property ReportName() As String
        Get
            Return LabelReportTitle.Text
        End Get

        Set(ByVal Value As String)
            LabelReportTitle.Text = Value
        End Set
    End Property

#End Region

#Region "Private Control Event Handlers"

    ''' <summary>
    ''' Setting the combo from code also raises this event, so binding and the SelectedThresholdType
    ''' setter enable or clear the value box as a side effect.
    ''' </summary>
    Private Sub ComboBoxThresholdType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxThresholdType.SelectedIndexChanged
        If ThresholdTypeRequiresValue(GetSelectedThresholdType()) Then
            TextBoxThresholdValue.Enabled = True
        Else
            Call SetSelectedThresholdValue(0)
            TextBoxThresholdValue.Enabled = False
        End If
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Bind ReportDefinition to the control display and properties
    ''' </summary>
    ''' <param name="Value">ReportDefinition to bind</param>
    Public Overrides Sub BindDataItem(ByVal Value As Object)
        ' The type check compares exact types, so a subclass of ReportDefinition is rejected as
        ' well as Nothing.
        If Value Is Nothing OrElse Not Value.GetType Is GetType(ReportDefinition) Then
            Throw New Exception("Invalid data type on BindDataItem()")
        End If
        Dim rd As ReportDefinition = DirectCast(Value, ReportDefinition)
        ' A NoClass report disables both inputs. The combo ends up with no selection if no item
        ' matches Undefined.
        If rd.OptionClass = ReportDefinition.ReportOptionClass.NoClass Then
            Call SetSelectedThresholdType(ThresholdType.Undefined)
            ComboBoxThresholdType.Enabled = False
            Call SetSelectedThresholdValue(0)
            TextBoxThresholdValue.Enabled = False
        Else
            ' The type is set before the value, because the change handler may clear the value
            ' box. Setting the value second restores the bound number.
            Call SetSelectedThresholdType(rd.TypeOfThreshold)
            Call SetSelectedThresholdValue(rd.ThresholdValue)
        End If
        LabelReportTitle.Text = rd.ReportTitle
        Call SetDisplayProperties()
    End Sub

#End Region

#Region "Private Methods"

    Private Function GetSelectedThresholdValue() As Integer
        ' Empty or non-numeric text reads as 0, so a blank box and 0 mean the same thing. CInt
        ' rounds, so "3.7" gives 4.
        If IsNumeric(TextBoxThresholdValue.Text) Then
            Return CInt(TextBoxThresholdValue.Text)
        Else
            Return 0
        End If
    End Function

    Private Sub SetSelectedThresholdValue(ByVal Value As Integer)
        ' Zero is shown as an empty box, which mirrors how GetSelectedThresholdValue reads blank
        ' text.
        If Value = 0 Then
            TextBoxThresholdValue.Text = String.Empty
        Else
            TextBoxThresholdValue.Text = Value.ToString
        End If
    End Sub


    ''' <summary>
    ''' GetSelectedThresholdType - Get the ThresholdType from the currently
    '''   selected item on the ThresholdType combo box.
    ''' </summary>
    ''' <returns>ThresholdType of currently selected item on the combo box</returns>
    Private Function GetSelectedThresholdType() As ThresholdType
        Dim SelectedThresholdTypeString As String = GetDisplayItemFromEnum(ThresholdType.Undefined.ToString)
        ' With no selected item, the string built from Undefined is parsed instead, so the result
        ' is Undefined.
        If Not ComboBoxThresholdType.SelectedItem Is Nothing Then
            SelectedThresholdTypeString = GetEnumNameFromDisplayItem(ComboBoxThresholdType.SelectedItem.ToString)
        End If
        Return CType(CInt(System.Enum.Parse(GetType(ThresholdType), SelectedThresholdTypeString)), ThresholdType)
    End Function

    ''' <summary>
    ''' Set the combo box item to the appropriate ThresholdType value.
    ''' </summary>
    ''' <param name="Value"></param>
    Private Sub SetSelectedThresholdType(ByVal Value As ThresholdType)
        Dim NewIndex As String = GetDisplayItemFromEnum(Value.ToString)
        ' A type with no matching combo item clears the selection rather than throwing.
        If ComboBoxThresholdType.Items.Contains(NewIndex) Then
            ComboBoxThresholdType.SelectedItem = NewIndex
        Else
            ComboBoxThresholdType.SelectedItem = Nothing
        End If
    End Sub

    Private Sub BindComboBox()
        ' The current selection is captured before Clear empties the list, then restored after the
        ' refill.
        Dim CurrentThresholdType As ThresholdType = Me.GetSelectedThresholdType()
        ComboBoxThresholdType.Items.Clear()
        For Each EnumerationName As String In GetEnumerationNames(GetType(ReportOptions.ThresholdType), ThresholdType.Undefined)
            ComboBoxThresholdType.Items.Add(GetDisplayItemFromEnum(EnumerationName))
        Next
        Call SetSelectedThresholdType(CurrentThresholdType)
    End Sub

    ''' <summary>
    ''' ThresholdTypeRequiresValue - Given a ThresholdType, returns true if 
    '''   a numeric value is required.
    ''' </summary>
    ''' <returns><b>True</b> if a numeric ThresholdValue is required for
    ''' <i>ThresholdType</i>, <b>false</b> otherwise.
    ''' </returns>
    ''' <param name="ThresholdType">ThresholdType to check</param>
    Private Function ThresholdTypeRequiresValue(ByVal ThresholdType As ReportOptions.ThresholdType) As Boolean
        ' Only these three types need a number. Every other type makes the change handler clear
        ' and disable the value box.
        Select Case ThresholdType
            Case ReportOptions.ThresholdType.Top_N_Percent, _
            ReportOptions.ThresholdType.Minimum_Percent_Of_Total, _
            ReportOptions.ThresholdType.Top_N_Values
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Set the appearance of scroll buttons
    ''' </summary>
    Private Sub SetDisplayProperties()
        ' Rows after the first skip the header labels. The line moves to Y=1 and the title, combo
        ' and value box move to Y=4.
        If _itemIndex > 0 Then
            LabelHeaderReportTitle.Visible = False
            LabelHeaderThresholdType.Visible = False
            LabelHeaderThresholdValue.Visible = False
            LabelLine.Location = New Point(0, 1)
            LabelReportTitle.Location = New Point(LabelReportTitle.Location.X, LabelLine.Location.Y + 3)
            ComboBoxThresholdType.Location = New Point(ComboBoxThresholdType.Location.X, LabelLine.Location.Y + 3)
            TextBoxThresholdValue.Location = New Point(TextBoxThresholdValue.Location.X, LabelLine.Location.Y + 3)
        End If

        ' The height is trimmed to the combo's bottom. For example, a combo 21 high at Y=4 has its
        ' bottom at 25, so the row becomes 26 high.
        Me.Height = ComboBoxThresholdType.Bottom + 1

    End Sub
#End Region


End Class
End Namespace
