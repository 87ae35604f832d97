''' <summary>
''' Preview window for a report document: shows its text (with its pictures, when it has any), prints it or
''' exports it to a file.
''' </summary>
Public Class frmPrintPreview

    Private Sub frmPrintPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPreview.Text = C1PrintDocument1.ToText()
        txtPreview.Select(0, 0)
        ShowPictures()
    End Sub

    ''' <summary>
    ''' A document with pictures shows in pnlDocument instead of txtPreview (which keeps the whole text): its lines
    ''' in read-only boxes like txtPreview, each picture at its own size after its line, in place of a line that is
    ''' only "[image]".
    ''' </summary>
    Private Sub ShowPictures()
        Dim pictures = C1PrintDocument1.GetPictures()
        If pictures.Count = 0 Then Exit Sub
        Dim lines = C1PrintDocument1.GetLines()
        Dim piece As New List(Of String)
        For i As Integer = 0 To lines.Count - 1
            Dim here = pictures.Where(Function(p) p.Key = i).ToList()
            If here.Count = 0 OrElse lines(i) <> "[image]" Then piece.Add(lines(i))
            If here.Count = 0 Then Continue For
            AddTextBox(piece)
            piece.Clear()
            For Each p In here
                pnlDocument.Controls.Add(New PictureBox With {.Image = p.Value, .SizeMode = PictureBoxSizeMode.AutoSize})
            Next
        Next
        AddTextBox(piece)
        txtPreview.Visible = False
        pnlDocument.Visible = True
    End Sub

    ''' <summary>Adds a read-only box holding lines, as large as their text.</summary>
    Private Sub AddTextBox(lines As List(Of String))
        If lines.Count = 0 Then Exit Sub
        Dim width As Integer = lines.Max(Function(s) TextRenderer.MeasureText(s.Replace(vbTab, Space(8)) & " ", txtPreview.Font).Width)
        Dim box As New TextBox With {.Text = String.Join(vbCrLf, lines), .Font = txtPreview.Font,
            .Multiline = True, .ReadOnly = True, .WordWrap = False, .BorderStyle = BorderStyle.None,
            .BackColor = txtPreview.BackColor, .Size = New Size(width + 8, lines.Count * txtPreview.Font.Height + 4)}
        pnlDocument.Controls.Add(box)
        box.Select(0, 0)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            C1PrintDocument1.Print("")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim fileName As String = AskExportFile()
        If fileName = "" Then Exit Sub
        Try
            C1PrintDocument1.Export(fileName)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>Asks for the file to export to; "" when cancelled.</summary>
    Friend Shared Function AskExportFile() As String
        Using dlg As New SaveFileDialog
            dlg.Title = "Export"
            dlg.Filter = "PDF file (*.pdf)|*.pdf|Text file (*.txt)|*.txt|All files (*.*)|*.*"
            If dlg.ShowDialog() <> DialogResult.OK Then Return ""
            Return dlg.FileName
        End Using
    End Function

End Class
