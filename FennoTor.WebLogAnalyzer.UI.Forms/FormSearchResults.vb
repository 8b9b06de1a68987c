' Shows log search results as a two-level tree, with one top node per hit group and one child node
' per log entry in that group. Setting SearchResults rebuilds the tree. Selecting a node looks up
' the matching entry by the parent node's index and the node's own index, so the tree order must
' stay the same as the list order. ExportReport writes either all groups or only the selected
' group to CSV. The resize handlers split the form into two side-by-side boxes and lay out their
' contents with a fixed margin.
Imports FennoTor.WebLogAnalyzer.Types
Imports FennoTor.WebLogAnalyzer.Business
Imports FennoTor.WebLogAnalyzer.UI.Modules

Public Class FormSearchResults

#Region " Fields "

    ''' <summary>
    ''' Holds HitCollection items in the same order as the tree's top-level nodes, so node indexes
    ''' are used directly as indexes into this list.
    ''' </summary>
    Private _searchResults As ArrayList
    Private _searchCriteria As ConditionSet
    Private _lastExportPath As String

    Private Const MARGIN_TO_EDGE As Integer = 20

#End Region

#Region " Properties "

    Public Property LastExportPath() As String
        Get
            Return _lastExportPath
        End Get
        Set(value As String)
            _lastExportPath = value
        End Set
    End Property

    Public Property SearchResults() As ArrayList
        Get
            Return _searchResults
        End Get
        Set(ByVal Value As ArrayList)
            _searchResults = Value

            ' The tree is rebuilt on every assignment, so replacing the list clears the current
            ' selection and any expanded nodes.
            SetSearchResultsInTreeView()
        End Set
    End Property

    Public Property SearchCriteria() As Types.ConditionSet
        Get
            Return _searchCriteria
        End Get
        Set(ByVal value As Types.ConditionSet)
            _searchCriteria = value
        End Set
    End Property

#End Region

#Region " Methods "

    Public Sub ExportReport()

        Dim SaveFilePath As String = Nothing

        ' Nothing happens unless the dialog returns True with a chosen path in SaveFilePath.
        If GetSingleFilePathFromDialog("Select Export File Name...", Me.ParentForm, Enumerations.FileAccessType.Save, _lastExportPath, Nothing, "Comma Seperated Values (*.csv)|*.csv", SaveFilePath) Then
            Dim ExportLevel As Enumerations.SearchResultsExportLevel
            Dim ResultsToExport As ArrayList

            ' With no node selected there is no group to narrow the export to, so the level prompt
            ' is skipped and all groups are exported.
            If TreeViewSearchResults.SelectedNode Is Nothing Then
                ExportLevel = Enumerations.SearchResultsExportLevel.AllResults
            Else
                Dim SelectExportLevelForm As New FormSelectSearchResultsExportLevel
                SelectExportLevelForm.ShowDialog(Me)
                ' Cancelling the level prompt abandons the whole export even though a file was
                ' already chosen. The form is disposed on both paths because a form shown with
                ' ShowDialog is not disposed when it closes.
                If SelectExportLevelForm.DialogResult = DialogResult.Cancel Then
                    SelectExportLevelForm.Dispose()
                    Exit Sub
                End If
                ExportLevel = SelectExportLevelForm.SelectedExportLevel
                SelectExportLevelForm.Dispose()
            End If

            If ExportLevel = Enumerations.SearchResultsExportLevel.SelectedGroupOnly Then
                ResultsToExport = GetSelectedResults()
            Else
                ResultsToExport = _searchResults
            End If

            ' The third argument makes the comparison ignore case, so "REPORT.CSV" also matches.
            If String.Compare(GeneralHelper.GetExtension(SaveFilePath), ".csv", True) = 0 Then
                ExportHelper.ExportToCsv(ResultsToExport, SaveFilePath)

                Types.Events.FormControlEvents.SelectFile(SaveFilePath, Enumerations.FileType.Export)
            End If

            MsgBox("Export Completed.")

        End If

    End Sub

    Private Function GetSelectedResults() As ArrayList

        Dim Results As New ArrayList
        Dim SelIDX As Integer = -1

        With TreeViewSearchResults.SelectedNode

            ' Level 0 is a group node and level 1 is an entry. For an entry, the parent's index
            ' picks the group: selecting any entry under the second group gives SelIDX = 1.
            If .Level = 0 Then
                SelIDX = .Index
            ElseIf .Level = 1 Then
                SelIDX = .Parent.Index
            End If

        End With

        ' Returns a one-item list holding the whole selected group, or Nothing when there are no
        ' results to pick from.
        If _searchResults IsNot Nothing AndAlso SelIDX < _searchResults.Count Then
            Results.Add(_searchResults.Item(SelIDX))

            Return Results
        End If

        Return Nothing

    End Function

    Private Sub SetSearchResultsInTreeView()


        TreeViewSearchResults.Nodes.Clear()

        ' Every element of the list must be a HitCollection, because For Each casts each item to
        ' that type.
        For Each HitGroup As HitCollection In _searchResults

            'Create a group node for each hit group.
            Dim MasterNode As New TreeNode(GetMainNodeDescription(HitGroup))

            'Then, for any hits in each group, add a child node for each hit.
            For Each Hit As WebLogEntry In HitGroup.Hits
                ' Child text is the entry date, the HTTP method and the URI stem, separated by
                ' single spaces.
                Dim ChildNode As New TreeNode(Hit.EntryDate.ToString & " " & _
                                              Hit.Method.ToString & " " & _
                                              Hit.UriStem)

                MasterNode.Nodes.Add(ChildNode)
            Next

            'Add the group to the tree view
            TreeViewSearchResults.Nodes.Add(MasterNode)
        Next

    End Sub

    Private Function GetMainNodeDescription(ByVal HitGroup As HitCollection) As String
        Dim Description As String = String.Empty

        ' The group label depends on how the search was split. DateSets gives "name: first-last",
        ' AllDates gives only the range, and SingleDate gives only the first hit time. Any other
        ' type leaves the label empty.
        Select Case HitGroup.CollectionType
            Case Enumerations.LogSearchType.AllDates
                Description = HitGroup.FirstHitDateTime.ToString & "-" & HitGroup.LastHitDateTime.ToString
            Case Enumerations.LogSearchType.DateSets
                Description = HitGroup.CollectionDescription & _
                              ": " & _
                              HitGroup.FirstHitDateTime.ToString & "-" & _
                              HitGroup.LastHitDateTime.ToString
            Case Enumerations.LogSearchType.SingleDate
                Description = HitGroup.FirstHitDateTime.ToString
        End Select

        Return Description
    End Function

    Private Sub TreeViewSearchResults_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewSearchResults.AfterSelect
        UpdateDetail(e.Node)
    End Sub

    Private Sub UpdateDetail(ByVal SelectedNode As TreeNode)

        If SelectedNode.Level = 0 Then
            UserControlWebLogEntryDetail1.CurrentHit = Nothing
        Else
            ' The parent index selects the HitCollection and the node index selects the entry
            ' within its Hits. This relies on SetSearchResultsInTreeView having added nodes in
            ' list order. Selecting a group node instead clears the detail view.
            UserControlWebLogEntryDetail1.CurrentHit = CType(CType(SearchResults.Item(SelectedNode.Parent.Index), Types.HitCollection).Hits.Item(SelectedNode.Index), Types.WebLogEntry)
        End If

    End Sub

    Private Sub FormSearchResults_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ResizeFormControls()
    End Sub

    Private Sub ResizeFormControls()

        'Group box containing search results
        GroupBoxSearchResults.Location = New Point(MARGIN_TO_EDGE, MARGIN_TO_EDGE)
        ' Me.Width includes the window border, so a 1126-wide form gives 1126/2 - 40 = 523 for
        ' each box.
        GroupBoxSearchResults.Width = CInt((Me.Width / 2) - 2 * MARGIN_TO_EDGE)
        ' Height uses DisplayRectangle, the client area, so the box keeps a 20-pixel margin above
        ' and below inside the border.
        GroupBoxSearchResults.Height = Me.DisplayRectangle.Height - 2 * MARGIN_TO_EDGE

        'Group box containing detail
        GroupBoxCurrentItemDetail.Location = New Point(CInt(MARGIN_TO_EDGE + (Me.Width / 2)), MARGIN_TO_EDGE)
        ' The detail box starts 20 pixels past the midpoint. On a 1126-wide form it sits at x =
        ' 583 with width 523, ending at 1106.
        GroupBoxCurrentItemDetail.Width = CInt((Me.Width / 2) - 2 * MARGIN_TO_EDGE)
        GroupBoxCurrentItemDetail.Height = Me.DisplayRectangle.Height - 2 * MARGIN_TO_EDGE

    End Sub

    Private Sub GroupBoxCurrentItemDetail_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxCurrentItemDetail.Resize
        UserControlWebLogEntryDetail1.Location = New Point(MARGIN_TO_EDGE, MARGIN_TO_EDGE)
        ' 40 is twice MARGIN_TO_EDGE, so the control leaves the same gap on its right and bottom
        ' as its location leaves on the left and top.
        UserControlWebLogEntryDetail1.Width = GroupBoxCurrentItemDetail.Width - 40
        UserControlWebLogEntryDetail1.Height = GroupBoxCurrentItemDetail.Height - 40
    End Sub

    Private Sub GroupBoxSearchResults_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBoxSearchResults.Resize
        ButtonCollapseAll.Location = New Point(MARGIN_TO_EDGE, MARGIN_TO_EDGE)
        ButtonExpandAll.Location = New Point(ButtonCollapseAll.Location.X + ButtonCollapseAll.Width + MARGIN_TO_EDGE, _
                                             MARGIN_TO_EDGE)
        ' Right-aligns the criteria button, 40 pixels in from the group box's right edge, on the
        ' same row as the expand and collapse buttons.
        ButtonShowCriteria.Location = New Point(GroupBoxSearchResults.Width - 40 - ButtonShowCriteria.Width, _
                                                MARGIN_TO_EDGE)
        'Tree view
        TreeViewSearchResults.Location = New Point(MARGIN_TO_EDGE, _
                                                    MARGIN_TO_EDGE + ButtonCollapseAll.Location.Y + ButtonCollapseAll.Height)
        TreeViewSearchResults.Width = GroupBoxSearchResults.Width - 40
        ' The tree's top is 40 pixels plus the button height, so its height fills the space down
        ' to a 20-pixel bottom margin.
        TreeViewSearchResults.Height = GroupBoxSearchResults.Height - TreeViewSearchResults.Location.Y - MARGIN_TO_EDGE
    End Sub

    Private Sub ButtonExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExpandAll.Click
        TreeViewSearchResults.ExpandAll()
    End Sub

    Private Sub ButtonCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCollapseAll.Click
        TreeViewSearchResults.CollapseAll()
    End Sub

    Private Sub ButtonShowCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowCriteria.Click
        ShowSearchCriteria()
    End Sub

    Private Sub ShowSearchCriteria()

        Dim SearchCriteriaForm As New FormShowSearchCriteria
        ' The dialog is shown modally, so it is disposed only after the user closes it.
        SearchCriteriaForm.SearchCriteria = _searchCriteria
        SearchCriteriaForm.ShowDialog(Me)
        SearchCriteriaForm.Dispose()

    End Sub

#End Region

End Class
