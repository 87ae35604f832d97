' The product's print-preview library: shows, prints or exports a report document (C1.C1Preview.C1PrintDocument)
' through the preview window frmPrintPreview. Used by PrintWO and by ZalleVo's reports.
Namespace Global.SSTPreview

    Public Class sstPreview

        Public Enum pntAction
            Preview = 0
            ShowPreview
            View
            qwkPrint
            exportFile
        End Enum

        ''' <summary>
        ''' Preview, ShowPreview and View show the document in the preview window (modal). qwkPrint prints it
        ''' without the window (s = printer name, "" for the default printer). exportFile writes it to the
        ''' file s, or to a file asked for when s is empty. Returns False when nothing was done.
        ''' </summary>
        Public Function ShowDocument(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal action As pntAction, ByVal s As String) As Boolean

            If doc Is Nothing Then Return False

            Try
                Select Case action
                    Case pntAction.qwkPrint
                        doc.Print(s)
                    Case pntAction.exportFile
                        If s = "" Then s = PrintWO.frmPrintPreview.AskExportFile()
                        If s = "" Then Return False
                        doc.Export(s)
                    Case Else
                        Using frm As New PrintWO.frmPrintPreview
                            frm.C1PrintDocument1 = doc
                            frm.ShowDialog()
                        End Using
                End Select
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Print Preview", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try

            Return True

        End Function

    End Class

End Namespace
