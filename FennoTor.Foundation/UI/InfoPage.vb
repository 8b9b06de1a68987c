Namespace UI.Forms.UserControls

    ''' <summary>
    ''' The face of a wizard's welcome or information page: a picture down the left side, a title and a
    ''' text beside it.
    ''' </summary>
    Public Class InfoPage
        Inherits UserControl

        Private ReadOnly _picture As New PictureBox
        Private ReadOnly _title As New Label
        Private ReadOnly _text As New Label

        Public Sub New()
            ' Docked left, the picture fills the full height at 164 pixels wide, and StretchImage
            ' scales the image to that box without keeping its proportions.
            _picture.Dock = DockStyle.Left
            _picture.Width = 164
            _picture.SizeMode = PictureBoxSizeMode.StretchImage

            _title.Font = New Font("Tahoma", 12.0!, FontStyle.Bold)
            _title.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

            _text.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            ' Size is set before the bounds because they are computed from it: at 300 by 200 the
            ' title spans x 176 to 288, y 16 to 64, and the text x 176 to 288, y 76 to 188,
            ' leaving 12-pixel gaps from the picture and the edges, which the anchors keep on
            ' resize.
            Size = New Size(300, 200)
            _title.SetBounds(176, 16, Width - 188, 48)
            _text.SetBounds(176, 76, Width - 188, Height - 88)
            Controls.AddRange(New Control() {_title, _text, _picture})
        End Sub

        ''' <summary>
        ''' The three properties only pass values through to the child controls.
        ''' </summary>
        Public Property Image() As Image
            Get
                Return _picture.Image
            End Get
            Set(ByVal value As Image)
                _picture.Image = value
            End Set
        End Property

        Public Property PageTitle() As String
            Get
                Return _title.Text
            End Get
            Set(ByVal value As String)
                _title.Text = value
            End Set
        End Property

        Public Property PageText() As String
            Get
                Return _text.Text
            End Get
            Set(ByVal value As String)
                _text.Text = value
            End Set
        End Property

    End Class

End Namespace
