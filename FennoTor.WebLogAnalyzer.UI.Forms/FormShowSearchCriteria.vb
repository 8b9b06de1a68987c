''' <summary>
''' Read-only dialog that displays a condition set. Assigning SearchCriteria stores the set and
''' immediately pushes it into the embedded criteria viewer, locking that viewer against edits; OK
''' only closes the form.
''' </summary>
Public Class FormShowSearchCriteria
    Private _searchCriteria As Types.ConditionSet
    Public Property SearchCriteria() As Types.ConditionSet
        Get
            Return Me._searchCriteria
        End Get
        Set(ByVal Value As Types.ConditionSet)
            Me._searchCriteria = Value
            SetSearchCriteriaInListView(Me._searchCriteria)

        End Set
    End Property
    Private Sub SetSearchCriteriaInListView(ByVal Criteria As Types.ConditionSet)
        Me.UserControlViewSearchCriteria1.SetSearchCriteria(Criteria)
        Me.UserControlViewSearchCriteria1.IsReadOnly = True
    End Sub
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.Close()

    End Sub
End Class
