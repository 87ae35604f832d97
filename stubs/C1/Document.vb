' Stands in for the C1PrintDocument of ComponentOne's C1Preview report library, without a renderer: the document keeps
' what the code builds and renders it as plain text in reading order (page header, body, page footer; [PageNo] and
' [PageCount] filled in as one page), each image as the line [image]; GetPictures hands the images themselves to the
' preview, each with its line. Export writes that text to the named file (a .pdf name gets a small PDF holding the
' lines); Print hands the lines to System.Drawing.Printing.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO

Namespace C1.C1Preview

    Public Class C1PrintDocument
        Inherits Component

        Public ReadOnly Property PageLayout As New PageLayout
        Public ReadOnly Property Body As New RenderArea

        ''' <summary>Empties the body and the page layout.</summary>
        Public Sub Clear()
            Body.Children.Clear()
            _PageLayout = New PageLayout
        End Sub

        Public Sub StartDoc()
        End Sub

        Public Sub EndDoc()
        End Sub

        ''' <summary>The text is laid out whenever it is asked for, so there is nothing to redo here.</summary>
        Public Sub Reflow()
        End Sub

        ''' <summary>The document as text lines in reading order.</summary>
        Public Function GetLines() As List(Of String)
            Dim lines As New PictureLines
            If PageLayout.PageHeader IsNot Nothing Then
                PageLayout.PageHeader.AddLines(lines)
                lines.Add("")
            End If
            Body.AddLines(lines)
            If PageLayout.PageFooter IsNot Nothing Then
                lines.Add("")
                PageLayout.PageFooter.AddLines(lines)
            End If
            For i As Integer = 0 To lines.Count - 1
                lines(i) = lines(i).Replace("[PageNo]", "1").Replace("[PageCount]", "1")
            Next
            Return lines
        End Function

        ''' <summary>The document's images (render images and table cells' images) in reading order, each with the index
        ''' of its line in GetLines.</summary>
        Public Function GetPictures() As List(Of KeyValuePair(Of Integer, Image))
            Return CType(GetLines(), PictureLines).Pictures
        End Function

        Public Function ToText() As String
            Return String.Join(vbCrLf, GetLines())
        End Function

        ''' <summary>Writes the text to fileName; a .pdf name gets a PDF holding the text lines.</summary>
        Public Sub Export(fileName As String)
            If Path.GetExtension(fileName).ToLowerInvariant() = ".pdf" Then
                Global.C1.C1Preview.Export.PdfExporter.Write(GetLines(), fileName, PageLayout.PageSettings.Landscape)
            Else
                File.WriteAllText(fileName, ToText() & vbCrLf)
            End If
        End Sub

        ''' <summary>Prints the text lines on printerName (the default printer when empty).</summary>
        Public Sub Print(printerName As String)
            Dim lines As List(Of String) = GetLines()
            Dim nextLine As Integer = 0
            Using pd As New PrintDocument, fnt As New Font(FontFamily.GenericMonospace, 9)
                If printerName <> "" Then pd.PrinterSettings.PrinterName = printerName
                pd.DefaultPageSettings.Landscape = PageLayout.PageSettings.Landscape
                AddHandler pd.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim area As Rectangle = e.MarginBounds
                        Dim y As Single = area.Top
                        Do While nextLine < lines.Count
                            Dim s As String = If(lines(nextLine) = "", " ", lines(nextLine))
                            Dim h As Single = e.Graphics.MeasureString(s, fnt, area.Width).Height
                            If y + h > area.Bottom AndAlso y > area.Top Then Exit Do
                            e.Graphics.DrawString(s, fnt, Brushes.Black, New RectangleF(area.Left, y, area.Width, h))
                            y += h
                            nextLine += 1
                        Loop
                        e.HasMorePages = nextLine < lines.Count
                    End Sub
                pd.Print()
            End Using
        End Sub

    End Class

    Public Class PageLayout
        Public Property PageHeader As RenderObject
        Public Property PageFooter As RenderObject
        Public ReadOnly Property PageSettings As New PageSettingsDef

        Public Class PageSettingsDef
            Public Property Landscape As Boolean
        End Class
    End Class

End Namespace
