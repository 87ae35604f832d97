' Stands in for the export providers of ComponentOne's C1Preview report library (C1.C1Preview.Export), without a
' renderer: a small PDF writer that puts the document's text lines on Letter pages in Courier.
Imports System.IO
Imports System.Text

Namespace C1.C1Preview.Export

    Public NotInheritable Class PdfExporter

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Only the text lines reach this PDF, so the document's images, fonts, colours and table
        ''' layout are lost here, unlike the library's PDF export, which renders the document's
        ''' objects.
        ''' </summary>
        Public Shared Sub Write(lines As IList(Of String), fileName As String, landscape As Boolean)
            Const fontSize As Double = 9, leading As Double = 11, margin As Double = 36
            Dim pageW As Integer = If(landscape, 792, 612), pageH As Integer = If(landscape, 612, 792)
            Dim perLine As Integer = CInt(Math.Floor((pageW - 2 * margin) / (fontSize * 0.6)))
            Dim perPage As Integer = CInt(Math.Floor((pageH - 2 * margin) / leading))

            ' Long lines are wrapped to the page width.
            Dim wrapped As New List(Of String)
            For Each line As String In lines
                Dim s As String = If(line, "").Replace(vbTab, "    ")
                Do
                    wrapped.Add(s.Substring(0, Math.Min(perLine, s.Length)))
                    s = s.Substring(Math.Min(perLine, s.Length))
                Loop While s.Length > 0
            Next
            Dim pageCount As Integer = Math.Max(1, CInt(Math.Ceiling(wrapped.Count / perPage)))

            ' Objects: 1 catalog, 2 page tree, 3 font, then a page and its content stream per page.
            Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            Dim addObj = Sub(body As String)
                             offsets.Add(pdf.Length)
                             pdf.Append(offsets.Count & " 0 obj" & vbLf & body & vbLf & "endobj" & vbLf)
                         End Sub
            Dim kids As New StringBuilder
            For p As Integer = 0 To pageCount - 1
                kids.Append(4 + 2 * p & " 0 R ")
            Next
            addObj("<< /Type /Catalog /Pages 2 0 R >>")
            addObj("<< /Type /Pages /Kids [" & kids.ToString().Trim() & "] /Count " & pageCount & " >>")
            addObj("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
            For p As Integer = 0 To pageCount - 1
                Dim content As New StringBuilder
                content.Append("BT /F1 " & fontSize & " Tf " & leading & " TL " & margin & " " & (pageH - margin - fontSize) & " Td" & vbLf)
                For n As Integer = p * perPage To Math.Min(wrapped.Count, (p + 1) * perPage) - 1
                    content.Append("(" & Escape(wrapped(n)) & ") Tj T*" & vbLf)
                Next
                content.Append("ET")
                addObj("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & pageW & " " & pageH & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * p) & " 0 R >>")
                addObj("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
            Next
            Dim xref As Integer = pdf.Length
            pdf.Append("xref" & vbLf & "0 " & (offsets.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o As Integer In offsets
                pdf.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            pdf.Append("trailer" & vbLf & "<< /Size " & (offsets.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            File.WriteAllBytes(fileName, Encoding.ASCII.GetBytes(pdf.ToString()))
        End Sub

        ''' <summary>A PDF string literal body: ASCII as it is, Latin-1 letters as octal codes, others as "?".</summary>
        Private Shared Function Escape(s As String) As String
            Dim sb As New StringBuilder
            For Each ch As Char In s
                Dim code As Integer = AscW(ch)
                If ch = "\"c OrElse ch = "("c OrElse ch = ")"c Then
                    sb.Append("\"c).Append(ch)
                ElseIf code >= 32 AndAlso code < 127 Then
                    sb.Append(ch)
                ElseIf code >= 160 AndAlso code <= 255 Then
                    ' Characters outside Latin-1 (other than the control characters, which become
                    ' spaces) are written as "?", so text in other scripts does not survive this
                    ' export.
                    sb.Append("\" & Convert.ToString(code, 8))
                Else
                    sb.Append(If(code < 32, " ", "?"))
                End If
            Next
            Return sb.ToString()
        End Function

    End Class

End Namespace
