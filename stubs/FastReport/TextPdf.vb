' Part of the FastReport stand-in (not available here): writes text lines into a valid text-only PDF 1.4
' (A4 pages, standard Type1 font Helvetica with WinAnsiEncoding, byte-exact xref table).
Namespace FastReport

    Friend NotInheritable Class TextPdf
        Private Const PageWidth As Integer = 595
        Private Const PageHeight As Integer = 842
        Private Const Margin As Integer = 50
        Private Const FontSize As Integer = 10
        Private Const Leading As Integer = 14
        Private Const MaxChars As Integer = 95
        Private Shared ReadOnly LinesPerPage As Integer = (PageHeight - 2 * Margin) \ Leading

        Private Sub New()
        End Sub

        ''' <summary>
        ''' FastReport's PDF export renders the prepared report's layout. This stub writes only the
        ''' given lines as Helvetica text, cut at 95 characters per line and 53 lines per page,
        ''' which is (842 - 2 * 50) \ 14.
        ''' </summary>
        Public Shared Function Build(lines As IList(Of String)) As Byte()
            ' Wrap long lines, then cut into pages (at least one page).
            Dim wrapped As New List(Of String)
            For Each l As String In lines
                Dim s = If(l, "").Replace(vbTab, "    ").Replace(vbCr, "").Replace(vbLf, " ")
                Do While s.Length > MaxChars
                    wrapped.Add(s.Substring(0, MaxChars))
                    s = s.Substring(MaxChars)
                Loop
                wrapped.Add(s)
            Next
            Dim pages As New List(Of List(Of String))
            For i As Integer = 0 To wrapped.Count - 1 Step LinesPerPage
                pages.Add(wrapped.GetRange(i, Math.Min(LinesPerPage, wrapped.Count - i)))
            Next
            If pages.Count = 0 Then pages.Add(New List(Of String))

            ' Objects: 1 catalog, 2 pages, 3 font, then per page a page object and its content stream.
            Dim objects As New List(Of String)
            Dim kids As New StringBuilder()
            For p As Integer = 0 To pages.Count - 1
                kids.Append(4 + 2 * p).Append(" 0 R ")
            Next
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objects.Add("<< /Type /Pages /Kids [" & kids.ToString().TrimEnd() & "] /Count " & pages.Count & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            For p As Integer = 0 To pages.Count - 1
                Dim content As New StringBuilder()
                content.Append("BT" & vbLf & "/F1 " & FontSize & " Tf" & vbLf & Leading & " TL" & vbLf)
                content.Append(Margin & " " & (PageHeight - Margin - FontSize) & " Td" & vbLf)
                For Each l As String In pages(p)
                    content.Append("(").Append(Escape(l)).Append(") Tj T*").Append(vbLf)
                Next
                content.Append("ET")
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & PageWidth & " " & PageHeight & "]" &
                            " /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * p) & " 0 R >>")
                objects.Add("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
            Next

            ' Everything is ASCII, so character counts are byte counts.
            Dim pdf As New StringBuilder()
            pdf.Append("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i As Integer = 0 To objects.Count - 1
                offsets.Add(pdf.Length)
                pdf.Append(i + 1).Append(" 0 obj" & vbLf).Append(objects(i)).Append(vbLf & "endobj" & vbLf)
            Next
            Dim xref As Integer = pdf.Length
            pdf.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf)
            pdf.Append("0000000000 65535 f " & vbLf)
            For Each o As Integer In offsets
                pdf.Append(o.ToString("D10", CultureInfo.InvariantCulture)).Append(" 00000 n " & vbLf)
            Next
            pdf.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf)
            pdf.Append("startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            Return Encoding.ASCII.GetBytes(pdf.ToString())
        End Function

        ' A PDF string literal body: WinAnsi code of each character, non-ASCII as octal escapes.
        Private Shared Function Escape(s As String) As String
            Dim sb As New StringBuilder()
            For Each c As Char In s
                Dim code = WinAnsi(c)
                If code = AscW("("c) OrElse code = AscW(")"c) OrElse code = AscW("\"c) Then
                    sb.Append("\"c).Append(c)
                ElseIf code >= 32 AndAlso code < 127 Then
                    sb.Append(ChrW(code))
                Else
                    sb.Append("\"c).Append(Convert.ToString(code, 8).PadLeft(3, "0"c))
                End If
            Next
            Return sb.ToString()
        End Function

        ' Windows-1252 code of a character; "?" when it has none.
        Private Shared Function WinAnsi(c As Char) As Integer
            Dim u = AscW(c)
            If (u >= 32 AndAlso u < 127) OrElse (u >= 160 AndAlso u <= 255) Then Return u
            ' Unicode code points of Windows-1252 bytes &H80 to &H9F (0 where the byte is unused).
            Dim specials As Integer() = {&H20AC, 0, &H201A, &H192, &H201E, &H2026, &H2020, &H2021, &H2C6, &H2030, &H160, &H2039, &H152, 0, &H17D, 0,
                                         0, &H2018, &H2019, &H201C, &H201D, &H2022, &H2013, &H2014, &H2DC, &H2122, &H161, &H203A, &H153, 0, &H17E, &H178}
            Dim i = Array.IndexOf(specials, u)
            If u <> 0 AndAlso i >= 0 Then Return &H80 + i
            Return AscW("?"c)
        End Function
    End Class

End Namespace
