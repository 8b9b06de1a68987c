''' <summary>
''' Modal dialog that lets the user choose how to handle a log-file problem. The constructor takes
''' the offered actions, shows and centres one to four buttons, and labels them. A click maps the
''' button's text back to an action, sets an OK result and closes. The caller then reads
''' SelectedAction.
''' </summary>
Public Class FormExceptionDialog

  ''' <summary>
  ''' Holds the enum's default value until a Skip or Abort button is clicked.
  ''' </summary>
  Private _selectedAction As Types.Events.LogFileEvents.AvailableActions
  Private Const ACTION_SKIP As String = "Skip"
  Private Const ACTION_ABORT As String = "Abort"

  ReadOnly Property SelectedAction() As Types.Events.LogFileEvents.AvailableActions
    Get
      Return _selectedAction
    End Get
  End Property

  Sub New(ByVal ParamArray Buttons() As Types.Events.LogFileEvents.AvailableActions)

    Dim PreviousButton As Button
    Dim ButtonsGroupBorderLeft As Integer
    Dim ButtonsGroupBorderLeftOffset As Integer
    Dim ButtonCount As Integer


    ' This call is required by the designer.
    Me.InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

    ButtonCount = Buttons.GetLength(0)

    ' This is the total width of the visible group: n buttons of Button1's width with 10-pixel
    ' gaps. For example, 3 buttons 75 wide give 225 + 20 = 245; on a 400-wide form the offset is
    ' (400 - 245) / 2 = 77.5, and assigning it to an Integer rounds it to 78.
    ButtonsGroupBorderLeft = (ButtonCount * Button1.Width) + ((ButtonCount - 1) * 10)
    ButtonsGroupBorderLeftOffset = (Me.Width - ButtonsGroupBorderLeft) / 2

    ' An empty array gives -1 and more than four gives 4 or above; both reach Case Else and throw
    ' after the form is already initialised.
    Select Case ButtonCount - 1

      Case 0

        Button1.Visible = True
        Button1.Left = ButtonsGroupBorderLeftOffset
        Button2.Visible = False
        Button3.Visible = False
        Button4.Visible = False

      Case 1

        Button1.Visible = True
        Button2.Visible = True
        Button3.Visible = False
        Button4.Visible = False

        Button1.Left = ButtonsGroupBorderLeftOffset
        Button2.Left = Button1.Right + 10

      Case 2

        Button1.Visible = True
        Button2.Visible = True
        Button3.Visible = True
        Button4.Visible = False

        Button1.Left = ButtonsGroupBorderLeftOffset
        Button2.Left = Button1.Right + 10
        Button3.Left = Button2.Right + 10

      Case 3

        Button1.Visible = True
        Button2.Visible = True
        Button3.Visible = True
        Button4.Visible = True

        Button1.Left = ButtonsGroupBorderLeftOffset
        Button2.Left = Button1.Right + 10
        Button3.Left = Button2.Right + 10
        Button4.Left = Button3.Right + 10

      Case Else

        Throw New System.Exception("FormExceptionDialog.New(): Between 1 and 4 buttons required.")

    End Select

    ' Labels follow a fixed precedence, Ignore then Abort, not the order of Buttons. Passing
    ' (Abort, Ignore) still makes Button1 Skip and Button2 Abort.
    PreviousButton = Me.Button1

    If Array.IndexOf(Buttons, Types.Events.LogFileEvents.AvailableActions.Ignore) > -1 Then

      PreviousButton.Text = ACTION_SKIP
      PreviousButton = GetNextButton(PreviousButton)

    End If

    If Array.IndexOf(Buttons, Types.Events.LogFileEvents.AvailableActions.Abort) > -1 Then

      PreviousButton.Text = ACTION_ABORT
      PreviousButton = GetNextButton(PreviousButton)

    End If


  End Sub

  ''' <summary>
  ''' Walks the buttons by control Name. Nothing yields Button1, and Button4 or an unknown name
  ''' returns the same button, so the chain never goes past Button4.
  ''' </summary>
  Private Function GetNextButton(ByVal CurrentButton As Button) As Button

    If CurrentButton Is Nothing Then

      Return Button1

    End If

    Select Case CurrentButton.Name

      Case "Button1"

        Return Button2

      Case "Button2"

        Return Button3

      Case "Button3"

        Return Button4

      Case Else

        Return CurrentButton

    End Select

  End Function

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    ProcessButtonClick(Button1.Text)

  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    ProcessButtonClick(Button2.Text)

  End Sub

  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    ProcessButtonClick(Button3.Text)

  End Sub

  Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    ProcessButtonClick(Button4.Text)

  End Sub

  ''' <summary>
  ''' Text that matches neither constant leaves the action and DialogResult unchanged, but the
  ''' dialog still closes.
  ''' </summary>
  Private Sub ProcessButtonClick(ByVal ButtonText As String)

    Select Case ButtonText

      Case ACTION_SKIP

        Me._selectedAction = Types.Events.LogFileEvents.AvailableActions.Ignore
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

      Case ACTION_ABORT

        Me._selectedAction = Types.Events.LogFileEvents.AvailableActions.Abort
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Select

    Me.Close()

  End Sub

End Class
