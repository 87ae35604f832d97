' Stands in for DevExpress.XtraPrinting of the DevExpress WinForms suite: what a control prints is its rows as
' plain text; preview shows that text, print hands it to System.Drawing.Printing, export writes it to a file.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text

Namespace DevExpress.XtraPrinting

    Public Enum ExportTarget
        ''' <summary>
        ''' Pdf is the only target here, whereas DevExpress's ExportTarget also offers other formats
        ''' such as Xls, Html, Rtf and Text.
        ''' </summary>
        Pdf
    End Enum

    ''' <summary>A control that can be printed: it gives its content as lines of text.</summary>
    Public Interface IPrintable
        Function GetPrintText() As String
    End Interface

    ''' <summary>Prints or exports a component that implements IPrintable (others print their Text).</summary>
    Public Class ComponentPrinter
        Private ReadOnly _component As IComponent

        Public Sub New(ByVal component As IComponent)
            _component = component
        End Sub

        Public Sub Export(ByVal target As ExportTarget, ByVal filePath As String)
            TextOutput.Export(TextOutput.TextOf(_component), target, filePath)
        End Sub
    End Class

    ''' <summary>Turns text into a preview window, a printout or a file.</summary>
    Friend Module TextOutput

        Friend Function TextOf(ByVal component As Object) As String
            Dim p = TryCast(component, IPrintable)
            If p IsNot Nothing Then Return p.GetPrintText()
            Dim c = TryCast(component, Control)
            If c IsNot Nothing Then Return c.Text
            Return If(component Is Nothing, "", component.ToString())
        End Function

        ''' <summary>Writes a PDF, or plain text when the file is not meant to be one.</summary>
        Friend Sub Export(ByVal text As String, ByVal target As ExportTarget, ByVal filePath As String)
            ' A Pdf target whose path ends in .txt gets UTF-8 plain text instead of a PDF, whereas
            ' DevExpress writes the format of the target regardless of the file extension.
            If target = ExportTarget.Pdf AndAlso Not filePath.EndsWith(".txt", StringComparison.OrdinalIgnoreCase) Then
                File.WriteAllBytes(filePath, MakePdf(text))
            Else
                File.WriteAllText(filePath, text, Encoding.UTF8)
            End If
        End Sub

        ''' <summary>Shows the text in a window with Print and Save buttons.</summary>
        Friend Sub ShowPreview(ByVal title As String, ByVal text As String)
            Using f As New Form With {.Text = "Print Preview - " & title, .Size = New Size(900, 650), .StartPosition = FormStartPosition.CenterScreen}
                Dim box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                             .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9.0F), .Text = text}
                Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
                Dim btnPrint As New Button With {.Text = "Print..."}
                Dim btnSave As New Button With {.Text = "Export..."}
                Dim btnClose As New Button With {.Text = "Close", .DialogResult = DialogResult.Cancel}
                AddHandler btnPrint.Click, Sub() PrintText(text, True)
                AddHandler btnSave.Click,
                    Sub()
                        Using dlg As New SaveFileDialog With {.Filter = "PDF file (*.pdf)|*.pdf|Text file (*.txt)|*.txt", .FileName = title}
                            If dlg.ShowDialog(f) = DialogResult.OK Then
                                Export(text, ExportTarget.Pdf, dlg.FileName)
                            End If
                        End Using
                    End Sub
                bar.Controls.AddRange(New Control() {btnPrint, btnSave, btnClose})
                f.Controls.Add(box)
                f.Controls.Add(bar)
                f.CancelButton = btnClose
                f.ShowDialog()
            End Using
        End Sub

        ''' <summary>Prints the text in a monospaced font, page after page.</summary>
        Friend Sub PrintText(ByVal text As String, ByVal askPrinter As Boolean)
            Dim lines = text.Replace(vbCr, "").Split(ChrW(10))
            Dim index = 0
            Using doc As New PrintDocument, fnt As New Font(FontFamily.GenericMonospace, 8.0F)
                AddHandler doc.PrintPage,
                    Sub(s, e)
                        Dim y As Single = e.MarginBounds.Top
                        Dim h = fnt.GetHeight(e.Graphics)
                        While index < lines.Length AndAlso y + h <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(lines(index), fnt, Brushes.Black, e.MarginBounds.Left, y)
                            y += h
                            index += 1
                        End While
                        e.HasMorePages = index < lines.Length
                    End Sub
                If askPrinter Then
                    Using dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                        If dlg.ShowDialog() <> DialogResult.OK Then Return
                    End Using
                End If
                doc.Print()
            End Using
        End Sub

        ''' <summary>A PDF file showing the text in Courier, 66 lines a page.</summary>
        Friend Function MakePdf(ByVal text As String) As Byte()
            Const perPage As Integer = 66
            Dim lines = text.Replace(vbCr, "").Split(ChrW(10)).ToList()
            Dim pages As New List(Of List(Of String))
            For i = 0 To Math.Max(0, lines.Count - 1) Step perPage
                pages.Add(lines.Skip(i).Take(perPage).ToList())
            Next
            ' Objects: 1 catalog, 2 pages, 3 font, then a page and its content for each page.
            Dim objects As New List(Of String)
            Dim kids = String.Join(" ", Enumerable.Range(0, pages.Count).Select(Function(i) (4 + i * 2) & " 0 R"))
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objects.Add("<< /Type /Pages /Kids [" & kids & "] /Count " & pages.Count & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
            For i = 0 To pages.Count - 1
                Dim sb As New StringBuilder("BT /F1 8 Tf 10 TL 30 770 Td" & vbLf)
                For Each l In pages(i)
                    sb.Append("(").Append(PdfEscape(l)).Append(") Tj T*").Append(vbLf)
                Next
                sb.Append("ET")
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + i * 2) & " 0 R >>")
                objects.Add("<< /Length " & Latin1.GetByteCount(sb.ToString()) & " >>" & vbLf & "stream" & vbLf & sb.ToString() & vbLf & "endstream")
            Next
            Using ms As New MemoryStream
                Dim write = Sub(s As String)
                                Dim b = Latin1.GetBytes(s)
                                ms.Write(b, 0, b.Length)
                            End Sub
                write("%PDF-1.4" & vbLf)
                Dim offsets As New List(Of Long)
                For i = 0 To objects.Count - 1
                    offsets.Add(ms.Position)
                    write((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref = ms.Position
                write("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offsets
                    write(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                write("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                Return ms.ToArray()
            End Using
        End Function

        Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(1252)

        Private Function PdfEscape(ByVal s As String) As String
            Return s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)").Replace(vbTab, "    ")
        End Function

    End Module

End Namespace
