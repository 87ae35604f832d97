''' <summary>
''' Preview window for a report document: shows its text, prints it or exports it to a file.
''' </summary>
Public Class frmPrintPreview

    Private Sub frmPrintPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPreview.Text = C1PrintDocument1.ToText()
        txtPreview.Select(0, 0)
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
