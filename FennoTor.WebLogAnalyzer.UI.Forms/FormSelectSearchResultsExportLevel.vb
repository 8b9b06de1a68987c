''' <summary>
''' Modal dialog that lets the user choose how much of the search results to export. OK maps the
''' checked radio button to an export level, stores it and closes with DialogResult.OK, while Cancel
''' closes with DialogResult.Cancel without storing anything. The caller reads SelectedExportLevel
''' after the dialog closes, and the value reflects a choice only when the result is OK.
''' </summary>
Public Class FormSelectSearchResultsExportLevel
    ''' <summary>
    ''' Keeps the enum's default value until SelectLevelAndCloseWindow assigns a level.
    ''' </summary>
    Private _selectedExportLevel As Types.Enumerations.SearchResultsExportLevel = Nothing
    Public ReadOnly Property SelectedExportLevel() As Types.Enumerations.SearchResultsExportLevel
        Get
            Return _selectedExportLevel
        End Get
    End Property
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        If RadioButtonShowAllResults.Checked = True Then
            SelectLevelAndCloseWindow(Types.Enumerations.SearchResultsExportLevel.AllResults)
        ElseIf RadioButtonShowSelectedItemOnly.Checked = True Then
            SelectLevelAndCloseWindow(Types.Enumerations.SearchResultsExportLevel.SelectedItem)
        Else
            ' With neither option checked, the dialog stays open so the user can still choose.
            MsgBox("Please select an option", MsgBoxStyle.OkOnly, "Data Error")
        End If

    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SelectLevelAndCloseWindow(ByVal SelectedLevel As Types.Enumerations.SearchResultsExportLevel)
        _selectedExportLevel = SelectedLevel
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
End Class
