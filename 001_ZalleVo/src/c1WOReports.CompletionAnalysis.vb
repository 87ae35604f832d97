' Builds two print-preview reports from caller-supplied SQL. RptCompletionAnalysis tallies work
' orders by type into open, on-time and late counts, then adds sections to a base document in this
' order: a pie chart from rptAnalysisChart, one table per type and a grand-totals table. CodesRpt
' lists records grouped under repair-name headings, each with its own small table and optional
' rich-text delay notes. Both open an OleDb connection, stop with a message when the query returns
' no rows, close the reader and connection in a Finally block, and show the result in sstPreview.
' Option Strict Off lets untyped field values be compared and converted implicitly.
Option Strict Off
Option Explicit On

Imports C1.C1Preview
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraCharts
Imports subs = ZalleVo.modSubprocesses
Partial Module c1WOReports


    ''' <summary>
    ''' The query must return WOType, Status, CompletionDate and EndDate columns, and it runs
    ''' against the connWork connection string.
    ''' </summary>
    Public Sub RptCompletionAnalysis(ByVal rptSQL As String, Optional ByVal rptTitle As String = "Work Order Completion Analysis")
        Dim cnWO As New OleDb.OleDbConnection(connWork)
        Try
            cnWO.Open()
        Catch ex As Exception
            ' The message shows the connection string and the SQL, so the failing source can be
            ' seen directly.
            Dim msg As String = ex.Message & vbCrLf & "Connection:" & vbCrLf & connWork & vbCrLf & vbCrLf & rptSQL
            MessageBox.Show(msg, "RptCompletionAnalysis (OPEN " & "Error)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim readWO As OleDb.OleDbDataReader
        Dim cmdWO As New OleDb.OleDbCommand(rptSQL, cnWO)
        Try
            ' If the command fails, the connection is closed and the exception goes on to the
            ' caller.
            readWO = cmdWO.ExecuteReader
        Catch
            cnWO.Close()
            Throw
        End Try

        ' An empty result only shows a message; no document is built.
        If readWO.HasRows = False Then
            MessageBox.Show("Insufficient data available to create the report. " & "Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            readWO.Close()
            cnWO.Close()
            Exit Sub
        End If


        Dim RecCnt As Integer = 0
        Dim myType As Int16 = 0
        ' The arrays hold indexes 0 to 15 and are indexed by WOType, so a WOType outside that
        ' range raises an exception, and the Finally block below still closes the reader and
        ' connection.
        Dim TT(15) As Integer ' task totals
        Dim TL(15) As Integer ' late totals
        Dim TontTime(15) As Integer ' on-time totals
        Dim TC(15) As Integer ' completed totals
        Dim TOpen(15) As Integer ' open totals
        Try
        Do While readWO.Read
            RecCnt += 1
            myType = readWO("WOType")           'task type index
            TT(myType) += 1         'total in category
            ' is work order completed?
            If IsDBNull(readWO("CompletionDate")) = False And WOStatus(readWO("Status")) = "Completed" Then
                ' DateDiff by day counts calendar-day boundaries and ignores the time. An EndDate
                ' at 17:00 and a completion at 18:00 on the same day give 0, which counts as on
                ' time.
                If DateDiff(DateInterval.Day, readWO("EndDate"), readWO("CompletionDate")) < 1 Then
                    TontTime(myType) += 1
                ElseIf readWO("EndDate") >= readWO("CompletionDate") And WOStatus(readWO("Status")) = "Completed" Then
                    TontTime(myType) += 1
                ElseIf readWO("EndDate") < readWO("CompletionDate") And WOStatus(readWO("Status")) = "Completed" Then
                    TL(myType) += 1
                End If
            Else
                TOpen(myType) += 1
            End If
        Loop
        Finally
            ' The Finally block closes the reader and connection even if a conversion in the loop
            ' throws.
            readWO.Close()
            cnWO.Close()
        End Try
        ' create report of complete (on time) late, and inomplete (open) workorders
        Dim RdC As Integer = 0
        Dim RdL As Integer = 0
        Dim RdOP As Integer = 0
        Dim i As Integer
        ' The grand totals and the chart add up all 16 type slots.
        For i = 0 To 15
            RdC += TontTime(i)
            RdL += TL(i)
            RdOP += TOpen(i)
        Next
        Dim ClassImage As System.Drawing.Image = Nothing
        ' The chart is added first, so it sits at the top of the body, above the type sections.
        Dim pDoc As C1PrintDocument = rptBasicSettings(rptTitle, False)
        ' ClassImage is passed ByRef and receives the chart bitmap, which is disposed after the
        ' preview.
        rptAnalysisChart(pDoc, ClassImage, RdC, RdL, RdOP, 0)
        Dim rtext As String = ""
        Dim rAreaV As C1.C1Preview.RenderArea
        Dim rTabV As C1.C1Preview.RenderTable
        Dim rpara As RenderParagraph
        Dim TAPC, LAPC, OPAPC, OTAPC As Double
        Dim totR As Integer
        Dim ch As Font
        Dim cell As Integer
        ' Only types 0 to 12 get sections, so rows of types 13 to 15 show up only in the chart and
        ' the totals. A type with no rows still adds an empty area and table.
        For i = 0 To 12
            rAreaV = New C1.C1Preview.RenderArea
            rTabV = New C1.C1Preview.RenderTable
            If TT(i) > 0 Then
                rpara = New C1.C1Preview.RenderParagraph
                ch = New Font(rpara.Style.Font, FontStyle.Bold)
                rpara.Content.AddText(vbCrLf & TaskType(i), ch, Color.Blue)
                rAreaV.Children.Add(rpara)

                ' Each percentage is based on that type's own total. For example, 3 late out of 8
                ' scheduled gives 37.5.
                If TL(i) > 0 Then LAPC = CDbl(TL(i) / TT(i)) * 100 Else LAPC = 0
                If TOpen(i) > 0 Then OPAPC = CDbl(TOpen(i) / TT(i)) * 100 Else OPAPC = 0
                If TontTime(i) > 0 Then OTAPC = CDbl(TontTime(i) / TT(i)) * 100 Else OTAPC = 0
                ' Count total completed work orders for this category
                totR = TL(i) + TontTime(i)
                If totR > 0 Then TAPC = CDbl(totR / TT(i)) * 100 Else TAPC = 0

                rtext = TaskType(i)
                rtext = "Total " & TaskType(i) & " Scheduled"
                ' cell is the table row. Rows 0 to 5 hold scheduled, completed, open, a separator,
                ' late and on-time. Each label spans columns 0 to 3, the count goes in column 4,
                ' the percent in column 5, and the separator spans all six columns.
                cell = 0
                RndrCell(rTabV, cell, 0, rtext, 10, False, "Left", "None")
                rTabV.Cells(0, 0).SpanCols = 4
                RndrCell(rTabV, cell, 4, FormatNumber(TT(i)), 10, False, "Left", "None")
                cell += 1
                RndrCell(rTabV, cell, 0, "Total Completed", 10, False, "Left", "None")
                rTabV.Cells(1, 0).SpanCols = 4
                RndrCell(rTabV, cell, 4, FormatNumber(totR), 10, False, "Right", "None")
                RndrCell(rTabV, cell, 5, FormatNumber(TAPC, 1) & " %", 10, False, "Right", "None")
                cell += 1
                RndrCell(rTabV, cell, 0, "Total Open", 10, False, "Left", "None")
                rTabV.Cells(2, 0).SpanCols = 4
                ' determine percent
                RndrCell(rTabV, cell, 4, FormatNumber(TOpen(i)), 10, False, "Right", "None")
                RndrCell(rTabV, cell, 5, FormatNumber(OPAPC, 1) & " %", 10, False, "Right", "None")
                cell += 1
                RndrCell(rTabV, cell, 0, "---------------", 10, False, "Left", "None")
                rTabV.Cells(3, 0).SpanCols = 6
                cell += 1
                RndrCell(rTabV, cell, 0, "Completed Late", 10, False, "Left", "None")
                rTabV.Cells(4, 0).SpanCols = 4
                ' determine percent
                RndrCell(rTabV, cell, 4, FormatNumber(TL(i)), 10, False, "Right", "None")
                RndrCell(rTabV, cell, 5, FormatNumber(LAPC, 1) & " %", 10, False, "Right", "None")
                cell += 1
                RndrCell(rTabV, cell, 0, "Completed On Time", 10, False, "Left", "None")
                rTabV.Cells(5, 0).SpanCols = 4
                RndrCell(rTabV, cell, 4, FormatNumber(TontTime(i)), 10, False, "Right", "None")
                RndrCell(rTabV, cell, 5, FormatNumber(OTAPC, 1) & " %", 10, False, "Right", "None")
            End If
            rAreaV.Children.Add(rTabV)

            pDoc.Body.Children.Add(rAreaV)
        Next

        ' totals for all work orders
        ' determine percentages
        If RdL > 0 Then LAPC = CDbl(RdL / RecCnt) * 100 Else LAPC = 0
        If RdOP > 0 Then OPAPC = CDbl(RdOP / RecCnt) * 100 Else OPAPC = 0
        If RdC > 0 Then OTAPC = CDbl(RdC / RecCnt) * 100 Else OTAPC = 0
        ' Count total completed work orders
        totR = RdL + RdC
        If totR > 0 Then TAPC = CDbl(totR / RecCnt) * 100 Else TAPC = 0

        ' The totals section repeats the per-type table layout, using the summed counts.
        Dim rAreaT As New C1.C1Preview.RenderArea
        Dim RTableT As New C1.C1Preview.RenderTable
        Dim IText As New C1.C1Preview.RenderParagraph
        Dim CHead As New Font(IText.Style.Font, FontStyle.Bold)
        IText.Content.AddText(vbCrLf & "Work Order Totals", CHead, Color.Blue)
        rAreaT.Children.Add(IText)
        rtext = "Work Orders Totals"
        rtext = "Total  Scheduled"
        cell = 0
        RndrCell(RTableT, cell, 0, rtext, 10, False, "Left", "None")
        RTableT.Cells(0, 0).SpanCols = 4
        RndrCell(RTableT, cell, 4, FormatNumber(RecCnt), 10, False, "Left", "None")
        cell += 1
        RndrCell(RTableT, cell, 0, "Total Completed", 10, False, "Left", "None")
        RTableT.Cells(1, 0).SpanCols = 4
        RndrCell(RTableT, cell, 4, FormatNumber(totR), 10, False, "Right", "None")
        RndrCell(RTableT, cell, 5, FormatNumber(TAPC, 1) & " %", 10, False, "Right", "None")
        cell += 1
        RndrCell(RTableT, cell, 0, "Total Open", 10, False, "Left", "None")
        RTableT.Cells(2, 0).SpanCols = 4
        ' determine percent
        RndrCell(RTableT, cell, 4, FormatNumber(RdOP), 10, False, "Right", "None")
        RndrCell(RTableT, cell, 5, FormatNumber(OPAPC, 1) & " %", 10, False, "Right", "None")
        cell += 1
        RndrCell(RTableT, cell, 0, "---------------", 10, False, "Left", "None")
        RTableT.Cells(3, 0).SpanCols = 6
        cell += 1
        RndrCell(RTableT, cell, 0, "Completed Late", 10, False, "Left", "None")
        RTableT.Cells(4, 0).SpanCols = 4
        ' determine percent
        RndrCell(RTableT, cell, 4, FormatNumber(RdL), 10, False, "Right", "None")
        RndrCell(RTableT, cell, 5, FormatNumber(LAPC, 1) & " %", 10, False, "Right", "None")
        cell += 1
        RndrCell(RTableT, cell, 0, "Completed On Time", 10, False, "Left", "None")
        RTableT.Cells(5, 0).SpanCols = 4
        RndrCell(RTableT, cell, 4, FormatNumber(RdC), 10, False, "Right", "None")
        RndrCell(RTableT, cell, 5, FormatNumber(OTAPC, 1) & " %", 10, False, "Right", "None")

        rAreaT.Children.Add(RTableT)
        pDoc.Body.Children.Add(rAreaT)

        ' After the preview call returns, the chart bitmap and the document are disposed.
        Dim ptDoc As New SSTPreview.sstPreview
        ptDoc.ShowDocument(pDoc, 0, "")
        ptDoc = Nothing
        If ClassImage IsNot Nothing Then ClassImage.Dispose()

        pDoc.Dispose()
        pDoc = Nothing
    End Sub
    ''' <summary>
    ''' Draws a 3D pie of the three counts with frmCharts.Chart1, exports it to a PNG in the temp
    ''' folder, loads that file into MyImg, and appends it in a table cell to Doc's body.
    ''' </summary>
    Private Sub rptAnalysisChart(ByVal Doc As C1.C1Preview.C1PrintDocument, ByRef MyImg As System.Drawing.Image, ByVal TonTime As Integer, ByVal TLate As Integer, ByVal TOpen As Integer, Optional ByVal setColor As Int16 = 0)
        Dim chartLabel As String = ""
        Dim series As New Series(chartLabel, ViewType.Pie3D)
        Dim pallet As String = "Nature Colors"
        If setColor = 1 Then
            pallet = "Northern Lights"
        ElseIf setColor = 2 Then
            pallet = "The Trees"
        ElseIf setColor = 3 Then
            pallet = "Office"
        End If

        pallet = "Office"

        ' The order in which points are added sets the slice order: Open, Late, On-Time.
        series.Points.Add(New SeriesPoint("Open", New Double() {TOpen}))
        series.Points.Add(New SeriesPoint("Late", New Double() {TLate}))
        series.Points.Add(New SeriesPoint("On-Time", New Double() {TonTime}))

        ' The file name is fixed, so each call overwrites the previous chart image.
        Dim fName As String = TempFolderPath() & "\" & "Default" & ".png"
        Try
            With frmCharts.Chart1
                .AppearanceName = "Nature Colors"
                .PaletteName = pallet
                .PaletteBaseColorNumber = 0
                .Series.Clear()
                .Series.Add(series)
                .ExportToImage(fName, System.Drawing.Imaging.ImageFormat.Png)
                ' The chart is disposed inside the Try block. The form is disposed after it,
                ' whether or not the export succeeded.
                .Dispose()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Report Chart", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        frmCharts.Dispose()

        Dim rAreaC As New C1.C1Preview.RenderArea
        Dim ImgAlign As New C1.C1Preview.ImageAlign
        ImgAlign.KeepAspectRatio = True
        ImgAlign.StretchHorz = True
        ImgAlign.StretchVert = True
        Dim rImage As New C1.C1Preview.RenderImage(MyImg, ImgAlign)
        rAreaC.Children.Add(rImage)

        Dim rTabC As New C1.C1Preview.RenderTable

        Try
            ' Image.FromFile keeps the file locked until the image is disposed, which is why the
            ' caller disposes ClassImage. If loading fails, a message is shown and the table cell
            ' stays empty.
            MyImg = Image.FromFile(fName)
            rTabC.Cells(0, 0).Image = MyImg
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Report Chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        rAreaC.Children.Add(rTabC)
        Doc.Body.Children.Add(rAreaC)

    End Sub

    ''' <summary>
    ''' A heading is printed whenever RepairName differs from the previous row's. Rows must
    ''' therefore be sorted by repair name to get one heading per code. The connection string comes
    ''' from WOData.WOConnect().
    ''' </summary>
    Public Sub CodesRpt(ByVal rptSql As String, Optional ByVal rptTitle As String = "Repair Codes Report")
        Dim cn As New OleDb.OleDbConnection(WOData.WOConnect())
        Try
            cn.Open()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End Try
        Dim cmd As New OleDb.OleDbCommand(rptSql, cn)
        Dim readCodes As OleDb.OleDbDataReader

        Try
            readCodes = cmd.ExecuteReader
        Catch
            cn.Close()
            Throw
        End Try
        ' As in RptCompletionAnalysis, an empty result shows a message, closes everything and
        ' builds no document.
        If readCodes.HasRows = False Then
            MessageBox.Show("Insufficient data available to create the report. " & "Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            readCodes.Close()
            cn.Close()
            Exit Sub
        End If

        Dim pDoc As C1PrintDocument = rptBasicSettings(rptTitle, False)

        Dim rAreaCodes As New C1.C1Preview.RenderArea
        Dim tabReportID As Integer = 0

        ' This starting value makes the first row print a heading, unless its name happens to
        ' equal it.
        Dim lastCode As String = "Wexley"
        Dim repairCode As String = ""
        Dim rTabV As C1.C1Preview.RenderTable
        Dim RP As String
        Try
        Do While readCodes.Read
            ' Each record gets its own table. tabReportID stays 0, so every record occupies row 0
            ' of its table.
            rTabV = New C1.C1Preview.RenderTable

            If IsDBNull(readCodes("RepairName")) = False Then
                repairCode = readCodes("RepairName")
            Else
                ' All rows with a null repair name fall under one "Unknown Repair Code" heading.
                repairCode = "Unknown Repair Code"
            End If

            If repairCode <> lastCode Then
                Dim rAreaRptID As New C1.C1Preview.RenderParagraph
                Dim chRptID As New Font(rAreaRptID.Style.Font, FontStyle.Bold)

                rAreaRptID.Content.AddText(repairCode, chRptID, Color.Blue)
                rAreaCodes.Children.Add(rAreaRptID)
                lastCode = repairCode
            End If

            RndrCell(rTabV, tabReportID, 0, "Completion:", 10, False, "Left", "None")
            If IsDBNull(readCodes("CompletionDate")) = False Then
                RndrCell(rTabV, tabReportID, 1, FormatDateTime(readCodes("CompletionDate"), DateFormat.ShortDate), 10, False, "Left", "None")
            Else
                RndrCell(rTabV, tabReportID, 1, " ", 10, False, "Left", "None")
            End If
            Dim tDesc As String = ""
            ' The description is TaskID followed by Subject. When Subject is null the cell is
            ' blank, even if a TaskID exists.
            If IsDBNull(readCodes("TaskID")) = False Then
                tDesc = readCodes("TaskID") & " "
            End If
            If IsDBNull(readCodes("Subject")) = False Then
                tDesc += readCodes("Subject")
                RndrCell(rTabV, tabReportID, 2, tDesc, 10, False, "Left", "None")
            Else
                RndrCell(rTabV, tabReportID, 2, " ", 10, False, "Left", "None")
            End If
            ' The description spans columns 2 to 6 so long subjects stay on one row.
            rTabV.Cells(tabReportID, 2).SpanCols = 5
            rAreaCodes.Children.Add(rTabV)

            ' Delays text is rendered as rich text directly under that record's table.
            If IsDBNull(readCodes("Delays")) = False Then
                RP = readCodes("Delays")
                Dim rRichText As New C1.C1Preview.RenderRichText(RP)
                rAreaCodes.Children.Add(rRichText)
            End If
        Loop
        Finally
            readCodes.Close()
            cn.Close()
        End Try
        ' The whole area is added only after the loop finishes. An exception while reading closes
        ' the reader and connection and goes to the caller without a preview.
        pDoc.Body.Children.Add(rAreaCodes)
        Dim ptDoc As New SSTPreview.sstPreview
        ptDoc.ShowDocument(pDoc, 0, "")
        ptDoc = Nothing
    End Sub

End Module
