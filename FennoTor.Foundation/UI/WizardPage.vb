Namespace UI.Forms.UserControls

    ''' <summary>
    ''' One page of a Wizard. The wizard raises ShowFromNext or ShowFromBack after it has shown the page
    ''' (reached by Next or by Back), and CloseFromNext before it leaves the page through Next.
    ''' </summary>
    Public Class WizardPage
        Inherits UserControl

        Private _isFinishPage As Boolean = False

        Public Event ShowFromNext(ByVal sender As Object, ByVal e As EventArgs)
        Public Event ShowFromBack(ByVal sender As Object, ByVal e As EventArgs)
        Public Event CloseFromNext(ByVal sender As Object, ByVal e As PageEventArgs)

        ''' <summary>
        ''' On a finish page the wizard's Next button reads Finish and closes the form with OK.
        ''' </summary>
        Public Property IsFinishPage() As Boolean
            Get
                Return _isFinishPage
            End Get
            Set(ByVal value As Boolean)
                _isFinishPage = value
            End Set
        End Property

        Friend Sub OnShowFromNext()
            RaiseEvent ShowFromNext(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnShowFromBack()
            RaiseEvent ShowFromBack(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnCloseFromNext(ByVal e As PageEventArgs)
            RaiseEvent CloseFromNext(Me, e)
        End Sub

    End Class

End Namespace
