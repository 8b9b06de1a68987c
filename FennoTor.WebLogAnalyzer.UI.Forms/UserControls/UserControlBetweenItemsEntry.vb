' A user control that edits the two bounds of a "between" comparison, either in two masked text
' boxes or, for Date and Time types, in two date pickers that take the place of those boxes. The
' constructor fixes the comparison type and swaps in the pickers. After that, the Value property
' reads both bounds as strings and writes them back by parsing. Every read and write branches on
' the stored type, so the pickers must be created before Value is used for a date or time.
Option Strict On
Option Explicit On
Imports FennoTor.WebLogAnalyzer.UI.Forms.UserControls
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Business.Classes
Imports FennoTor.WebLogAnalyzer.UI.Forms.ReportForms
Imports FennoTor.Foundation.Windows.Forms.Controls
Imports CodersLab.Windows.Controls

Namespace UserControls
Public Class UserControlBetweenItemsEntry
    ''' <summary>
    ''' Set once, in the constructor. For any type other than the three handled cases, Value returns
    ''' an empty array and setting it changes nothing.
    ''' </summary>
    Private _comparisonItemType As Enumerations.ComparisonItemTypeEnum
    ''' <summary>
    ''' Assigned only for Date and Time and left Nothing for OperatingSystem. Each branch that
    ''' touches it first checks for those two types.
    ''' </summary>
    Private _dateTimePicker1 As System.Windows.Forms.DateTimePicker
    Private _dateTimePicker2 As System.Windows.Forms.DateTimePicker


    ''' <summary>
    ''' The getter returns two strings for each handled type. The setter uses only the first two
    ''' entries and ignores any extra ones.
    ''' </summary>
    Public Property Value() As String()
        Get
            Return GetTextValues()
        End Get
        Set(ByVal value As String())
            InitializeControlValues(value)
        End Set
    End Property


    Public Sub New(ByVal ComparisonItemType As Enumerations.ComparisonItemTypeEnum)
        InitializeComponent()
        SetComparisonType(ComparisonItemType)
    End Sub


    Private Sub SetComparisonType(ByVal ComparisonItemType As Enumerations.ComparisonItemTypeEnum)
        _comparisonItemType = ComparisonItemType
        Select Case _comparisonItemType
            ' OperatingSystem keeps the masked text boxes as designed.
            Case Enumerations.ComparisonItemTypeEnum.OperatingSystem
            Case Enumerations.ComparisonItemTypeEnum.Date
                ' Date passes True and Time passes False to the same helper. The picker it returns
                ' is what all later reads and writes use.
                _dateTimePicker1 = UIHelper.ReplaceTextBoxWithDatePickerControl(MaskedTextBoxFirstItem, True, Me.Controls)
                _dateTimePicker2 = UIHelper.ReplaceTextBoxWithDatePickerControl(MaskedTextBoxSecondItem, True, Me.Controls)
            Case Enumerations.ComparisonItemTypeEnum.Time
                _dateTimePicker1 = UIHelper.ReplaceTextBoxWithDatePickerControl(MaskedTextBoxFirstItem, False, Me.Controls)
                _dateTimePicker2 = UIHelper.ReplaceTextBoxWithDatePickerControl(MaskedTextBoxSecondItem, False, Me.Controls)
        End Select
    End Sub


    Private Sub InitializeControlValues(ByVal Values() As String)
        If Values Is Nothing Then
            Exit Sub
        End If

        Dim firstItem As String = Nothing
        Dim secondItem As String = Nothing

        ' A shorter array leaves the missing item Nothing, so that field keeps its current value.
        If Values.GetLength(0) >= 1 Then
            firstItem = Values(0)
        End If
        If Values.GetLength(0) >= 2 Then
            secondItem = Values(1)
        End If


        Select Case _comparisonItemType
            Case Enumerations.ComparisonItemTypeEnum.OperatingSystem
                If Not firstItem Is Nothing Then
                    MaskedTextBoxFirstItem.Text = firstItem
                End If
                If Not secondItem Is Nothing Then
                    MaskedTextBoxSecondItem.Text = secondItem
                End If
            Case Enumerations.ComparisonItemTypeEnum.Date, Enumerations.ComparisonItemTypeEnum.Time
                Dim dateFirstValue As DateTime = DateTime.MinValue
                Dim dateSecondValue As DateTime = DateTime.MinValue
                ' TryParse returns False for Nothing or unparseable text, so the picker keeps its
                ' value instead of being set to DateTime.MinValue.
                If DateTime.TryParse(firstItem, dateFirstValue) Then
                    _dateTimePicker1.Value = dateFirstValue
                End If
                If DateTime.TryParse(secondItem, dateSecondValue) Then
                    _dateTimePicker2.Value = dateSecondValue
                End If
        End Select

    End Sub


    Private Function GetTextValues() As String()

        Dim toReturn As New ArrayList()

        Select Case _comparisonItemType
                Case Enumerations.ComparisonItemTypeEnum.Date, Enumerations.ComparisonItemTypeEnum.Time
                    ' Date and Time share one pattern: full month name, day, four-digit year and
                    ' 24-hour time. The setter parses this back with DateTime.TryParse.
                    toReturn.Add(_dateTimePicker1.Value.ToString("MMMM d, yyyy HH:mm"))
                    toReturn.Add(_dateTimePicker2.Value.ToString("MMMM d, yyyy HH:mm"))

                Case Enumerations.ComparisonItemTypeEnum.OperatingSystem
                    toReturn.Add(MaskedTextBoxFirstItem.Text)
                    toReturn.Add(MaskedTextBoxSecondItem.Text)

        End Select


        ' ToArray with a String type builds a typed array, which CType casts to String().
        Return CType(toReturn.ToArray(GetType(String)), String())

    End Function


    ''' <summary>
    ''' Only indexes 0 and 1 are applied. For Date and Time, the text is assigned to the picker's
    ''' Text only when TryParse accepts it.
    ''' </summary>
    Private Sub SetItem(ByVal ItemIndex As Integer, ByVal Value As String)
        Dim dateValue As DateTime

        Select Case _comparisonItemType
                Case Enumerations.ComparisonItemTypeEnum.Date, Enumerations.ComparisonItemTypeEnum.Time
                    If DateTime.TryParse(Value, dateValue) Then
                        Select Case ItemIndex
                            Case 0
                                _dateTimePicker1.Text = Value
                            Case 1
                                _dateTimePicker2.Text = Value
                        End Select
                    End If
                Case Enumerations.ComparisonItemTypeEnum.OperatingSystem
                    Select Case ItemIndex
                        Case 0
                            MaskedTextBoxFirstItem.Text = Value
                        Case 1
                            MaskedTextBoxSecondItem.Text = Value
                    End Select
        End Select
    End Sub


    ''' <summary>
    ''' A Nothing list is ignored, and at most the first two entries are passed to SetItem.
    ''' </summary>
    Private Sub SetTextValues(ByVal List() As String)
        If List Is Nothing Then
            Exit Sub
        End If

        If List.GetLength(0) >= 1 Then
            SetItem(0, List(0))
        End If

        If List.GetLength(0) >= 2 Then
            SetItem(1, List(1))
        End If
    End Sub


End Class
End Namespace
