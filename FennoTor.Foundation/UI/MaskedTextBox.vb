Namespace Windows.Forms.UserControls

    ''' <summary>
    ''' A masked text box (backed by the framework's) whose Mask marks each character to be typed with
    ''' &amp; or ! (any character) between literal characters, e.g. "&amp;!!!!-!!!!!" for two groups of five;
    ''' CharacterCasing turns what is typed to upper or lower case. Text gives the characters typed and
    ''' the literals, without the prompt characters.
    ''' </summary>
    Public Class MaskedTextBox
        Inherits Global.System.Windows.Forms.MaskedTextBox

        Private _mask As String = String.Empty
        Private _characterCasing As CharacterCasing = CharacterCasing.Normal

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Shadows Property Mask() As String
            Get
                Return _mask
            End Get
            Set(ByVal value As String)
                _mask = If(value, String.Empty)
                ApplyMask()
            End Set
        End Property

        Public Property CharacterCasing() As CharacterCasing
            Get
                Return _characterCasing
            End Get
            Set(ByVal value As CharacterCasing)
                _characterCasing = value
                ApplyMask()
            End Set
        End Property

        ''' <summary>
        ''' The framework's mask: literals escaped, ! and &amp; as its required character, the casing in front.
        ''' </summary>
        Private Sub ApplyMask()
            Dim frameworkMask As New System.Text.StringBuilder
            If _mask.Length > 0 Then
                Select Case _characterCasing
                    Case CharacterCasing.Upper
                        frameworkMask.Append(">"c)
                    Case CharacterCasing.Lower
                        frameworkMask.Append("<"c)
                End Select
            End If
            For Each c As Char In _mask
                If c = "&"c OrElse c = "!"c Then
                    frameworkMask.Append("&"c)
                Else
                    frameworkMask.Append("\"c).Append(c)
                End If
            Next
            MyBase.Mask = frameworkMask.ToString()
        End Sub

    End Class

End Namespace
