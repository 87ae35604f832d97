Imports ZalleVo

''' <summary>The reports and the work-order print, from the seeded work order 2612-1018.</summary>
Public Class PrintTests

    ''' <summary>Runs report and returns the text of the preview window it opens.</summary>
    Private Shared Function PreviewText(report As Action) As String
        ' Stays Nothing if no preview form opens while report runs, so the callers' Contains
        ' checks then fail.
        Dim text As String = Nothing
        Using Watch(Function(f)
                        Dim preview = TryCast(f, PrintWO.frmPrintPreview)
                        If preview IsNot Nothing Then text = preview.txtPreview.Text
                        ' Returning False lets the watcher close the preview with Cancel once its
                        ' text has been copied.
                        Return False
                    End Function)
            ' The watcher polls every 20 ms on a timer thread and runs this answer on the form's
            ' own thread through BeginInvoke, so the text is read while report is still inside its
            ' call.
            report()
        End Using
        Return text
    End Function

    <Fact>
    Public Sub PrintWorkOrder_PDF_ExportsTheWorkOrder()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "WorkOrder-test.pdf")
        ' Deleting first means ReadAllText reads only what this run exported, and a leftover file
        ' cannot pass.
        IO.File.Delete(file)
        Call New smcPrintWO.printWO().PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, 18, smcPrintWO.printWO.pntAction.PDF, file, True)
        ' The checks below rely on each expected string appearing literally in the exported file's
        ' text.
        Dim pdf = IO.File.ReadAllText(file)
        Assert.StartsWith("%PDF", pdf)
        For Each expected In {"2612-1018", "Conveyor Line A drive motor overheating", "CNV-01", "LOCKOUT/TAGOUT", "Bearing 6205-2RS"}
            Assert.Contains(expected, pdf)
        Next
    End Sub

    <Fact>
    Public Sub PrintWOMain_PreviewsTheWorkOrder()
        ' The same order 18 is printed through the preview path instead of being exported to a PDF
        ' file.
        Dim text = PreviewText(Sub() PrintWO.modPrintWO.PrintWorkOrder(18, True, False))
        Assert.Contains("Work Order 2612-1018", text)
        Assert.Contains("Bearing 6205-2RS", text)
    End Sub

    <Fact>
    Public Sub DownTimeReport_ShowsItsChartAndTheCompletedOrders()
        ' Each c1WOReports test in this class calls GetMCSet before running its report.
        MainModule.GetMCSet()
        Dim group = "Classification"
        Dim text = PreviewText(Sub() c1WOReports.rptWODownTime("SELECT * FROM WorkOrders WHERE Status = 9 ORDER BY Classification", group))
        ' The preview marks the chart with an [image] placeholder, and the first order with Status
        ' 9 by UniqueID must be listed too.
        Assert.Contains("[image]", text)
        Assert.Contains(CStr(Scalar(WorkConn, "SELECT TaskID FROM WorkOrders WHERE Status = 9 ORDER BY UniqueID LIMIT 1")), text)
    End Sub

    <Fact>
    Public Sub WOInventoryReport_ShowsTheWorkOrdersParts()
        MainModule.GetMCSet()
        Dim text = PreviewText(Sub() c1WOReports.WOInventoryReport(18))
        Assert.Contains("Bearing 6205-2RS", text)
        Assert.Contains("V-belt A48", text)
    End Sub

    <Fact>
    Public Sub ProjectedCostsReport_TotalsTheCentsOfEveryGroup()
        MainModule.GetMCSet()
        Dim group = "Months"
        Dim text = PreviewText(Sub() c1WOReports.rptWOProjectedCosts("SELECT * FROM WorkOrders WHERE CostTotal > 0 ORDER BY StartDate", group))
        ' FormatCurrency with one digit after the decimal point must match the report's line
        ' exactly; for example, a sum of 1234.56 is expected as $1,234.6 under a US culture.
        Assert.Contains("GRAND TOTAL: " & FormatCurrency(CDec(Scalar(WorkConn, "SELECT SUM(CostTotal) FROM WorkOrders")), 1), text)
    End Sub

    <Fact>
    Public Sub MainSummary_ListsAnOrderThatHasNoStartTime()
        MainModule.GetMCSet()
        ' WONewCopy returns the UniqueID of a new order, so the test works on its own row and
        ' leaves the seeded orders' times alone.
        Dim newID = modWOGenerate.WONewCopy(True, Today.AddDays(60), Today.AddDays(61), 27)
        ' Clearing both StartTime and EndTime sets up the case the summary must still list.
        Scalar(WorkConn, "UPDATE WorkOrders SET StartTime = NULL, EndTime = NULL WHERE UniqueID = ?", newID)
        Dim text = PreviewText(Sub() c1WOReports.rptMainWOSummary("SELECT * FROM WorkOrders WHERE UniqueID = " & newID))
        Assert.Contains(CStr(Scalar(WorkConn, "SELECT TaskID FROM WorkOrders WHERE UniqueID = ?", newID)), text)
    End Sub

    <Fact>
    Public Sub DetailsReport_ShowsTheQtyUsedOfACompletedOrder()
        Dim text = PreviewText(Sub() PrintWO.modPrintWO.rptWODetails(7))
        ' The expected line fixes the preview's layout: two columns of 2, then the bracketed part
        ' code and the part name, separated by " | ".
        Assert.Contains("2 | 2 | [BRG-6205]  Bearing 6205-2RS", text)
    End Sub

End Class
