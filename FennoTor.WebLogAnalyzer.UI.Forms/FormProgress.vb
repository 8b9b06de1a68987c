#Region "Imports directives"

Imports FennoTor.WebLogAnalyzer.Types.Events
Imports FennoTor.WebLogAnalyzer.Business

#End Region

Public Class FormProgress

#Region "Fields"

    Private _timeStarted As DateTime
    ''' <summary>
    ''' Off by default, so the time labels keep their designer text until ShowTime is set.
    ''' </summary>
    Private _showTime As Boolean = False

#End Region

#Region "Constructors/Destructors"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        'add an event handler for the event when a progress event is raised
        AddHandler ProgressEvents.ProgressReported, AddressOf Me.HandleProgressReported

        ' Elapsed time is measured from construction, not from the first progress report.
        Me._timeStarted = DateTime.Now

    End Sub

#End Region

#Region "Properties"

    Public Property ShowTime() As Boolean
        Get
            Return _showTime
        End Get
        Set(ByVal value As Boolean)
            _showTime = value
        End Set
    End Property

#End Region

#Region "Methods"

#Region "HandleProgressReported"

    ''' <summary>
    ''' handles the progress event, setting 
    ''' progress indicators to the current progress of the worker
    ''' </summary>
    ''' <param name="Action"></param>
    ''' <param name="PercentComplete"></param>
    ''' <remarks></remarks>
    Private Sub HandleProgressReported(ByVal Action As String, ByVal PercentComplete As Double)

        'change the progress meter value to match the percentage complete passed in
        Me.ProgressBar1.Value = CInt(PercentComplete)

        'update the label text with the action passed
        Me.Label1.Text = Action

        ' allow windows to process pending events, so the progress bar actually updates
        Application.DoEvents()

        If Me._showTime Then
            'estimate time left
            Me.UpdateTime(PercentComplete)
        End If


    End Sub

#End Region

    Private Sub ShowHideTimeIndicators(ByVal Show As Boolean)

        Me.LabelEstimatedTimeRemaining.Visible = Show
        Me.LabelTimeElapsed.Visible = Show
        Me.LabelTotalEstimatedTime.Visible = Show

    End Sub

    ''' <summary>
    ''' Calculates estimated time and updates the time labels
    ''' </summary>
    ''' <param name="CurrentPercentComplete"></param>
    ''' <remarks></remarks>
    Private Sub UpdateTime(ByVal CurrentPercentComplete As Double)
        Dim max As Double = Me.ProgressBar1.Maximum
        Dim min As Double = Me.ProgressBar1.Minimum

        ' ProgressBar.Minimum cannot be negative, so max > min also keeps max above zero for the
        ' division below. Values outside the bar's range leave the labels as they are.
        If (max > min) _
            AndAlso (max >= CurrentPercentComplete) _
            AndAlso (min <= CurrentPercentComplete) Then

            ' Reads the bar's Maximum as 100 percent. With max 100, 25 percent done and 30 s
            ' elapsed, progress is 0.25, the total is 120 s and 90 s remain.
            Dim progress As Double = CurrentPercentComplete / max
            Dim now As DateTime = DateTime.Now
            Dim timeElapsed As TimeSpan = now - Me._timeStarted
            ' MinValue marks an estimate that has not been computed yet.
            Dim totalEstimatedTime As TimeSpan = TimeSpan.MinValue
            Dim estimatedTimeRemaining As TimeSpan = TimeSpan.MinValue

            ' At zero progress no rate is known, so the total shows as unavailable.
            If progress > 0 Then
                ' CInt rounds the total to whole seconds.
                totalEstimatedTime = New TimeSpan(0, 0, CInt(timeElapsed.TotalSeconds / progress))
                estimatedTimeRemaining = totalEstimatedTime.Subtract(timeElapsed)
            End If

            If (totalEstimatedTime <> TimeSpan.MinValue) Then
                Me.LabelTotalEstimatedTime.Text = String.Format("Total Estimated Time: {0}", _
                                                                GeneralHelper.FormatTimeSpan(totalEstimatedTime))

            Else
                Me.LabelTotalEstimatedTime.Text = "Total Estimated Time: Unavailable"
            End If

            ' Rounding the total can leave it just below the elapsed time, so the remaining time
            ' is clamped to zero.
            If (estimatedTimeRemaining <> TimeSpan.MinValue) AndAlso (estimatedTimeRemaining.TotalSeconds < 0) Then
                estimatedTimeRemaining = New TimeSpan(0)
            End If

            Me.LabelTimeElapsed.Text = String.Format("Total Elapsed Time: {0}", GeneralHelper.FormatTimeSpan(timeElapsed))

            If (estimatedTimeRemaining <> System.TimeSpan.MinValue) Then
                Me.LabelEstimatedTimeRemaining.Text = String.Format("Estimated Remaining Time: {0}", GeneralHelper.FormatTimeSpan(estimatedTimeRemaining))
            Else
                Me.LabelEstimatedTimeRemaining.Text = "Estimated Remaining Time: Unavailable"
            End If
        End If
    End Sub

#End Region

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click

        ' Only a Yes answer closes the dialog and cancels the action.
        If MsgBox("Cancel current action?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()

            FormControlEvents.CancelCurrentAction()
        End If

    End Sub

    Private Sub FormProgress_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler ProgressEvents.ProgressReported, AddressOf Me.HandleProgressReported
    End Sub
End Class
