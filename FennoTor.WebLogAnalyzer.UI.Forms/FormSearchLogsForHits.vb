' Collects what kind of log search to run and the criteria for it. Three radio buttons are folded
' into one LogSearchType value by SaveSearchFor, which runs whenever a button changes and after
' the SearchFor setter. The criteria are passed through to the embedded criteria editor control
' and read back from it, and the save checkbox is exposed as SaveCriteria.
Imports FennoTor.WebLogAnalyzer.Types.Enumerations
Imports FennoTor.WebLogAnalyzer.Types
Public Class FormSearchLogsForHits
    Private _searchCriteria As New ConditionSet
    Private _searchFor As LogSearchType = LogSearchType.NotSet

   
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        'Just close the form
        Me.Close()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button being cleared and the one being checked, so a
    ''' switch runs SaveSearchFor twice; both runs read all three buttons and give the same result.
    ''' </summary>
    Private Sub RadioButtonSearchForHits_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonSearchForHits.CheckedChanged
        Call SaveSearchFor()
    End Sub

    Private Sub RadioButtonSearchForTransaction_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSearchForTransaction.CheckedChanged
        Call SaveSearchFor()
    End Sub

    Private Sub RadioButtonSearchForSession_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSearchForSession.CheckedChanged
        Call SaveSearchFor()
    End Sub

    Public Property SearchFor() As LogSearchType
        Get
            Return _searchFor
        End Get
        Set(ByVal Value As LogSearchType)
            ' The value written here is only temporary, because SaveSearchFor below overwrites it
            ' from whichever button ends up checked.
            _searchFor = LogSearchType.Hits

            Select Case Value
                Case Is = LogSearchType.Hits
                    Me.RadioButtonSearchForHits.Checked = True

                Case Is = LogSearchType.Transactions
                    Me.RadioButtonSearchForTransaction.Checked = True

                Case Is = LogSearchType.Sessions
                    Me.RadioButtonSearchForSession.Checked = True

                ' NotSet or any other value falls back to the Hits button, so reading SearchFor
                ' afterwards returns Hits, never NotSet.
                Case Else
                    'Just in case it isn't set, keep it from dieing on the UI
                    Me.RadioButtonSearchForHits.Checked = True

            End Select

            ' Needed because setting Checked on a button that is already checked raises no
            ' CheckedChanged event.
            Call SaveSearchFor()


        End Set
    End Property

    Public Property SearchCriteria() As ConditionSet
        Get
            ' Reads from the editor control, not from _searchCriteria, so edits made in the form
            ' are returned.
            Return Me.UserControlEditSearchCriteria1.SearchCriteria()

        End Get
        Set(ByVal Value As ConditionSet)
            _searchCriteria = Value
            Me.UserControlEditSearchCriteria1.SearchCriteria = Value

        End Set
    End Property

    Public Property SaveCriteria() As Boolean
        Get
            Return CheckBoxSaveCriteria.Checked

        End Get
        Set(ByVal value As Boolean)
            CheckBoxSaveCriteria.Checked = value

        End Set
    End Property

    Private Sub FormSearchLogsForHits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Public Sub SetUpFormControls()

        Me.UserControlEditSearchCriteria1.SetUpFormControls()

    End Sub

    ''' <summary>
    ''' Hits is tested first; NotSet results only when no button is checked.
    ''' </summary>
    Private Sub SaveSearchFor()
        'Saves the Search for Radio Buttons into a single property.
        If Me.RadioButtonSearchForHits.Checked = True Then
            _searchFor = LogSearchType.Hits

        ElseIf Me.RadioButtonSearchForTransaction.Checked = True Then
            _searchFor = LogSearchType.Transactions

        ElseIf Me.RadioButtonSearchForSession.Checked = True Then
            _searchFor = LogSearchType.Sessions

        Else
            _searchFor = LogSearchType.NotSet

        End If

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
