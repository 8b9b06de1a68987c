Namespace UI.Forms.UserControls

    ''' <summary>
    ''' A wizard: its Pages are shown one at a time, in order, above its own Back, Next and Cancel
    ''' buttons. Next leaves the page (WizardPage.CloseFromNext may keep it or pick another page) and
    ''' shows the next one; on a finish page it reads Finish and closes the form with OK. Back shows
    ''' the page before. Cancel raises CloseFromCancel and closes the form with Cancel unless a handler
    ''' sets e.Cancel.
    ''' </summary>
    Public Class Wizard
        Inherits UserControl

        Private ReadOnly _pages As New List(Of WizardPage)
        Private _page As WizardPage
        Private WithEvents _buttonBack As New Button
        Private WithEvents _buttonNext As New Button
        Private WithEvents _buttonCancel As New Button
        Private ReadOnly _buttonPanel As New Panel

        Public Event CloseFromCancel(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Public Sub New()
            Dim line As New Label
            line.BorderStyle = BorderStyle.Fixed3D
            line.SetBounds(0, 0, 10, 2)
            line.Dock = DockStyle.Top

            _buttonCancel.Text = "Cancel"
            _buttonNext.Text = "&Next >"
            _buttonBack.Text = "< &Back"
            For Each b As Button In New Button() {_buttonCancel, _buttonNext, _buttonBack}
                b.Size = New Size(75, 23)
                b.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
                _buttonPanel.Controls.Add(b)
            Next

            _buttonPanel.Height = 48
            _buttonPanel.Dock = DockStyle.Bottom
            _buttonPanel.Controls.Add(line)
            Controls.Add(_buttonPanel)
            LayoutButtons()
        End Sub

        Public ReadOnly Property Pages() As List(Of WizardPage)
            Get
                Return _pages
            End Get
        End Property

        Public Property NextEnabled() As Boolean
            Get
                Return _buttonNext.Enabled
            End Get
            Set(ByVal value As Boolean)
                _buttonNext.Enabled = value
            End Set
        End Property

        Public Property BackEnabled() As Boolean
            Get
                Return _buttonBack.Enabled
            End Get
            Set(ByVal value As Boolean)
                _buttonBack.Enabled = value
            End Set
        End Property

        ''' <summary>
        ''' Leaves the current page for the next one, or finishes the wizard on a finish (or the last) page.
        ''' </summary>
        Public Sub [Next]()
            Dim current As WizardPage = CurrentPage()
            If current Is Nothing Then Return

            Dim index As Integer = _pages.IndexOf(current)
            If current.IsFinishPage OrElse index = _pages.Count - 1 Then
                CloseForm(DialogResult.OK)
                Return
            End If

            Dim e As New PageEventArgs(_pages(index + 1))
            current.OnCloseFromNext(e)
            If e.Page IsNot Nothing AndAlso e.Page IsNot current Then
                ShowPage(e.Page)
                e.Page.OnShowFromNext()
            End If
        End Sub

        ''' <summary>
        ''' Goes back to the page before the current one.
        ''' </summary>
        Public Sub Back()
            Dim index As Integer = _pages.IndexOf(CurrentPage())
            If index <= 0 Then Return

            Dim page As WizardPage = _pages(index - 1)
            ShowPage(page)
            page.OnShowFromBack()
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            If _page Is Nothing AndAlso _pages.Count > 0 Then
                ShowPage(_pages(0))
                _pages(0).OnShowFromNext()
            End If
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            ' The button panel docks first, so pages docked to Fill take the space above it.
            If e.Control IsNot _buttonPanel Then _buttonPanel.SendToBack()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            LayoutButtons()
        End Sub

        Private Sub LayoutButtons()
            Dim x As Integer = _buttonPanel.ClientSize.Width - 8
            For Each b As Button In New Button() {_buttonCancel, _buttonNext, _buttonBack}
                x -= b.Width
                b.Location = New Point(x, (_buttonPanel.ClientSize.Height - b.Height) \ 2 + 1)
                x -= If(b Is _buttonCancel, 12, 4)
            Next
        End Sub

        ''' <summary>
        ''' The page on show; before the wizard is loaded, the first page.
        ''' </summary>
        Private Function CurrentPage() As WizardPage
            If _page Is Nothing AndAlso _pages.Count > 0 Then ShowPage(_pages(0))
            Return _page
        End Function

        Private Sub ShowPage(ByVal page As WizardPage)
            If page.Parent IsNot Me Then Controls.Add(page)
            _page = page
            For Each p As WizardPage In _pages
                p.Visible = p Is page
            Next
            page.BringToFront()

            BackEnabled = _pages.IndexOf(page) > 0
            NextEnabled = True
            _buttonNext.Text = If(page.IsFinishPage, "&Finish", "&Next >")
        End Sub

        Private Sub CloseForm(ByVal result As DialogResult)
            Dim form As Form = FindForm()
            If form IsNot Nothing Then
                form.DialogResult = result
                form.Close()
            End If
        End Sub

        Private Sub _buttonNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _buttonNext.Click
            [Next]()
        End Sub

        Private Sub _buttonBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _buttonBack.Click
            Back()
        End Sub

        Private Sub _buttonCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _buttonCancel.Click
            Dim args As New System.ComponentModel.CancelEventArgs
            RaiseEvent CloseFromCancel(Me, args)
            If Not args.Cancel Then CloseForm(DialogResult.Cancel)
        End Sub

    End Class

End Namespace
