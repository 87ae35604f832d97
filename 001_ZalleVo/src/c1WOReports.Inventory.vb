' Builds C1 print-document reports for work orders: a cost table for each group and a parts
' inventory listing. rptWOCostsGroups works through a data reader that is already positioned, one
' group at a time. For each group it appends a titled table with a total row, and it reports back
' through ByRef arguments whether the reader is exhausted and what the running total is.
' WOInventoryReport reads a work order's title, then walks its WOParts rows. It calls ShowPartRow
' once in header mode to fill row 0, and once per part to look up and render the matching
' Inventory record, then hands the document to the preview. Option Strict Off lets reader values
' flow into strings and doubles without explicit casts.
Option Strict Off
Imports C1.C1Preview
Imports System.Drawing

Partial Module c1WOReports
    ''' <summary>
    ''' Expects rdr to sit on the first row of a group, so the caller must already have called Read.
    ''' Rows are rendered until GroupByTitle gives a different title for the next row. When it
    ''' returns with Done False, the reader is on the first row of the next group, and the caller
    ''' can call again with that group's title. Done becomes True once Read returns False. RptTotal
    ''' is added to, never reset, so its starting value is up to the caller.
    ''' </summary>
    Private Sub rptWOCostsGroups(ByVal rdr As OleDb.OleDbDataReader, ByVal doc As C1PrintDocument, ByVal grpTitle As String, ByVal GrpBy As String, ByRef RptTotal As Double, ByRef Done As Boolean)
        ' Only a starting value; it is overwritten before the loop condition is first tested.
        Dim PrevGroup As String = "NoGroupYet"
        Dim CurrentGroup As String = grpTitle
        Dim GrandTotal As Double = 0
        Dim clr As Color
        Dim fnt As Font

        Dim rArea As New RenderArea
        Dim p1 As RenderParagraph
        Dim tbl As RenderTable
        Dim trow As Integer = 0
        tbl = New RenderTable
        p1 = New RenderParagraph

        clr = Color.Lavender
        fnt = New Font(p1.Style.Font, FontStyle.Bold)
        p1.Content.AddText(CurrentGroup & vbCrLf, fnt, Color.Blue)
        tbl.Rows.Insert(0, 1)
        ' Marking row 0 as a page-header row group makes C1 repeat the column captions at the top
        ' of each page the table spans.
        tbl.RowGroups(0, 1).PageHeader = True
        RndrCell(tbl, trow, 0, "Task ID", 8, True, "Center", "All")
        RndrCell(tbl, trow, 1, "Completed", 8, True, "Center", "All")
        RndrCell(tbl, trow, 2, "Materials", 8, True, "Center", "All")
        RndrCell(tbl, trow, 3, "Labor Costs", 8, True, "Center", "All")
        RndrCell(tbl, trow, 4, "Contractor", 8, True, "Center", "All")
        RndrCell(tbl, trow, 5, "Taxes", 8, True, "Center", "All")
        RndrCell(tbl, trow, 6, "Other", 8, True, "Center", "All")
        RndrCell(tbl, trow, 7, "Total", 8, True, "Center", "All")
        For c = 0 To 7
            tbl.Cells(trow, c).Style.BackColor = clr
        Next

        ' The loop tests at the bottom, so the row the reader is on is always rendered at least
        ' once and a group never gets an empty table body.
        Do
            trow += 1
            ' Null columns get a single space instead of being skipped, so every column of the row
            ' still gets a cell with borders.
            If IsDBNull(rdr("TaskID")) = False Then
                RndrCell(tbl, trow, 0, rdr("TaskID"), 7, False, "Center", "All")
            Else
                RndrCell(tbl, trow, 0, " ", 7, False, "Center", "All")
            End If
            If IsDBNull(rdr("CompletionDate")) = False Then
                RndrCell(tbl, trow, 1, FormatDateTime(rdr("CompletionDate"), DateFormat.ShortDate), 7, False, "Center", "All")
            Else
                RndrCell(tbl, trow, 1, " ", 7, False, "Center", "All")
            End If

            If IsDBNull(rdr("CostParts")) = False Then
                RndrCell(tbl, trow, 2, FormatCurrency(rdr("CostParts"), 2), 7, False, "Center", "All")
            Else
                RndrCell(tbl, trow, 2, " ", 7, False, "Center", "All")
            End If
            If IsDBNull(rdr("CostLabor")) = False Then
                RndrCell(tbl, trow, 3, FormatCurrency(rdr("CostLabor"), 2), 7, False, "Center", "All")
            Else
                RndrCell(tbl, trow, 3, " ", 7, False, "Center", "All")
            End If
            If IsDBNull(rdr("CostContractor")) = False Then
                RndrCell(tbl, trow, 4, FormatCurrency(rdr("CostContractor"), 2), 7, False, "Center", "All")
            Else
                RndrCell(tbl, trow, 4, " ", 7, False, "Center", "All")
            End If
            If IsDBNull(rdr("CostTaxes")) = False Then
                RndrCell(tbl, trow, 5, FormatCurrency(rdr("CostTaxes"), 2), 7, False, "Center", "All")
            Else
                RndrCell(tbl, trow, 5, " ", 8, False, "Center", "All")
            End If
            If IsDBNull(rdr("CostOther")) = False Then
                RndrCell(tbl, trow, 6, FormatCurrency(rdr("CostOther"), 2), 7, False, "Center", "All")
            Else
                RndrCell(tbl, trow, 6, " ", 8, False, "Center", "All")
            End If
            If IsDBNull(rdr("CostTotal")) = False Then
                RndrCell(tbl, trow, 7, FormatCurrency(rdr("CostTotal"), 2), 7, False, "Center", "All")
                ' Only non-null CostTotal values count, e.g. rows with 100, null and 50.25 give a
                ' group total of 150.25. The separate cost columns are not summed, so the total
                ' relies on the stored CostTotal.
                GrandTotal += rdr("CostTotal")
            Else
                RndrCell(tbl, trow, 7, " ", 7, False, "Center", "All")
            End If
            ' Records this row's group before Read moves the reader on; GroupByTitle then works
            ' out the title of the next row.
            PrevGroup = CurrentGroup
            If rdr.Read = True Then
                CurrentGroup = GroupByTitle(rdr, GrpBy, False, "StartDate")
            Else
                Done = True
                Exit Do
            End If
        Loop While CurrentGroup = PrevGroup
        ' Total row: cell 0 has no border, and cell 1 spans columns 1 to 5 as blank filler. The
        ' label and amount sit under the Other and Total columns.
        trow += 1
        RndrCell(tbl, trow, 0, " ", 7, False, "Left", "None")
        tbl.Cells(trow, 1).SpanCols = 5
        RndrCell(tbl, trow, 6, "TOTAL", 7, False, "Center", "All")
        RndrCell(tbl, trow, 7, FormatCurrency(GrandTotal, 2), 7, False, "Center", "All")
        tbl.Cells(trow, 7).Style.TextColor = Color.Blue
        ' Adds the group total to the caller's running report total.
        RptTotal += GrandTotal

        ' The title and the table share one RenderArea, so they enter the document body together.
        rArea.Children.Add(p1)
        rArea.Children.Add(tbl)
        doc.Body.Children.Add(rArea)

    End Sub

    ''' <summary>
    ''' Fills one row of the 12-column parts table. In header mode it writes captions into row 0 and
    ''' ignores PartID, tRow and QtyNeed. Otherwise it looks up the part in Inventory by PartCnt and
    ''' writes QtyNeed plus the stock details into row tRow. Description, Vendor, Manufacturer and
    ''' Location each span two columns, so cells are written at columns 0 to 4, 6, 8 and 10.
    ''' </summary>
    Private Sub ShowPartRow(ByVal PartID As Integer, ByVal Doc As C1PrintDocument, ByVal tbl As RenderTable, ByVal tRow As Integer, ByVal QtyNeed As Integer, Optional ByVal IsHeader As Boolean = False)
        Dim sSQL As String
        Dim rdr As OleDb.OleDbDataReader

        If IsHeader = True Then
            tbl.Rows.Insert(0, 0)
            tbl.RowGroups(0, 1).PageHeader = True
            RndrCell(tbl, 0, 0, "Qty Need", 8, True, "Center", "All")
            RndrCell(tbl, 0, 1, "On Hand", 8, True, "Center", "All")
            RndrCell(tbl, 0, 2, "Reference", 8, True, "Center", "All")
            RndrCell(tbl, 0, 3, "Part No", 8, True, "Center", "All")
            RndrCell(tbl, 0, 4, "Description", 8, True, "Center", "All")
            tbl.Cells(0, 4).SpanCols = 2
            RndrCell(tbl, 0, 6, "Vendor", 8, True, "Center", "All")
            tbl.Cells(0, 6).SpanCols = 2
            RndrCell(tbl, 0, 8, "Manufacturer", 8, True, "Center", "All")
            tbl.Cells(0, 8).SpanCols = 2
            RndrCell(tbl, 0, 10, "Location", 8, True, "Center", "All")
            tbl.Cells(0, 10).SpanCols = 2

        Else
            ' A negative ID returns without writing anything, leaving row tRow empty.
            If PartID < 0 Then Exit Sub
            sSQL = "SELECT * FROM Inventory WHERE PartCnt = " & PartID.ToString
            rdr = WOData.MainDataReader(sSQL)
            ' If no Inventory row matches, nothing is written for this row, yet the caller still
            ' advances its row counter, which leaves a blank row. The reader is closed below in
            ' either case.
            If rdr.HasRows = True Then
                rdr.Read()
                RndrCell(tbl, tRow, 0, QtyNeed.ToString, 8, False, "Center", "None")
                If IsDBNull(rdr("InStockQty")) = False Then
                    RndrCell(tbl, tRow, 1, rdr("InStockQty").ToString, 8, False, "Center", "None")
                Else
                    ' A missing stock quantity shows as 0 rather than blank.
                    RndrCell(tbl, tRow, 1, "0", 8, False, "Center", "None")
                End If
                If IsDBNull(rdr("Reference")) = False Then
                    RndrCell(tbl, tRow, 2, rdr("Reference"), 8, False, "Left", "None")
                Else
                    RndrCell(tbl, tRow, 2, " ", 8, False, "Left", "None")
                End If
                If IsDBNull(rdr("PartNo")) = False Then
                    RndrCell(tbl, tRow, 3, rdr("PartNo"), 8, False, "Left", "None")
                Else
                    RndrCell(tbl, tRow, 3, " ", 8, False, "Left", "None")
                End If
                If IsDBNull(rdr("Description")) = False Then
                    RndrCell(tbl, tRow, 4, rdr("Description"), 8, False, "Left", "None")
                Else
                    RndrCell(tbl, tRow, 4, " ", 8, False, "Left", "None")
                End If
                tbl.Cells(tRow, 4).SpanCols = 2
                If IsDBNull(rdr("Vendor")) = False Then
                    RndrCell(tbl, tRow, 6, rdr("Vendor"), 8, False, "Left", "None")
                Else
                    RndrCell(tbl, tRow, 6, " ", 8, False, "Left", "None")
                End If
                tbl.Cells(tRow, 6).SpanCols = 2
                If IsDBNull(rdr("Manufacturer")) = False Then
                    RndrCell(tbl, tRow, 8, rdr("Manufacturer"), 8, False, "Left", "None")
                Else
                    RndrCell(tbl, tRow, 8, " ", 8, False, "Left", "None")
                End If
                tbl.Cells(tRow, 8).SpanCols = 2
                If IsDBNull(rdr("Location")) = False Then
                    RndrCell(tbl, tRow, 10, rdr("Location"), 8, False, "Left", "None")
                Else
                    RndrCell(tbl, tRow, 10, " ", 8, False, "Left", "None")
                End If
                tbl.Cells(tRow, 10).SpanCols = 2

            End If
            rdr.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds and previews the inventory report for the work order whose UniqueID is TaskID. It
    ''' returns without a preview if the work order is not found, showing a message, or if it has no
    ''' parts, without any message.
    ''' </summary>
    Public Sub WOInventoryReport(ByVal TaskID As Integer)
        Dim sSQL As String
        Dim rdr As OleDb.OleDbDataReader
        Dim cmd As OleDb.OleDbCommand
        Dim cnDB As OleDb.OleDbConnection
        Dim RptTitle As String
        Dim doc As C1PrintDocument
        Dim sstPrev As SSTPreview.sstPreview
        Dim rArea As RenderArea
        Dim tbl As RenderTable
        Dim trow As Integer
        Dim rdr2 As OleDb.OleDbDataReader

        sSQL = "SELECT * FROM WorkOrders WHERE UniqueID = " & TaskID.ToString & " ORDER BY StartDate"

        ' This connection serves only the work-order lookup; the parts reader below comes from
        ' WOData.
        cnDB = New OleDb.OleDbConnection(WOData.WOConnect())
        Try
            cnDB.Open()
        Catch lException As Exception
            MessageBox.Show(lException.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        cmd = New OleDb.OleDbCommand(sSQL, cnDB)
        rdr = cmd.ExecuteReader
        If rdr.HasRows = False Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rdr.Close()
            cnDB.Close()
            Exit Sub
        Else
            rdr.Read()
            ' The title is the Subject placed under a fixed heading and prefixed with the TaskID
            ' when present, e.g. TaskID 42 and Subject Pump give "42 - Work Order Inventory
            ' Report" with "Pump" on the next line.
            RptTitle = "Work Order Inventory Report" & vbCrLf & rdr("Subject")
            If IsDBNull(rdr("TaskID")) = False Then
                RptTitle = rdr("TaskID") & " - " & RptTitle
            End If
            rArea = New RenderArea
            trow = 0
            tbl = New RenderTable
            ' The document is created before the parts check, so when there are no parts it is
            ' dropped without being shown.
            doc = rptBasicSettings(RptTitle, True)
            rdr.Close()

            sSQL = "SELECT * FROM WOParts WHERE WorkID = " & TaskID.ToString
            rdr2 = WOData.WODataReportReader(sSQL, False)

            If rdr2.HasRows = True Then
                Do While rdr2.Read = True
                    ' Only for the first part, the header goes into row 0; trow is then raised so
                    ' that row n holds the nth part.
                    If trow = 0 Then ShowPartRow(rdr2("PartID"), doc, tbl, 0, 0, True)
                    trow += 1
                    ShowPartRow(rdr2("PartID"), doc, tbl, trow, rdr2("QtyNeed"), False)

                Loop
                tbl.Style.GridLines.All = LineDef.Default
                ' Shades the 12 header cells, covering columns 0 to 11 as used by ShowPartRow,
                ' spanned ones included.
                For hc As Short = 0 To 11
                    tbl.Cells(0, hc).Style.BackColor = Color.Bisque
                Next

                rArea.Children.Add(tbl)
                doc.Body.Children.Add(rArea)
            Else
                rdr2.Close()
                cnDB.Close()
                Exit Sub
            End If
            rdr2.Close()
            cnDB.Close()

            sstPrev = New SSTPreview.sstPreview
            ' Hands the finished document to the preview form to be shown on screen.
            sstPrev.ShowDocument(doc, SSTPreview.sstPreview.pntAction.ShowPreview, "")
            sstPrev = Nothing
        End If

    End Sub

End Module
