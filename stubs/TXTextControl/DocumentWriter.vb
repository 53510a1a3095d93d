' Stand-in for the commercial TXTextControl library: the document as HTML and as PDF.
Imports System.Text

Friend Module DocumentWriter
    ''' <summary>A plain page with one paragraph element a paragraph.</summary>
    Function ToHtml(ByVal text As String) As String
        Dim paragraphs = text.Split(ChrW(10)).Select(Function(line) "<p>" & Net.WebUtility.HtmlEncode(line) & "</p>")
        Return "<html><head><meta charset=""utf-8""></head><body>" & vbLf & String.Join(vbLf, paragraphs) & vbLf & "</body></html>"
    End Function

    ''' <summary>
    ''' Keeps line breaks, and ends a paragraph where a paragraph, heading, list item, div or table row
    ''' ends (once where blocks end together), ends a table cell that another follows with a tab, as
    ''' tables keep their cells; drops the other tags and decodes entities.
    ''' </summary>
    Function FromHtml(ByVal html As String) As String
        Dim text As String = RegularExpressions.Regex.Replace(html, "<(head|script|style)\b.*?</\1\s*>", "", RegularExpressions.RegexOptions.IgnoreCase Or RegularExpressions.RegexOptions.Singleline)
        text = RegularExpressions.Regex.Replace(text, "\s+", " ")
        text = RegularExpressions.Regex.Replace(text, "</t[dh]\s*>\s*(?=<t[dh][\s>])", vbTab, RegularExpressions.RegexOptions.IgnoreCase)
        text = RegularExpressions.Regex.Replace(text, "<br\b[^>]*>|(</(p|h[1-6]|li|div|tr)\s*>\s*)+", vbLf, RegularExpressions.RegexOptions.IgnoreCase)
        text = RegularExpressions.Regex.Replace(text, "<[^>]*>", "")
        text = RegularExpressions.Regex.Replace(text, " *\n *", vbLf)
        Return Net.WebUtility.HtmlDecode(text.Trim(" "c).TrimEnd(ChrW(10)))
    End Function

    ''' <summary>
    ''' A PDF in the standard Helvetica font with a line a paragraph, on letter pages within the
    ''' margins; a form feed starts a new page.
    ''' </summary>
    Function ToPdf(ByVal text As String, ByVal margins As PageMargins) As Byte()
        Const FontSize As Integer = 11, Leading As Integer = 14
        Dim top As Double = 792 - margins.Top * 0.72 - FontSize, bottom As Double = margins.Bottom * 0.72
        Dim pages As New List(Of StringBuilder)
        Dim y As Double = bottom - 1
        For Each paragraph As String In text.Split(ChrW(10))
            Dim pieces() As String = paragraph.Split(ControlChars.FormFeed)
            For i As Integer = 0 To pieces.Length - 1
                If i > 0 OrElse y < bottom Then
                    pages.Add(New StringBuilder)
                    y = top
                End If
                Dim line As New StringBuilder
                For Each c As Char In pieces(i)
                    If AscW(c) > 255 OrElse AscW(c) < 32 Then c = " "c
                    If c = "\"c OrElse c = "("c OrElse c = ")"c Then line.Append("\"c)
                    line.Append(c)
                Next
                pages.Last().AppendFormat(Globalization.CultureInfo.InvariantCulture, "BT /F1 {0} Tf {1:0.##} {2:0.##} Td ({3}) Tj ET" & vbLf, FontSize, margins.Left * 0.72, y, line)
                y -= Leading
            Next
        Next

        Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
        Dim offsets As New List(Of Integer)
        Dim addObject = Sub(body As String)
                            offsets.Add(pdf.Length)
                            pdf.Append(offsets.Count & " 0 obj" & vbLf & body & vbLf & "endobj" & vbLf)
                        End Sub
        Dim kids = Enumerable.Range(0, pages.Count).Select(Function(i) (4 + 2 * i) & " 0 R")
        addObject("<< /Type /Catalog /Pages 2 0 R >>")
        addObject("<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & pages.Count & " >>")
        addObject("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
        For i As Integer = 0 To pages.Count - 1
            addObject("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * i) & " 0 R >>")
            addObject("<< /Length " & pages(i).Length & " >>" & vbLf & "stream" & vbLf & pages(i).ToString() & "endstream")
        Next
        Dim xref As Integer = pdf.Length
        pdf.Append("xref" & vbLf & "0 " & (offsets.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each offset As Integer In offsets
            pdf.Append(offset.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        pdf.Append("trailer" & vbLf & "<< /Size " & (offsets.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return Encoding.GetEncoding(28591).GetBytes(pdf.ToString())
    End Function
End Module
