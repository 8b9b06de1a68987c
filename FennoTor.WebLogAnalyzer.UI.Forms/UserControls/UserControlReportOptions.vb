' Shows a report definition set in a grid where each row has a show flag, a title, a threshold
' type dropdown and a threshold value, and locks cells when the type is "Undefined" or "Show All".
' Loading the control fills the type dropdown from the threshold enumeration. Assigning
' ReportDefinitions maps the columns, binds the grid to the set's list and applies the locking
' rules to every row. Finished user edits go through CellEndEdit, which reapplies the rules to the
' edited row and raises the InformationUpdated flag. Columns are read by position, so the grid
' must keep show, title, type and value at indexes 0 to 3.
#Region "Options"
Option Explicit On
Option Strict On
#End Region

#Region "Imports"
Imports System.ComponentModel
Imports FennoTor.Foundation.ExceptionManagement
Imports FennoTor.WebLogAnalyzer.Business
#End Region

Namespace UserControls
Public Class UserControlReportOptions

#Region "Private Variables"
    Private _reportDefinitions As Types.ReportDefinitionSet
    Private _isBindingComplete As Boolean = False
    ''' <summary>
    ''' Set to True after any cell edit ends and never reset in this class, so once the user edits
    ''' anything it stays True for the life of the control.
    ''' </summary>
    Private _informationUpdated As Boolean = False
#End Region

#Region "Public Properties"

    Public Property ReportDefinitions() As Types.ReportDefinitionSet
        Get
            Return _reportDefinitions
        End Get
        Set(ByVal value As Types.ReportDefinitionSet)
            _reportDefinitions = value
            ' The field is stored even when value is Nothing, but binding is skipped then, so the
            ' grid keeps showing the previous rows.
            BindReportDefinitions(value)
        End Set
    End Property

    Public ReadOnly Property InformationUpdated() As Boolean
        Get
            Return _informationUpdated
        End Get
    End Property

#End Region

#Region "Event Handlers"

    Private Sub UserControlReportOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        BindThresholdTypesDropdowns()
    End Sub
#End Region

#Region "Private Methods"
    Private Sub BindReportDefinitions(ByVal DefinitionSet As Types.ReportDefinitionSet)
        If DefinitionSet IsNot Nothing Then

            ' Maps each grid column to a property of the bound items; the type and value columns
            ' bind to display properties rather than the raw threshold fields.
            Me.DataGridView1.Columns("ShowReport").DataPropertyName = "ShowReport"
            Me.DataGridView1.Columns("ReportTitle").DataPropertyName = "ReportTitle"
            Me.DataGridView1.Columns("ThresholdType").DataPropertyName = "TypeOfThresholdDisplayValue"
            Me.DataGridView1.Columns("ThresholdValue").DataPropertyName = "DisplayThresholdValue"

            ' Turning off AutoGenerateColumns before DataSource is assigned stops the grid from
            ' adding a column for every public property of the items.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.AllowUserToDeleteRows = False
            DataGridView1.AllowUserToResizeColumns = False
            DataGridView1.AllowUserToResizeRows = False

            ' The title column takes whatever width is left: a 500-wide grid with other columns of
            ' 50, 120 and 80 leaves 250 for the title.
            Dim tempWidth As Integer = DataGridView1.Columns(0).Width + DataGridView1.Columns(2).Width + DataGridView1.Columns(3).Width
            DataGridView1.Columns(1).Width = DataGridView1.Width - tempWidth

            ' A new BindingSource is made on each assignment, replacing any earlier binding.
            Dim source As New BindingSource
            source.DataSource = DefinitionSet.ReportDefinitionsArrayList
            DataGridView1.DataSource = source
            DataGridView1.Update()
            DataGridView1.Refresh()

            ' Values loaded by data binding do not raise CellEndEdit, so the locking rules must be
            ' applied here for rows that start as "Undefined" or "Show All".
            SetCellProperties()
        End If
    End Sub

    ''' <summary>
    ''' The dropdown items are display strings made from the enumeration names, so the "Undefined"
    ''' and "Show All" checks elsewhere depend on GetDisplayItemFromEnum producing exactly those
    ''' texts.
    ''' </summary>
    Private Sub BindThresholdTypesDropdowns()
        'Bind datasource for the ThresholdType dropdown
        Dim comboBoxCell As DataGridViewComboBoxColumn
        Dim objItems As ArrayList
        ' DirectCast throws if the ThresholdType column is not a combo box column.
        comboBoxCell = DirectCast(DataGridView1.Columns("ThresholdType"), DataGridViewComboBoxColumn)
        objItems = New ArrayList
        For Each item As String In GeneralHelper.GetEnumerationNames(GetType(Types.ReportOptions.ThresholdType))
            objItems.Add(GeneralHelper.GetDisplayItemFromEnum(item))
        Next
        comboBoxCell.DataSource = objItems
    End Sub

    ''' <summary>
    ''' It runs when the user leaves an edited cell, not when code changes a value.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        'If user selected the type of threshold, set the value of the Ceiling.
        If e.ColumnIndex = 2 AndAlso e.RowIndex >= 0 Then
            Dim thresholdCellType As DataGridViewComboBoxCell
            Dim thresholdCellValue As DataGridViewTextBoxCell

            ' Only edits to the type column of a data row reach this branch; a negative row index
            ' is the header.
            thresholdCellType = DirectCast(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewComboBoxCell)


            'Disable cell if the selected threhold is 'undefined'
            thresholdCellValue = DirectCast(DataGridView1.Rows(e.RowIndex).Cells(3), DataGridViewTextBoxCell)

            ' "Undefined" locks both cells and hides the dropdown button, so the user cannot
            ' change that row's type again from the grid.
            If CStr(thresholdCellType.Value) = "Undefined" Then

                _isBindingComplete = False

                'Disable threshold dropdown
                thresholdCellType.ReadOnly = True
                thresholdCellType.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing

                'Disable threshold cell
                thresholdCellValue.ReadOnly = True
                thresholdCellValue.Value = String.Empty

            ElseIf CStr(thresholdCellType.Value) = "Show All" Then
                ' "Show All" locks and clears only the value cell; the type dropdown stays
                ' editable.
                _isBindingComplete = False

                'Disable threshold cell
                thresholdCellValue.ReadOnly = True
                thresholdCellValue.Value = String.Empty

            Else
                'Enable the cells
                thresholdCellType.ReadOnly = False
                ' Any other type unlocks both cells and restores the button, undoing a lock left
                ' by an earlier "Show All".
                thresholdCellType.DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton
                thresholdCellValue.ReadOnly = False
            End If
        End If

        ' Raised for an edit in any column, not only the type column.
        _informationUpdated = True
    End Sub

    ''' <summary>
    ''' Only locks cells, never unlocks them; rows with any other type keep whatever state they
    ''' already had. The cell count check guards the casts of cells 2 and 3.
    ''' </summary>
    Public Sub SetCellProperties()
        'Manually set the properties for the cells that are not set during cell_valuechanged event
        '1. Disable ceiling on startup for 'undefined' as the threshold type
        '2. Disable ceiling on startup for 'Show All' as the threshold type
        Dim comboBoxCell As DataGridViewComboBoxCell
        Dim textBoxCell As DataGridViewTextBoxCell

        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.Cells IsNot Nothing AndAlso row.Cells.Count >= 4 AndAlso row.Index >= 0 Then
                'Set properties for the selected threshold type
                comboBoxCell = DirectCast(row.Cells(2), DataGridViewComboBoxCell)
                textBoxCell = DirectCast(row.Cells(3), DataGridViewTextBoxCell)

                If CStr(comboBoxCell.Value) = "Undefined" Then
                    'Disable combo & value field
                    comboBoxCell.ReadOnly = True
                    comboBoxCell.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                    ' Invalidating forces a repaint so the hidden button and cleared value show at
                    ' once.
                    DataGridView1.InvalidateCell(comboBoxCell)
                    textBoxCell.ReadOnly = True
                    textBoxCell.Value = String.Empty
                    DataGridView1.InvalidateCell(textBoxCell)

                ElseIf CStr(comboBoxCell.Value) = "Show All" Then

                    'Disable ceiling
                    textBoxCell.ReadOnly = True
                    textBoxCell.Value = String.Empty
                    DataGridView1.InvalidateCell(textBoxCell)
                End If
            End If
        Next

        ' Update paints the invalidated cells immediately instead of waiting for the next paint
        ' message.
        DataGridView1.Update()

    End Sub
#End Region

End Class
End Namespace
