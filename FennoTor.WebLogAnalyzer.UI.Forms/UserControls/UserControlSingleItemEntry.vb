' Single entry field for a comparison item whose editor depends on the type given to the
' constructor: Text uses the masked text box, while Date and DateTime swap it for a date picker
' through UIHelper. Value reads and writes through whichever editor is active, turning dates into
' month-name text on read and parsing strings on write.
#Region "Options"
Option Explicit On
Option Strict On
#End Region

#Region "Imports"
Imports FennoTor.Foundation.ExceptionManagement
#End Region


Namespace UserControls
Public Class UserControlSingleItemEntry

#Region "Private Variables"
    Private _comparisonItemType As Types.Enumerations.ComparisonItemTypeEnum
    Private _value As String
    ''' <summary>
    ''' Stays Nothing for the Text type; only the Date and DateTime cases use it.
    ''' </summary>
    Private _dateTimePicker As DateTimePicker
#End Region

#Region "Public Properties"
    Public Property Value() As String
        Get
            Return GetControlValue()
        End Get
        Set(ByVal value As String)
            SetControlValue(value)
        End Set
    End Property
#End Region

#Region "Constructors"

    Public Sub New(ByVal ComparisonItemType As Types.Enumerations.ComparisonItemTypeEnum)
        MyBase.New()

        InitializeComponent()

        ' Must follow InitializeComponent, since the masked text box being replaced has to exist
        ' first.
        SetComparisonType(ComparisonItemType)

    End Sub

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Retrieve the current value from the UI control
    ''' </summary>
    Private Function GetControlValue() As String
        ' Stays empty for any type outside the three handled cases.
        Dim value As String = String.Empty

        Select Case _comparisonItemType
            Case Types.Enumerations.ComparisonItemTypeEnum.Date

                ' Gives the full month name, the day without a leading zero and a four-digit year,
                ' using the current culture's month names.
                value = _dateTimePicker.Value.ToString("MMMM d, yyyy")

            Case Types.Enumerations.ComparisonItemTypeEnum.DateTime

                ' HH is the 24-hour hour, and seconds are dropped.
                value = _dateTimePicker.Value.ToString("MMMM d, yyyy HH:mm")

            Case Types.Enumerations.ComparisonItemTypeEnum.Text
                value = Me.MaskedTextBoxValue.Text

        End Select

        Return value
    End Function

    Private Sub SetControlValue(ByVal Value As String)
        Dim dateTimeValue As DateTime

        Select Case _comparisonItemType
            Case Types.Enumerations.ComparisonItemTypeEnum.Date, Types.Enumerations.ComparisonItemTypeEnum.DateTime

                ' A string that does not parse leaves the picker unchanged without error; parsing
                ' uses the current culture, matching the format GetControlValue writes.
                If DateTime.TryParse(Value, dateTimeValue) Then
                    _dateTimePicker.Value = dateTimeValue
                End If

            Case Types.Enumerations.ComparisonItemTypeEnum.Text
                Me.MaskedTextBoxValue.Text = Value


        End Select

    End Sub
    ''' <summary>
    ''' Will change the label depending on the comparison type
    ''' </summary>
    Private Sub SetComparisonType(ByVal ComparisonItemType As Types.Enumerations.ComparisonItemTypeEnum)
        ' Stored before the switch so Value works for every type; types not listed below keep the
        ' designer's label and text box.
        _comparisonItemType = ComparisonItemType

        Select Case ComparisonItemType
            Case Types.Enumerations.ComparisonItemTypeEnum.Text
                Me.LabelEnterItem.Text = "Enter Text"

            Case Types.Enumerations.ComparisonItemTypeEnum.Date

                Me.LabelEnterItem.Text = "Select Date"
                'Replace MaskedTextBox Control by Date Picker.
                _dateTimePicker = UIHelper.ReplaceTextBoxWithDatePickerControl(MaskedTextBoxValue, False, Me.Controls)

            ' Differs from Date only in passing True to the helper and in GetControlValue adding
            ' hours and minutes.
            Case Types.Enumerations.ComparisonItemTypeEnum.DateTime

                Me.LabelEnterItem.Text = "Select Date"
                'Replace MaskedTextBox Control by Date Picker.
                _dateTimePicker = UIHelper.ReplaceTextBoxWithDatePickerControl(MaskedTextBoxValue, True, Me.Controls)

        End Select

    End Sub

#End Region

End Class
End Namespace
