' Edits an ordered list of file-pattern-to-file-type mappings in a two-column grid of pattern text
' and type combo box. Setting the property rebuilds the columns and fills one row per definition,
' while reading it turns each row back into a definition by mapping the combo's display text to an
' enum value through the GeneralHelper functions. Buttons add, remove and reorder rows. The getter
' does no checking of its own; IsDataValid gathers blank, invalid-character and duplicate-pattern
' problems into one message.
Imports System.Text.RegularExpressions
Imports FennoTor.WebLogAnalyzer.Business.GeneralHelper

Namespace UserControls
Public Class UserControlFileExtensions

    ''' <summary>
    ''' The getter returns Nothing rather than an empty array when the grid has no rows, and the
    ''' setter discards every existing row and column before loading.
    ''' </summary>
    Public Property FileTypedefinitions() As Types.FileTypeDefinition()
        Get
            Return GetDataGridViewData()
        End Get
        Set(ByVal value As Types.FileTypeDefinition())
            LoadDataGridViewWithFileTypeDefinitions(value)
        End Set
    End Property

    Private Sub UserControlFileExtensions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub ButtonAddNewFileType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAddNewFileType.Click
        ' The new row has both cells empty, so it fails IsDataValid until a pattern and a type are
        ' entered.
        DataGridView1.Rows.Add()
    End Sub

    Private Sub ButtonRemoveFileType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRemoveFileType.Click
        RemoveSelectedFileTypes()
    End Sub

    Private Sub ButtonMoveFileTypeUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMoveFileTypeUp.Click
        MoveCurrentFileType(-1)
    End Sub

    Private Sub ButtonMoveFileTypeDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMoveFileTypeDown.Click
        MoveCurrentFileType(1)
    End Sub

    ''' <summary>
    ''' Returns True and leaves ErrorMessage untouched when nothing is wrong. Otherwise every
    ''' problem becomes one line, with 1-based row numbers, and duplicate-pattern messages follow
    ''' all per-row messages.
    ''' </summary>
    Public Function IsDataValid(ByRef ErrorMessage As String) As Boolean

        Dim Sb As New System.Text.StringBuilder
        Dim FilePatternRowIndex As Integer = 1
        Dim DuplicatedFilePatternList As New ArrayList

        For Each Row As DataGridViewRow In DataGridView1.Rows
            Dim FilePattern As String = String.Empty
            Dim FileType As String = String.Empty

            If Not Row.Cells("FilePattern").Value Is Nothing Then FilePattern = CStr(Row.Cells("FilePattern").Value)
            If Not Row.Cells("FileType").Value Is Nothing Then FileType = CStr(Row.Cells("FileType").Value)

            'if file pattern is blank, it is error.
            If FilePattern.Trim.Equals(String.Empty) Then
                AddMessage(Sb, String.Format("Row {0}: File Pattern is Blank", FilePatternRowIndex))
            Else

                'Allow proper characters in file pattern.
                Dim ValidCharRegex As New Regex("^[a-zA-Z0-9\.\*]+$")

                ' Only letters, digits, dots and asterisks are allowed after trimming, so " *.log
                ' " passes but "*.log?" or "a b" fails.
                If Not ValidCharRegex.IsMatch(FilePattern.Trim) Then
                    AddMessage(Sb, String.Format("Row {0}: File Pattern contains invalid characters.", FilePatternRowIndex))

                End If
            End If

            'if file type is blank, it is error.
            If FileType.Trim.Equals(String.Empty) Then
                AddMessage(Sb, String.Format("Row {0}: Please select valid file type for pattern {1}", FilePatternRowIndex, FilePattern))
            End If

            ' Every row is compared with every other row, so the check grows with the square of
            ' the row count. The comparison ignores case, so "*.LOG" and "*.log" count as
            ' duplicates, and the list keeps each pattern from being reported more than once.
            For Each RowToCompare As DataGridViewRow In DataGridView1.Rows

                Dim FilePatternToCompare As String = CStr(RowToCompare.Cells("FilePattern").Value)

                If Not Row.Equals(RowToCompare) AndAlso _
                     String.Compare(FilePattern, FilePatternToCompare, True) = 0 AndAlso Not DuplicatedFilePatternList.Contains(FilePattern) Then

                    DuplicatedFilePatternList.Add(FilePattern)
                End If

            Next

            FilePatternRowIndex += 1

        Next

        'for each duplicate file pattern add an error message along with file pattern.
        If DuplicatedFilePatternList.Count > 0 Then
            For Each Item As String In DuplicatedFilePatternList
                AddMessage(Sb, String.Format("Please remove duplicate file pattern ({0}).", Item))
            Next
        End If

        If Sb.Length > 0 Then

            ErrorMessage = Sb.ToString()
            Return False
        Else

            Return True
        End If

    End Function

    Private Sub InitializeComboBoxesForFileTypes()

        Dim Names() As String
        ' Every FileTypeEnum name becomes a combo item in its display form, and the loader and
        ' getter depend on that same display text.
        Names = GetEnumerationNames(GetType(Types.Enumerations.FileTypeEnum))
        Dim Column As DataGridViewComboBoxColumn
        Column = DirectCast(DataGridView1.Columns.Item("FileType"), DataGridViewComboBoxColumn)

        For Each Item As String In Names
            Column.Items.Add(GetDisplayItemFromEnum(Item))
        Next

    End Sub

    Private Sub LoadDataGridViewWithFileTypeDefinitions(ByVal FileTypeDefinitions As Types.FileTypeDefinition())
        ' SetUpDataGridView clears rows and columns first, so loading replaces the grid's contents
        ' instead of appending to them.
        SetUpDataGridView()
        Dim row As String()

        If FileTypeDefinitions IsNot Nothing Then

            For Each Item As Types.FileTypeDefinition In FileTypeDefinitions

                ' The type is stored as display text, which has to match one of the combo items
                ' added in InitializeComboBoxesForFileTypes for the cell to show it.
                row = New String() {Item.FilePattern, GetDisplayItemFromEnum(Item.FileType.ToString())}
                DataGridView1.Rows.Add(row)

            Next

        End If
    End Sub

    Private Function GetDataGridViewData() As Types.FileTypeDefinition()

        Dim FtdArray() As Types.FileTypeDefinition = Nothing
        Dim CurrentIndex As Integer

        If DataGridView1 IsNot Nothing AndAlso DataGridView1.Rows.Count > 0 Then

            ' There is one array slot per grid row, filled in grid order, so the returned order is
            ' the on-screen order.
            ReDim FtdArray(DataGridView1.Rows.Count - 1)
            CurrentIndex = 0
            For Each Row As DataGridViewRow In DataGridView1.Rows

                FtdArray(CurrentIndex) = New Types.FileTypeDefinition
                FtdArray(CurrentIndex).FilePattern = CStr(Row.Cells("FilePattern").Value)
                ' This reverses the mapping used when loading, going from display text to enum
                ' name to enum value.
                FtdArray(CurrentIndex).FileType = CType(GetEnumValueFromString(GetType(Types.Enumerations.FileTypeEnum), GetEnumNameFromDisplayItem(CStr(Row.Cells("FileType").Value))), Types.Enumerations.FileTypeEnum)

                CurrentIndex = CurrentIndex + 1
            Next

        End If

        Return FtdArray

    End Function

    Private Sub SetUpDataGridView()

        DataGridView1.Rows.Clear()
        ' The columns are recreated on every load, so combo items are added to a fresh column each
        ' time and never pile up.
        DataGridView1.Columns.Clear()
        Dim FilePattern As New DataGridViewTextBoxColumn
        FilePattern.Name = "FilePattern"
        FilePattern.HeaderText = "File Pattern"
        FilePattern.Width = 200
        ' Header sorting is turned off so that only the move buttons can change the row order.
        FilePattern.SortMode = DataGridViewColumnSortMode.NotSortable
        FilePattern.Resizable = DataGridViewTriState.[False]

        DataGridView1.Columns.Add(FilePattern)

        Dim FileType As New DataGridViewComboBoxColumn
        FileType.Name = "FileType"
        FileType.HeaderText = "File Type"
        FileType.Width = 300
        FileType.SortMode = DataGridViewColumnSortMode.NotSortable
        FileType.Resizable = DataGridViewTriState.[False]

        DataGridView1.Columns.Add(FileType)

        InitializeComboBoxesForFileTypes()

    End Sub

    Private Sub RemoveSelectedFileTypes()

        Dim SelectedRows As DataGridViewSelectedRowCollection = DataGridView1.SelectedRows

        ' When no whole row is selected, for example when only a cell is highlighted, the current
        ' row is removed instead.
        If SelectedRows Is Nothing OrElse SelectedRows.Count = 0 Then

            'just delete current row
            If DataGridView1.CurrentRow IsNot Nothing Then

                DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
            End If

        Else

            For Each row As DataGridViewRow In SelectedRows
                DataGridView1.Rows.Remove(row)
            Next

        End If

    End Sub

    Private Sub MoveCurrentFileType(ByVal Offset As Integer)

        ' The row order is the order in which patterns are matched. The current row swaps its
        ' values with its neighbour and stays selected; nothing moves past the top or bottom.
        Dim Row As DataGridViewRow = DataGridView1.CurrentRow
        If Row Is Nothing Then Exit Sub
        Dim NewIndex As Integer = Row.Index + Offset
        If NewIndex < 0 OrElse NewIndex >= DataGridView1.Rows.Count Then Exit Sub

        Dim Neighbour As DataGridViewRow = DataGridView1.Rows(NewIndex)
        ' Cell values are swapped and the row objects stay in place. With Offset -1, the entry at
        ' index 2 trades values with index 1.
        For Each Cell As DataGridViewCell In Row.Cells
            Dim Value As Object = Cell.Value
            Cell.Value = Neighbour.Cells(Cell.ColumnIndex).Value
            Neighbour.Cells(Cell.ColumnIndex).Value = Value
        Next

        ' The current cell follows the moved values into the same column, so pressing the button
        ' again keeps moving the same entry.
        DataGridView1.CurrentCell = Neighbour.Cells(DataGridView1.CurrentCell.ColumnIndex)
        Neighbour.Selected = True

    End Sub

    Private Sub AddMessage(ByVal Sb As System.Text.StringBuilder, ByVal Msg As String)
        ' A newline goes in only between messages, so the result has no leading or trailing line
        ' break.
        If Sb.Length > 0 Then
            Sb.Append(vbNewLine)
        End If
        Sb.Append(Msg)
    End Sub


End Class
End Namespace
