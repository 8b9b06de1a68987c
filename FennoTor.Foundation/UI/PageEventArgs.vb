Namespace UI.Forms.UserControls

    ''' <summary>
    ''' Passed to WizardPage.CloseFromNext: Page is the page the wizard goes to next. A handler that
    ''' sets it to the page being left keeps the wizard there; any other page is shown instead.
    ''' </summary>
    Public Class PageEventArgs
        Inherits EventArgs

        Private _page As WizardPage

        Public Sub New(ByVal Page As WizardPage)
            _page = Page
        End Sub

        Public Property Page() As WizardPage
            Get
                Return _page
            End Get
            Set(ByVal value As WizardPage)
                _page = value
            End Set
        End Property

    End Class

End Namespace
