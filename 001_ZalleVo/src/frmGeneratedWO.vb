' Shows a sorted, filterable list of work orders and previews or prints them. Load fills the
' WorkOrders table, and the binding source bsWorkOrders exposes the rows that LoadandConnect's
' filter lets through, sorted by start date and then task. Each button passes the UniqueID of the
' current row, or of every row in turn, to the printWO helper with a different action.
Imports DevExpress.XtraEditors
Public Class frmGeneratedWO


    Private Sub frmGeneratedWO_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' When the filter leaves no rows, all three print buttons are disabled, since each of them
        ' needs a current row.
        If bsWorkOrders.Count < 1 Then
            btnPrintAll.Enabled = False
            btnPrintSelected.Enabled = False
            btnPreviewSelected.Enabled = False
        End If
    End Sub


    Private Sub frmGeneratedWO_Load(sender As Object, e As EventArgs) Handles Me.Load

        taWorkOrders.Fill(SyraTia.WorkOrders)

    End Sub

    Public Sub LoadandConnect(ByVal woFiler As String)
        Try
            ' The sort is set before the filter, so if the filter expression is invalid and
            ' throws, the sort is already applied and only an error message is shown.
            bsWorkOrders.Sort = "StartDate, TaskID"
            bsWorkOrders.Filter = woFiler

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Load Work Orders Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub


    Private Sub btnPreviewSelected_Click(sender As Object, e As EventArgs) Handles btnPreviewSelected.Click
        If bsWorkOrders.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' Only the row under the current position is previewed, and its UniqueID is converted
            ' with CInt.
            Dim dr As DataRowView = CType(bsWorkOrders.Current, DataRowView)
            Dim printWorkOrders As New smcPrintWO.printWO

            printWorkOrders.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, CInt(dr("UniqueID")), smcPrintWO.printWO.pntAction.PreviewOnly, "", False)
            printWorkOrders = Nothing
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btnPrintSelected_Click(sender As Object, e As EventArgs) Handles btnPrintSelected.Click
        If bsWorkOrders.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim dr As DataRowView = CType(bsWorkOrders.Current, DataRowView)
            Dim printWorkOrders As New smcPrintWO.printWO

            printWorkOrders.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, CInt(dr("UniqueID")), smcPrintWO.printWO.pntAction.PrintOnly, "", False)
            printWorkOrders = Nothing

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btnPrintAll_Click(sender As Object, e As EventArgs) Handles btnPrintAll.Click
        If bsWorkOrders.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim dr As DataRowView = CType(bsWorkOrders.Current, DataRowView)


            ' Starting from the first row and moving only while i is below Count visits every row
            ' once in sorted order. For example, with 3 rows it prints rows 1, 2 and 3 with two
            ' moves, leaving the last row current.
            bsWorkOrders.MoveFirst()
            Dim printWorkOrders As New smcPrintWO.printWO
            For i As Integer = 1 To bsWorkOrders.Count
                dr = CType(bsWorkOrders.Current, DataRowView)
                printWorkOrders.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, CInt(dr("UniqueID")), smcPrintWO.printWO.pntAction.PrintAll, "", False)

                If i < bsWorkOrders.Count Then
                    bsWorkOrders.MoveNext()
                End If

            Next

            printWorkOrders = Nothing

        End If
        Me.Cursor = Cursors.Default
    End Sub

End Class
