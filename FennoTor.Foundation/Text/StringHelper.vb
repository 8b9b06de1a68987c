Namespace Text

    Public Class StringHelper

        ''' <summary>
        ''' Splits Text at each Delimiter that stands outside a quoted part, so a quoted part stays
        ''' in one field even when it holds delimiters. For example, with a space delimiter and a
        ''' double-quote, 1 "a b" 2 gives three fields.
        ''' KeepQuotes: True leaves the quote characters in the fields, False removes them.
        ''' MergeDelimiters: True treats repeated delimiters as one, so no empty field is made
        ''' between them (an empty quoted part still gives an empty field).
        ''' </summary>
        Public Shared Function Split(ByVal Text As String, ByVal Delimiter As String, ByVal Quote As String, _
                                     ByVal KeepQuotes As Boolean, ByVal MergeDelimiters As Boolean) As String()
            Dim fields As New List(Of String)
            Dim field As New System.Text.StringBuilder
            Dim inQuotes As Boolean = False
            Dim quoted As Boolean = False
            Dim i As Integer = 0

            Do While i < Text.Length
                If Quote.Length > 0 AndAlso String.CompareOrdinal(Text, i, Quote, 0, Quote.Length) = 0 Then
                    inQuotes = Not inQuotes
                    quoted = True
                    If KeepQuotes Then field.Append(Quote)
                    i += Quote.Length
                ElseIf Not inQuotes AndAlso String.CompareOrdinal(Text, i, Delimiter, 0, Delimiter.Length) = 0 Then
                    If Not (MergeDelimiters AndAlso field.Length = 0 AndAlso Not quoted) Then fields.Add(field.ToString)
                    field.Length = 0
                    quoted = False
                    i += Delimiter.Length
                Else
                    field.Append(Text(i))
                    i += 1
                End If
            Loop

            If Not (MergeDelimiters AndAlso field.Length = 0 AndAlso Not quoted) Then fields.Add(field.ToString)

            Return fields.ToArray
        End Function

        ''' <summary>
        ''' Compares Text with a wildcard Pattern over the whole text: * stands for any run of
        ''' characters (also none) and ? for one character. For example, *.aspx matches
        ''' /shop/default.aspx but not /default.aspx.bak.
        ''' </summary>
        Public Shared Function WildStrCmp(ByVal Pattern As String, ByVal Text As String, ByVal IgnoreCase As Boolean) As Boolean
            If IgnoreCase Then
                Pattern = Pattern.ToLowerInvariant
                Text = Text.ToLowerInvariant
            End If

            Dim p As Integer = 0
            Dim t As Integer = 0
            Dim starP As Integer = -1
            Dim starT As Integer = 0

            Do While t < Text.Length
                If p < Pattern.Length AndAlso Pattern(p) = "*"c Then
                    ' Remember the star, and first let it stand for no character.
                    starP = p
                    starT = t
                    p += 1
                ElseIf p < Pattern.Length AndAlso (Pattern(p) = "?"c OrElse Pattern(p) = Text(t)) Then
                    p += 1
                    t += 1
                ElseIf starP >= 0 Then
                    ' Let the last star take one more character and try again from there.
                    starT += 1
                    t = starT
                    p = starP + 1
                Else
                    Return False
                End If
            Loop

            Do While p < Pattern.Length AndAlso Pattern(p) = "*"c
                p += 1
            Loop

            Return p = Pattern.Length
        End Function

    End Class

End Namespace
