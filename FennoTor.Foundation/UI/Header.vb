Namespace UI.Forms.UserControls

    ''' <summary>
    ''' The band at the top of a wizard page: a bold title, a description under it and a picture on the right.
    ''' </summary>
    Public Class Header
        Inherits UserControl

        Private ReadOnly _picture As New PictureBox
        Private ReadOnly _title As New Label
        Private ReadOnly _description As New Label

        ''' <summary>
        ''' Size is set first because the child bounds below are computed from Width and Height: at
        ''' 300 by 64 the picture sits at x 244 to 292, the title at x 8 to 236 and the description
        ''' at x 20 to 236, y 24 to 62, leaving an 8-pixel gap before the picture.
        ''' </summary>
        Public Sub New()
            Size = New Size(300, 64)

            _picture.SetBounds(Width - 56, 4, 48, 48)
            ' The anchors keep those margins on resize: the picture follows the right edge while
            ' the title and description stretch with the control.
            _picture.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            _picture.SizeMode = PictureBoxSizeMode.Zoom

            _title.Font = New Font("Tahoma", 8.25!, FontStyle.Bold)
            _title.SetBounds(8, 6, Width - 72, 16)
            _title.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

            _description.SetBounds(20, 24, Width - 84, Height - 26)
            _description.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            Controls.AddRange(New Control() {_title, _description, _picture})
        End Sub

        ''' <summary>
        ''' Image, Title and Description store nothing themselves; they read and write the child
        ''' controls.
        ''' </summary>
        Public Property Image() As Image
            Get
                Return _picture.Image
            End Get
            Set(ByVal value As Image)
                _picture.Image = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return _title.Text
            End Get
            Set(ByVal value As String)
                _title.Text = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return _description.Text
            End Get
            Set(ByVal value As String)
                _description.Text = value
            End Set
        End Property

    End Class

End Namespace
