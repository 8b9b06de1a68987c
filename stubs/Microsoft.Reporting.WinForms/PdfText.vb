' Stand-in for Microsoft.Reporting.WinForms (Report Viewer for Windows Forms): the PDF output of LocalReport.Render.
' Not a renderer: a minimal PDF 1.4 writer that lists text lines in Helvetica, 64 lines a page.

Friend Module PdfText
    Private Const LinesPerPage As Integer = 64
    Private Const CharsPerLine As Integer = 110

    Public Function Write(ByVal lines As IList(Of String)) As Byte()
        Dim pageLines As New List(Of String)
        For Each line As String In lines
            Do
                pageLines.Add(line.Substring(0, Math.Min(line.Length, CharsPerLine)))
                line = line.Substring(Math.Min(line.Length, CharsPerLine))
            Loop While line.Length > 0
        Next
        Dim pageCount As Integer = Math.Max(1, CInt(Math.Ceiling(pageLines.Count / LinesPerPage)))

        ' Objects: 1 catalog, 2 page tree, 3 font, then a page and its content stream for each page.
        Dim objects As New List(Of String)
        Dim kids As New List(Of String)
        For page As Integer = 0 To pageCount - 1
            kids.Add((4 + 2 * page) & " 0 R")
        Next
        objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
        objects.Add("<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & pageCount & " >>")
        objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
        For page As Integer = 0 To pageCount - 1
            Dim content As New StringBuilder("BT /F1 9 Tf 11 TL 40 752 Td" & vbLf)
            For Each line As String In pageLines.Skip(page * LinesPerPage).Take(LinesPerPage)
                content.Append("(" & Escape(line) & ") Tj T*" & vbLf)
            Next
            content.Append("ET")
            objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * page) & " 0 R >>")
            objects.Add("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
        Next

        ' Only ASCII is written, so a character offset is a byte offset.
        Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
        Dim offsets As New List(Of Integer)
        For index As Integer = 0 To objects.Count - 1
            offsets.Add(pdf.Length)
            pdf.Append((index + 1) & " 0 obj" & vbLf & objects(index) & vbLf & "endobj" & vbLf)
        Next
        Dim xref As Integer = pdf.Length
        pdf.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each offset As Integer In offsets
            pdf.Append(offset.ToString("D10") & " 00000 n " & vbLf)
        Next
        pdf.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return Encoding.ASCII.GetBytes(pdf.ToString())
    End Function

    ''' <summary>Escapes a PDF string; characters outside printable ASCII become '?'.</summary>
    Private Function Escape(ByVal text As String) As String
        Dim escaped As New StringBuilder
        For Each c As Char In text
            If c = "\"c OrElse c = "("c OrElse c = ")"c Then
                escaped.Append("\"c).Append(c)
            ElseIf AscW(c) < 32 OrElse AscW(c) > 126 Then
                escaped.Append("?"c)
            Else
                escaped.Append(c)
            End If
        Next
        Return escaped.ToString()
    End Function
End Module
