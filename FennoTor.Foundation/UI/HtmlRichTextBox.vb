Namespace Windows.UI.Forms.UserControls

    ''' <summary>
    ''' A RichTextBox that can be handed a piece of HTML: AddHTML shows its text without the tags, with
    ''' paragraphs (p, div, headings) as blank lines and br and li as line breaks.
    ''' </summary>
    Public Class HtmlRichTextBox
        Inherits RichTextBox

        Public Sub AddHTML(ByVal Html As String)
            If String.IsNullOrEmpty(Html) Then Return

            Dim text As String = Regex.Replace(Html, "\s+", " ")
            text = Regex.Replace(text, "<br\s*/?>|<li\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
            text = Regex.Replace(text, "</?(p|div|h[1-6])\b[^>]*>", vbLf & vbLf, RegexOptions.IgnoreCase)
            text = Regex.Replace(text, "<[^>]*>", String.Empty)
            text = System.Net.WebUtility.HtmlDecode(text)
            text = Regex.Replace(text, " *\n *", vbLf)
            text = Regex.Replace(text, "\n{3,}", vbLf & vbLf)

            AppendText(text.Trim(" "c, ControlChars.Lf))
        End Sub

    End Class

End Namespace
