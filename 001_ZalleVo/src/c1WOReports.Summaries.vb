' Builds two work-order summary reports as C1 print documents and shows each in the SSTPreview
' viewer. Each routine opens its own OleDb connection on WOData.WOConnect and runs the caller's
' SQL through a data reader. It stops with a message box if the connection fails or no rows come
' back. rptAssetSummary merges consecutive rows with the same asset name into one line per asset,
' summing costs, work-order count and downtime. rptWOCompletionSummary writes one line per work
' order. Both get the page from rptBasicSettings, draw every cell with RndrCell, put a repeating
' header row first, shade even data rows, and finish with a grand-total row.
#Region "Imports"
Imports ZalleVo.WOData
Imports ZalleVo.WindowsAPI
Imports ZalleVo.RecordFunctions
Imports C1.C1Preview
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports Stubs.OleDb
Imports System.Drawing.Printing.PrinterSettings
Imports SSTPreview
Imports C1.C1Preview.Layout
Imports C1.C1Preview.Design
Imports C1.C1Preview.Export
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Data.Odbc
Imports smcWorkOrders
#End Region

Partial Friend Module c1WOReports

#Region "WO Performance Reports"
#Region "Asset Summary"
    ''' <summary>
    ''' rptSQL must return rows ordered so that each asset's work orders sit next to each other,
    ''' because a new table line starts whenever AssetName differs from the row before it. The
    ''' reader must expose AssetName, AssetID, the Cost columns and ActualDownTime. The same SQL
    ''' also feeds rptNumbersChart, so the chart and the table come from the same data.
    ''' </summary>
    Public Sub rptAssetSummary(ByVal rptSQL As String, Optional ByVal RptTitle As String = "Asset Summary Report")
        'generates a summary report for a selected Asset by start and end date
        Dim MyConnect As New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            MyConnect.Open() 'open data reader
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        Dim MyCommand As New OleDb.OleDbCommand(rptSQL, MyConnect)
        Dim myReader As OleDbDataReader = MyCommand.ExecuteReader
        If Not myReader.HasRows Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted",
                "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myReader.Close()
            MyConnect.Close()
            Return
        End If
        'ok, basic report settings
        Dim report As C1PrintDocument = rptBasicSettings(RptTitle, False)
        ' firstCol works as a sentinel. "Fenlemex" means no group has been handled yet; after that
        ' it holds the asset name of the group just accumulated.
        Dim firstCol As String = "Fenlemex"
        Dim NextAsset As String = ""
        Dim LastAsset As String = ""
        Dim LastAssetID As String = ""
        ' Slots 0 to 6 are used: 0 labor, 1 parts, 2 contractor, 3 taxes plus other costs, 4
        ' total, 5 work-order count, 6 downtime minutes. They are zeroed after each asset line,
        ' while the Tot variables carry the grand totals.
        Dim accum(8) As Double 'in order: Labor, Parts, Contractor, Taxes, Total, Count, actual downtime, Manhours
        Dim RendArea As New C1.C1Preview.RenderArea
        Dim rTbl As New C1.C1Preview.RenderTable
        Dim rRow As Integer = 0
        Dim TotLabor As Double = 0.0 : Dim TotParts As Double = 0.0 : Dim TotContractor As Double = 0.0 : Dim TotTax As Double = 0.0 : Dim TotTotal As Double = 0.0 : Dim TotCount As Integer = 0
        Dim TotDownTime As Integer = 0
        'headings
        Dim img1 As System.Drawing.Image = Nothing
        ' The chart is added to the report body before the table, so it prints ahead of the asset
        ' lines.
        rptNumbersChart(rptSQL, "Equipment", report, img1, "ActualDownTime", 2, "WO to Asset Count", 0, True, "StartDate")
        ' Reads ahead one row so the loop starts on a current record. The first row's asset
        ' reference is looked up here because the inner loop only looks it up on later reads.
        myReader.Read()
        If Not IsDBNull(myReader.Item("AssetName")) AndAlso Not IsDBNull(myReader.Item("AssetID")) Then LastAsset = EquipReference(myReader.Item("AssetID"))
        Do
            If Not IsDBNull(myReader.Item("AssetName")) AndAlso Not IsDBNull(myReader.Item("AssetID")) Then
                NextAsset = myReader.Item("AssetName")
            Else
                NextAsset = "Unassigned"
            End If
            ' True only on the first pass, so the header row is built once. Marking row group 0 as
            ' PageHeader repeats it at the top of each printed page.
            If firstCol = "Fenlemex" Then 'we are starting
                rTbl.Rows.Insert(0, 0) 'repeats this row on new pages
                rTbl.RowGroups(0, 1).PageHeader = True
                RndrCell(rTbl, 0, 0, "Asset ID", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 1, "Asset Description", 6, True, "Center", "None")
                ' The description cell covers columns 1 to 3, which is why the next heading starts
                ' at column 4.
                rTbl.Cells(0, 1).SpanCols = 3
                RndrCell(rTbl, 0, 4, "Labor Costs", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 5, "Material Costs", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 6, "Contractors", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 7, "Other/Fees", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 8, "Total Costs", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 9, "WO Count", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 10, "Down Time", 6, True, "Center", "None")
                For x = 0 To 10
                    rTbl.Cells(0, x).CellStyle.BackColor = Color.Chartreuse
                Next
                For x = 0 To 7
                    accum(x) = 0
                Next
            End If
            ' Adds the current row to the group accumulators and the grand totals, reads the next
            ' row, and repeats while its asset name equals the group's. Example: names A, A, B
            ' give one A line with count 2; the B group then starts with the reader already on the
            ' B row.
            Do
                If Not IsDBNull(myReader.Item("CostLabor")) Then
                    accum(0) += myReader.Item("CostLabor")
                    TotLabor += myReader.Item("CostLabor")
                End If
                If Not IsDBNull(myReader.Item("CostParts")) Then
                    accum(1) += myReader.Item("CostParts")
                    TotParts += myReader.Item("CostParts")
                End If
                If Not IsDBNull(myReader.Item("CostContractor")) Then ' contractor
                    accum(2) += myReader.Item("CostContractor")
                    TotContractor += myReader.Item("CostContractor")
                End If
                If Not IsDBNull(myReader.Item("CostTaxes")) Then 'taxes
                    accum(3) += myReader.Item("CostTaxes")
                    TotTax += myReader.Item("CostTaxes")
                End If
                ' Other costs share slot 3 and TotTax with taxes, so the Other/Fees column and its
                ' total include both.
                If Not IsDBNull(myReader.Item("CostOther")) Then 'other
                    accum(3) += myReader.Item("CostOther")
                    TotTax += myReader.Item("CostOther")
                End If
                If Not IsDBNull(myReader.Item("CostTotal")) Then 'total
                    accum(4) += myReader.Item("CostTotal")
                    TotTotal += myReader.Item("CostTotal")
                End If
                accum(5) += 1
                TotCount += 1
                ' A null downtime adds nothing, so the work order still counts but contributes
                ' zero minutes.
                If Not IsDBNull(myReader.Item("ActualDownTime")) Then
                    accum(6) += myReader.Item("ActualDownTime") 'already minutes
                    TotDownTime += myReader.Item("ActualDownTime")
                Else
                    accum(6) += 0
                End If
                ' LastAsset holds the ID that was looked up when the current row was read ahead.
                ' For the very first row, the ID is looked up before the loop starts.
                LastAssetID = LastAsset
                firstCol = NextAsset
                If myReader.Read Then
                    ' A null name or a null ID files the row under Unassigned with a blank ID.
                    ' Adjacent rows of either kind therefore merge into one Unassigned line.
                    If Not IsDBNull(myReader.Item("AssetName")) Then
                        NextAsset = myReader.Item("AssetName")
                        If Not IsDBNull(myReader.Item("AssetID")) Then 'don't print unless data present
                            LastAsset = EquipReference(myReader.Item("AssetID"))
                        Else
                            NextAsset = "Unassigned"
                            LastAsset = ""
                        End If
                    Else
                        NextAsset = "Unassigned"
                        LastAsset = ""
                    End If
                Else
                    ' The Done marker ends the inner loop so the last group is still written, and
                    ' then stops the outer loop.
                    NextAsset = "Done"
                End If
            Loop While NextAsset = firstCol 'stay at same row
            ' The line uses the ID captured before the read-ahead and the group name in firstCol,
            ' not the next row's values.
            rRow += 1
            RndrCell(rTbl, rRow, 0, LastAssetID, 6, False, "Center", "None")
            RndrCell(rTbl, rRow, 1, firstCol, 6, False, "Center", "None")
            rTbl.Cells(rRow, 1).SpanCols = 3
            RndrCell(rTbl, rRow, 4, FormatNumber(accum(0), 2), 6, False, "Right", "None")
            RndrCell(rTbl, rRow, 5, FormatNumber(accum(1), 2), 6, False, "Right", "None")
            RndrCell(rTbl, rRow, 6, FormatNumber(accum(2), 2), 6, False, "Right", "None")
            RndrCell(rTbl, rRow, 7, FormatNumber(accum(3), 2), 6, False, "Right", "None")
            RndrCell(rTbl, rRow, 8, FormatNumber(accum(4), 2), 6, False, "Right", "None")
            RndrCell(rTbl, rRow, 9, FormatNumber(accum(5), 2), 6, False, "Center", "None")
            ' TimeToString is used only for positive minute totals; a group with no downtime shows
            ' "0".
            If accum(6) > 0 Then
                RndrCell(rTbl, rRow, 10, TimeToString(accum(6)), 6, False, "Center", "None")
            Else
                RndrCell(rTbl, rRow, 10, "0", 6, False, "Center", "None")
            End If
            ' Clearing the accumulators here keeps each asset line's sums separate from the next
            ' group.
            For x = 0 To 7
                accum(x) = 0
            Next
            If Not NextAsset = "Done" Then Continue Do
            Exit Do
        Loop
        ' Shades rows 2, 4, 6 and so on; row 0 is the header, so every second asset line is
        ' banded. Example: with rRow 5, rows 2 and 4 are shaded.
        If rRow >= 2 Then
            For y As Integer = 2 To rRow Step 2
                For x = 0 To 10
                    rTbl.Cells(y, x).CellStyle.BackColor = Color.Honeydew
                Next
            Next
        End If
        rTbl.Style.GridLines.All = LineDef.Default
        ' The bold totals row goes after the last data line and after banding, so it is never
        ' shaded.
        rRow += 1
        RndrCell(rTbl, rRow, 1, "TOTALS", 6, True, "Center", "None")
        rTbl.Cells(rRow, 1).SpanCols = 3
        RndrCell(rTbl, rRow, 4, FormatNumber(TotLabor, 2), 6, True, "Right", "None")
        RndrCell(rTbl, rRow, 5, FormatNumber(TotParts, 2), 6, True, "Right", "None")
        RndrCell(rTbl, rRow, 6, FormatNumber(TotContractor, 2), 6, True, "Right", "None")
        RndrCell(rTbl, rRow, 7, FormatNumber(TotTax, 2), 6, True, "Right", "None")
        RndrCell(rTbl, rRow, 8, FormatNumber(TotTotal, 2), 6, True, "Right", "None")
        RndrCell(rTbl, rRow, 9, FormatNumber(TotCount, 2), 6, True, "Center", "None")
        If TotDownTime > 0 Then
            RndrCell(rTbl, rRow, 10, TimeToString(TotDownTime), 6, True, "Center", "None")
        Else
            RndrCell(rTbl, rRow, 10, "0", 6, True, "Center", "None")
        End If
        RendArea.Children.Add(rTbl)
        ' add the render area to the report
        report.Body.Children.Add(RendArea)
        myReader.Close()
        MyConnect.Close()
        ' The reader and connection are already closed here, so the preview holds only the
        ' finished document.
        Dim viewer As SSTPreview.sstPreview = New SSTPreview.sstPreview()
        viewer.ShowDocument(report, SSTPreview.sstPreview.pntAction.View, "")
        viewer = Nothing
        img1.Dispose()
    End Sub
#End Region

#Region "Work Orders By Completion"
    ''' <summary>
    ''' Writes one table line per work order in the order the reader returns them, with no grouping.
    ''' NextAsset and firstCol only drive the first-pass header check.
    ''' </summary>
    Public Sub rptWOCompletionSummary(ByVal rptSQL As String, Optional ByVal RptTitle As String = "Work Orders Completion Summary Report")
        'generates a summary report for a all WOs completed in selected date range
        Dim MyConnect As New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            MyConnect.Open() 'open data reader
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        Dim MyCommand As New OleDb.OleDbCommand(rptSQL, MyConnect)
        Dim myReader As OleDbDataReader = MyCommand.ExecuteReader
        If Not myReader.HasRows Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted",
                "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myReader.Close()
            MyConnect.Close()
            Return
        End If
        'ok, basic report settings
        Dim report As C1PrintDocument = rptBasicSettings(RptTitle, True)
        Dim firstCol As String = "Fenlemex"
        Dim NextAsset As String = ""
        Dim LastAsset As String = ""
        Dim LastAssetID As String = ""
        Dim accum(8) As Double 'in order: Labor, Parts, Contractor, Taxes, Total, Count, actual downtime, Manhours
        Dim RendArea As New C1.C1Preview.RenderArea
        Dim rTbl As New C1.C1Preview.RenderTable
        Dim rRow As Integer = 0
        Dim TotManHours As Double = 0.0
        Dim TotTotal As Double = 0.0 : Dim TotDownTime As Integer = 0
        Dim ThisMH As Double = 0.0
        ' Each pass handles one row, and the loop ends when Read returns False.
        Do While myReader.Read
            NextAsset = "NextRecord"
            If Not IsDBNull(myReader.Item("AssetName")) Then
                NextAsset = myReader.Item("AssetName")
            Else
                NextAsset = "Unassigned"
            End If
            ' firstCol is set to a real name or "Unassigned" after the first row, so this header
            ' block runs only once.
            If firstCol = "Fenlemex" Then 'we are starting
                rTbl.Rows.Insert(0, 0) 'repeats this row on new pages
                rTbl.RowGroups(0, 1).PageHeader = True
                RndrCell(rTbl, 0, 0, "Date Completed", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 1, "Asset ID", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 2, "Asset Description", 6, True, "Center", "None")
                rTbl.Cells(0, 2).SpanCols = 2
                RndrCell(rTbl, 0, 4, "Work Order Subject", 6, True, "Center", "None")
                rTbl.Cells(0, 4).SpanCols = 2
                RndrCell(rTbl, 0, 6, "Labor Hours", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 7, "Down Time", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 8, "Total Costs", 6, True, "Center", "None")
                RndrCell(rTbl, 0, 9, "On-Time", 6, True, "Center", "None")
                For x = 0 To 9
                    rTbl.Cells(0, x).CellStyle.BackColor = Color.Lavender
                Next
                For x = 0 To 7
                    accum(x) = 0
                Next
            End If
            firstCol = NextAsset
            rRow += 1
            If Not IsDBNull(myReader.Item("CompletionDate")) Then
                ' ShortDate formats the completion date with the regional short date pattern.
                RndrCell(rTbl, rRow, 0, FormatDateTime(myReader.Item("CompletionDate"), DateFormat.ShortDate), 6, False, "Center", "None")
            Else
                RndrCell(rTbl, rRow, 0, " ", 6, False, "Center", "None")
            End If
            If Not IsDBNull(myReader.Item("AssetID")) Then
                RndrCell(rTbl, rRow, 1, EquipReference(myReader.Item("AssetID")), 6, False, "Center", "None")
            Else
                RndrCell(rTbl, rRow, 1, " ", 6, False, "Center", "None")
            End If
            If Not IsDBNull(myReader.Item("AssetName")) Then
                RndrCell(rTbl, rRow, 2, myReader.Item("AssetName"), 6, False, "Center", "None")
            Else
                RndrCell(rTbl, rRow, 2, " ", 6, False, "Center", "None")
            End If
            rTbl.Cells(rRow, 2).SpanCols = 2
            If Not IsDBNull(myReader.Item("Subject")) Then
                RndrCell(rTbl, rRow, 4, myReader.Item("Subject"), 6, False, "Center", "None")
            Else
                RndrCell(rTbl, rRow, 4, " ", 6, False, "Center", "None")
            End If
            rTbl.Cells(rRow, 4).SpanCols = 2
            'manhours
            ThisMH = GetActualManHours(myReader.Item("UniqueID"), True)
            TotManHours += ThisMH
            If ThisMH > 0 Then
                RndrCell(rTbl, rRow, 6, FormatNumber(ThisMH, 2), 6, False, "Center", "None")
            Else
                ThisMH = 0
                RndrCell(rTbl, rRow, 6, FormatNumber(ThisMH, 2), 6, False, "Center", "None")
            End If
            If Not IsDBNull(myReader.Item("ActualDownTime")) Then
                RndrCell(rTbl, rRow, 7, TimeToString(myReader.Item("ActualDownTime")), 6, False, "Center", "None")
                ' Only non-null downtime reaches the total; missing values show as a blank cell.
                TotDownTime += myReader.Item("ActualDownTime")
            Else
                RndrCell(rTbl, rRow, 7, " ", 6, False, "Center", "None")
            End If

            If Not IsDBNull(myReader.Item("CostTotal")) Then
                ' A digit count of -1 makes FormatNumber use the regional default number of
                ' decimal places, whereas the totals row forces two.
                RndrCell(rTbl, rRow, 8, FormatNumber(myReader.Item("CostTotal"), -1), 6, False, "Center", "None")
                TotTotal += myReader.Item("CostTotal")
            Else
                RndrCell(rTbl, rRow, 8, "0.00", 6, False, "Center", "None")
            End If
            ' If either date is missing, on-time status cannot be judged and the cell shows "?".
            If IsDBNull(myReader.Item("CompletionDate")) Or IsDBNull(myReader.Item("EndDate")) Then
                RndrCell(rTbl, rRow, 9, "?", 6, False, "Center", "None")
            Else
                ' DateDiff counts day boundaries from EndDate to CompletionDate. Finishing on or
                ' before the due day gives less than 1, so YES. Finishing two days late gives 2,
                ' and the comparison below shows NO.
                If DateDiff(DateInterval.Day, myReader.Item("EndDate"), myReader.Item("CompletionDate")) < 1 Then
                    RndrCell(rTbl, rRow, 9, "YES", 6, False, "Center", "None")
                Else
                    If myReader.Item("CompletionDate") > myReader.Item("EndDate") Then
                        RndrCell(rTbl, rRow, 9, "NO", 6, False, "Center", "None")
                    Else
                        RndrCell(rTbl, rRow, 9, "YES", 6, False, "Center", "None")
                    End If
                End If
            End If
        Loop
        ' Bands rows 2, 4 and so on only when there are more than two data lines. With exactly
        ' two, no row is shaded.
        If rRow > 2 Then
            For y As Integer = 2 To rRow Step 2
                For x = 0 To 9
                    rTbl.Cells(y, x).CellStyle.BackColor = Color.MintCream
                Next
            Next
        End If
        rTbl.Style.GridLines.All = LineDef.Default
        rRow += 1
        ' TOTALS sits in column 0, and the cell at column 1 spans five columns (1 to 5), so the
        ' sums line up under Labor Hours, Down Time and Total Costs.
        RndrCell(rTbl, rRow, 0, "TOTALS", 6, True, "Right", "None")
        rTbl.Cells(rRow, 1).SpanCols = 5
        RndrCell(rTbl, rRow, 6, FormatNumber(TotManHours, 2), 6, True, "Center", "None")
        ' The downtime total is always passed to TimeToString, even when it is zero.
        RndrCell(rTbl, rRow, 7, TimeToString(TotDownTime), 6, True, "Center", "None")
        RndrCell(rTbl, rRow, 8, FormatNumber(TotTotal, 2), 6, True, "Center", "None")
        RndrCell(rTbl, rRow, 9, " ", 6, True, "Center", "None")
        RendArea.Children.Add(rTbl)
        ' add the render area to the report
        report.Body.Children.Add(RendArea)
        ' The preview is shown before the reader and connection are closed, so both stay open
        ' until ShowDocument returns.
        Dim viewer As SSTPreview.sstPreview = New SSTPreview.sstPreview()
        viewer.ShowDocument(report, SSTPreview.sstPreview.pntAction.View, "")
        viewer = Nothing
        myReader.Close()
        MyConnect.Close()
    End Sub
#End Region

#End Region

End Module
