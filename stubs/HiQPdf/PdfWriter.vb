' Stand-in for the HiQPdf HTML-to-PDF converter: the plain text of an HTML page and a minimal,
' valid PDF file that shows that text and the page footer (PDF 1.4, standard font Helvetica,
' WinAnsi encoding).

Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Friend Module PdfWriter

    Private Const FontSize As Single = 10
    Private Const LineHeight As Single = 13
    ' Helvetica's mean character width is about half the font size.
    Private Const CharWidth As Single = FontSize * 0.5F

    ''' <summary>
    ''' The text of the page without markup: head, style and script parts dropped, block ends
    ''' and &lt;br&gt; as line breaks, entities decoded, spaces collapsed, blank lines at most one.
    ''' </summary>
    Function HtmlText(html As String) As List(Of String)
        Dim s As String = If(html, "")
        s = Regex.Replace(s, "<(head|style|script)\b.*?</\1\s*>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        s = Regex.Replace(s, "<br\s*/?>|</(p|div|tr|li|h[1-6]|table|ul|ol)\s*>", vbLf, RegexOptions.IgnoreCase)
        s = Regex.Replace(s, "</t[dh]\s*>", " ", RegexOptions.IgnoreCase)
        s = Regex.Replace(s, "<[^>]*>", "")
        s = WebUtility.HtmlDecode(s)
        Dim lines As New List(Of String)
        For Each raw As String In s.Replace(vbCr, "").Split(ChrW(10))
            Dim line As String = Regex.Replace(raw, "\s+", " ").Trim()
            If line = "" AndAlso (lines.Count = 0 OrElse lines(lines.Count - 1) = "") Then Continue For
            lines.Add(line)
        Next
        If lines.Count > 0 AndAlso lines(lines.Count - 1) = "" Then lines.RemoveAt(lines.Count - 1)
        Return lines
    End Function

    ''' <summary>The lines wrapped at word ends to the given number of characters.</summary>
    Private Function Wrapped(lines As List(Of String), maxChars As Integer) As List(Of String)
        Dim result As New List(Of String)
        For Each line As String In lines
            Dim rest As String = line
            Do While rest.Length > maxChars
                Dim cut As Integer = rest.LastIndexOf(" "c, maxChars)
                If cut <= 0 Then cut = maxChars
                result.Add(rest.Substring(0, cut).TrimEnd())
                rest = rest.Substring(cut).TrimStart()
            Loop
            result.Add(rest)
        Next
        Return result
    End Function

    ''' <summary>The bytes of a PDF that shows the lines, as many pages as they need (at least one).</summary>
    Function TextPdf(lines As List(Of String), doc As PdfDocumentControl) As Byte()
        Dim size As PdfPageSize = doc.PageSize
        Dim m As PdfMargins = doc.Margins
        Dim usableWidth As Single = Math.Max(CharWidth, size.Width - m.Left - m.Right)
        Dim footer As PdfDocumentFooter = doc.Footer
        Dim footerHeight As Single = If(footer.Enabled, footer.Height, 0)
        Dim usableHeight As Single = Math.Max(LineHeight, size.Height - m.Top - m.Bottom - footerHeight)
        Dim text As List(Of String) = Wrapped(lines, Math.Max(1, CInt(Math.Floor(usableWidth / CharWidth))))
        Dim linesPerPage As Integer = Math.Max(1, CInt(Math.Floor(usableHeight / LineHeight)))
        Dim pageCount As Integer = Math.Max(1, CInt(Math.Ceiling(text.Count / linesPerPage)))

        ' Objects: 1 catalog, 2 page tree, 3 font, then a page and its content per page.
        Dim objects As New List(Of String)
        Dim kids As New StringBuilder()
        For p As Integer = 0 To pageCount - 1
            kids.Append(If(p > 0, " ", "") & (4 + 2 * p) & " 0 R")
        Next
        objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
        objects.Add("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & pageCount & " >>")
        objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
        For p As Integer = 0 To pageCount - 1
            Dim content As New StringBuilder()
            content.Append("BT /F1 " & Num(FontSize) & " Tf " & Num(LineHeight) & " TL " & Num(m.Left) & " " & Num(size.Height - m.Top - FontSize) & " Td" & vbLf)
            For i As Integer = p * linesPerPage To Math.Min(text.Count, (p + 1) * linesPerPage) - 1
                content.Append("(" & PdfString(text(i)) & ") Tj T*" & vbLf)
            Next
            content.Append("ET")
            If footer.Enabled Then
                For Each t As PdfText In footer.Items
                    Dim line As String = t.Text.Replace("{CrtPage}", CStr(p + 1)).Replace("{PageCount}", CStr(pageCount))
                    Dim x As Single = m.Left + t.X
                    If t.HorizontalAlign = PdfTextHAlign.Right Then x = m.Left + usableWidth - line.Length * t.FontSize * 0.5F
                    Dim baseline As Single = m.Bottom + footerHeight - t.Y - t.FontSize
                    content.Append(vbLf & "BT /F1 " & Num(t.FontSize) & " Tf " & Num(x) & " " & Num(baseline) & " Td (" & PdfString(line) & ") Tj ET")
                Next
            End If
            objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & Num(size.Width) & " " & Num(size.Height) & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * p) & " 0 R >>")
            objects.Add("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
        Next

        ' Every string above holds only characters below 256, one byte each.
        Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
        Dim offsets As New List(Of Integer)
        For i As Integer = 0 To objects.Count - 1
            offsets.Add(pdf.Length)
            pdf.Append((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref As Integer = pdf.Length
        pdf.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each o As Integer In offsets
            pdf.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        pdf.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Dim bytes(pdf.Length - 1) As Byte
        For i As Integer = 0 To pdf.Length - 1
            bytes(i) = CByte(AscW(pdf(i)))
        Next
        Return bytes
    End Function

    Private Function Num(v As Single) As String
        Return v.ToString("0.##", CultureInfo.InvariantCulture)
    End Function

    ' Characters outside Latin-1 that WinAnsiEncoding has, with their codes.
    Private ReadOnly WinAnsi As New Dictionary(Of Char, Integer) From {
        {ChrW(&H20AC), &H80}, {ChrW(&H201A), &H82}, {ChrW(&H201E), &H84}, {ChrW(&H2026), &H85},
        {ChrW(&H2018), &H91}, {ChrW(&H2019), &H92}, {ChrW(&H201C), &H93}, {ChrW(&H201D), &H94},
        {ChrW(&H2022), &H95}, {ChrW(&H2013), &H96}, {ChrW(&H2014), &H97}}

    ''' <summary>The text as the body of a PDF string: WinAnsi codes, with \ ( ) escaped.</summary>
    Private Function PdfString(s As String) As String
        Dim sb As New StringBuilder()
        For Each c As Char In s
            Dim code As Integer = AscW(c)
            If WinAnsi.ContainsKey(c) Then
                code = WinAnsi(c)
            ElseIf code < 32 OrElse (code > 126 AndAlso code < 160) OrElse code > 255 Then
                code = AscW("?"c)
            End If
            If c = "\"c OrElse c = "("c OrElse c = ")"c Then sb.Append("\"c)
            sb.Append(ChrW(code))
        Next
        Return sb.ToString()
    End Function

End Module
