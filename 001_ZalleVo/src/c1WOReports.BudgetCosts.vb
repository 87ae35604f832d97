' Builds three previewed reports as C1 print documents: a twelve-month budget table for one
' record, a per-category budget breakdown month by month, and a work order cost listing grouped by
' a caller-chosen key. Each public routine runs the SQL it is given, returns early when no rows
' come back, lays cells into a RenderTable through ShowBudgetRow or RndrCell, adds the table to a
' document from rptBasicSettings, shows it in the sstPreview viewer and then disposes it.
' GetBUDAmounts turns a month number into its act_ and bud_ column pair for both budget reports.
' DoCostsRow writes header or data rows for the cost report and keeps the group total through a
' ByRef argument.
Imports System.Drawing.Printing
Imports C1.C1Preview
Imports C1.C1Preview.Export

Imports Stubs.OleDb
Imports System.Drawing
Imports System.Windows.Forms

Partial Module c1WOReports

#Region "Utility Functions"
    ''' <summary>
    ''' Zeroes all three outputs first, then reads the act_ and bud_ columns for month tMon (1 = JAN
    ''' ... 12 = DEC). A null column leaves its amount at 0, and a tMon outside 1 to 12 matches no
    ''' Case, so all three return 0. The argument order is budget, actual, difference.
    ''' </summary>
    Private Sub GetBUDAmounts(ByVal rdr As OleDbDataReader, ByVal tMon As Short, ByRef bBud As Double, ByRef bAct As Double, ByRef bDif As Double)
        Dim IsNull As Boolean
        bBud = 0
        bAct = 0
        bDif = 0

        Select Case tMon
            Case 1
                IsNull = IsDBNull(rdr("act_JAN"))
                If IsNull = False Then bAct = rdr("act_JAN")
                IsNull = IsDBNull(rdr("bud_JAN"))
                If IsNull = False Then bBud = rdr("bud_JAN")
            Case 2
                IsNull = IsDBNull(rdr("act_FEB"))
                If IsNull = False Then bAct = rdr("act_FEB")
                IsNull = IsDBNull(rdr("bud_FEB"))
                If IsNull = False Then bBud = rdr("bud_FEB")
            Case 3
                IsNull = IsDBNull(rdr("act_MAR"))
                If IsNull = False Then bAct = rdr("act_MAR")
                IsNull = IsDBNull(rdr("bud_MAR"))
                If IsNull = False Then bBud = rdr("bud_MAR")
            Case 4
                IsNull = IsDBNull(rdr("act_APR"))
                If IsNull = False Then bAct = rdr("act_APR")
                IsNull = IsDBNull(rdr("bud_APR"))
                If IsNull = False Then bBud = rdr("bud_APR")
            Case 5
                IsNull = IsDBNull(rdr("act_MAY"))
                If IsNull = False Then bAct = rdr("act_MAY")
                IsNull = IsDBNull(rdr("bud_MAY"))
                If IsNull = False Then bBud = rdr("bud_MAY")
            Case 6
                IsNull = IsDBNull(rdr("act_JUN"))
                If IsNull = False Then bAct = rdr("act_JUN")
                IsNull = IsDBNull(rdr("bud_JUN"))
                If IsNull = False Then bBud = rdr("bud_JUN")
            Case 7
                IsNull = IsDBNull(rdr("act_JUL"))
                If IsNull = False Then bAct = rdr("act_JUL")
                IsNull = IsDBNull(rdr("bud_JUL"))
                If IsNull = False Then bBud = rdr("bud_JUL")
            Case 8
                IsNull = IsDBNull(rdr("act_AUG"))
                If IsNull = False Then bAct = rdr("act_AUG")
                IsNull = IsDBNull(rdr("bud_AUG"))
                If IsNull = False Then bBud = rdr("bud_AUG")
            Case 9
                IsNull = IsDBNull(rdr("act_SEP"))
                If IsNull = False Then bAct = rdr("act_SEP")
                IsNull = IsDBNull(rdr("bud_SEP"))
                If IsNull = False Then bBud = rdr("bud_SEP")
            Case 10
                IsNull = IsDBNull(rdr("act_OCT"))
                If IsNull = False Then bAct = rdr("act_OCT")
                IsNull = IsDBNull(rdr("bud_OCT"))
                If IsNull = False Then bBud = rdr("bud_OCT")
            Case 11
                IsNull = IsDBNull(rdr("act_NOV"))
                If IsNull = False Then bAct = rdr("act_NOV")
                IsNull = IsDBNull(rdr("bud_NOV"))
                If IsNull = False Then bBud = rdr("bud_NOV")
            Case 12
                IsNull = IsDBNull(rdr("act_DEC"))
                If IsNull = False Then bAct = rdr("act_DEC")
                IsNull = IsDBNull(rdr("bud_DEC"))
                If IsNull = False Then bBud = rdr("bud_DEC")
        End Select
        ' Difference is budget minus actual, e.g. bud 500 and act 320 give 180, while spending
        ' over budget gives a negative value.
        bDif = bBud - bAct

    End Sub

    ''' <summary>
    ''' Shows budget, actual and difference for each month of the first record returned by strSQL,
    ''' followed by a totals row.
    ''' </summary>
    Public Sub ReportBudgetSingle( _
        ByVal strSQL As String, _
        ByVal strTitle As String)

        Dim newRpt As C1PrintDocument

        Dim idxRow As Integer

        Dim ActMonA As Double
        Dim BudMonA As Double
        Dim DifMonA As Double
        Dim ActYearA As Double = 0
        Dim BudYearA As Double = 0
        Dim DifYearA As Double = 0


        Dim rdrSPP As OleDbDataReader
        rdrSPP = WOData.MainDataReader(strSQL)
        If rdrSPP.HasRows = False Then
            rdrSPP.Close()
            Exit Sub
        End If

        ' Only this first record is read; any further rows in the result are ignored.
        rdrSPP.Read()

        newRpt = rptBasicSettings(strTitle, False)
        idxRow = 0

        Dim ReportTable As New RenderTable
        Dim header As New RenderParagraph
        Dim area1 As New RenderArea
        Dim i As Short

        BudMonA = 0
        ActMonA = 0
        ' The header sits at row 0, so month i lands on row i.
        ShowBudgetRow(ReportTable, 0, "MONTH", "BUDGET", "ACTUAL", "DIFFERENCE", True)

        For i = 1 To 12
            BudMonA = 0
            ActMonA = 0
            DifMonA = 0

            ' The month amounts are also added into the yearly sums below, so TOTALS equals the
            ' sum of the twelve displayed rows.
            GetBUDAmounts(rdrSPP, i, BudMonA, ActMonA, DifMonA)

            ActYearA = ActYearA + ActMonA
            BudYearA = BudYearA + BudMonA
            DifYearA = DifYearA + DifMonA

            ShowBudgetRow(ReportTable, i, MonthName(i, False), _
                FormatCurrency(BudMonA, 2), FormatCurrency(ActMonA, 2), FormatCurrency(DifMonA, 2), False)

        Next
        ' After the For loop i has reached 13, so the totals row goes directly below December.
        ShowBudgetRow(ReportTable, i, "TOTALS", FormatCurrency(BudYearA, 2), _
            FormatCurrency(ActYearA, 2), FormatCurrency(DifYearA, 2), False)

        area1.Children.Add(header)
        area1.Children.Add(ReportTable)
        newRpt.Body.Children.Add(area1)
        Dim Viewer = New SSTPreview.sstPreview
        Viewer.ShowDocument(newRpt, SSTPreview.sstPreview.pntAction.Preview, "")

        Viewer = Nothing
        ' The reader stays open while the preview is shown and is closed only afterwards.
        rdrSPP.Close()

        newRpt.Dispose()
        newRpt = Nothing

    End Sub

    ''' <summary>
    ''' Reads one record per budget category into arrays, then prints, for each month, every
    ''' category's budget, actual and difference with a monthly total, and ends with a yearly total.
    ''' </summary>
    Public Sub ReportBudgetAll( _
        ByVal strSQL As String, _
        ByVal strTitle As String)

        Dim newRpt As C1PrintDocument
        Dim idxRow As Integer

        ' These arrays are Single while GetBUDAmounts works in Double; VB copies each ByRef array
        ' element in and back out, narrowing the result to Single.
        Dim ActMonA(,) As Single
        Dim BudMonA(,) As Single
        Dim DifMonA(,) As Single

        Dim rdr As OleDbDataReader
        rdr = WOData.MainDataReader(strSQL)
        If rdr.HasRows = False Then
            rdr.Close()
            Exit Sub
        End If

        Dim lstBudgetCat() As String
        Dim intIndex As Integer


        ' Upper bound 50 with index 0 unused, so at most 50 categories fit in these arrays.
        lstBudgetCat = New String(50) {}
        Dim MonIndex As Short

        ' First index is the category (1 to intIndex), second is the month (1 to 12); index 0 in
        ' both dimensions is left empty.
        ReDim BudMonA(50, 12)
        ReDim ActMonA(50, 12)
        ReDim DifMonA(50, 12)
        MonIndex = 0
        intIndex = 0
        ' intIndex ends as the number of categories read, and the printing loop runs up to it.
        Do While rdr.Read
            intIndex = intIndex + 1
            lstBudgetCat(intIndex) = rdr("BudCat")

            For MonIndex = 1 To 12
                GetBUDAmounts(rdr, MonIndex, BudMonA(intIndex, MonIndex), ActMonA(intIndex, MonIndex), DifMonA(intIndex, MonIndex))
            Next

        Loop

        rdr.Close()

        newRpt = rptBasicSettings(strTitle, False)
        Dim ReportTable As New RenderTable
        Dim header As New RenderParagraph
        Dim area1 As New RenderArea
        idxRow = 0

        Dim IIa As Integer
        IIa = 0
        Dim BudTotM As Single
        Dim ActTotM As Single
        Dim DifTotM As Single
        Dim BudTotY As Single = 0
        Dim ActTotY As Single = 0
        Dim DifTotY As Single = 0
        ' Each month block is a title row, a header row, one row per category and a totals row.
        ' With 3 categories every block takes 6 rows, so January fills rows 1 to 6 and February
        ' rows 7 to 12.
        For MonIndex = 1 To 12
            BudTotM = 0
            ActTotM = 0
            DifTotM = 0
            idxRow = idxRow + 1
            ' Spanning all 4 columns keeps the month name on one line across the table.
            ReportTable.Cells(idxRow, 0).SpanCols = 4            'force the text to all one column
            ReportTable.Cells(idxRow, 0).Style.TextColor = Color.Blue
            ReportTable.Cells(idxRow, 0).Style.FontBold = True
            ReportTable.Cells(idxRow, 0).Style.FontSize = 14
            ReportTable.Cells(idxRow, 0).Text = MonthName(MonIndex, False)
            idxRow = idxRow + 1
            ShowBudgetRow(ReportTable, idxRow, "CATEGORY", "BUDGET", "ACTUAL", "DIFFERENCE", True)
            For IIa = 1 To intIndex
                idxRow = idxRow + 1
                ShowBudgetRow(ReportTable, idxRow, lstBudgetCat(IIa), _
                    FormatNumber(BudMonA(IIa, MonIndex), 2), FormatNumber(ActMonA(IIa, MonIndex), 2), _
                    FormatNumber(DifMonA(IIa, MonIndex), 2), False)
                BudTotM = BudTotM + BudMonA(IIa, MonIndex)
                ActTotM = ActTotM + ActMonA(IIa, MonIndex)
                DifTotM = DifTotM + DifMonA(IIa, MonIndex)
            Next
            idxRow = idxRow + 1
            ShowBudgetRow(ReportTable, idxRow, "TOTALS", FormatNumber(BudTotM, 2), _
                FormatNumber(ActTotM, 2), FormatNumber(DifTotM, 2), False)
            ' Yearly totals are built from the monthly totals rather than from the arrays again.
            BudTotY = BudTotY + BudTotM
            ActTotY = ActTotY + ActTotM
            DifTotY = DifTotY + DifTotM
        Next

        ' A blank spacer row separates December's block from the grand total.
        idxRow = idxRow + 1
        ReportTable.Cells(idxRow, 0).Text = " "
        idxRow = idxRow + 1
        ShowBudgetRow(ReportTable, idxRow, "TOTALS", FormatNumber(BudTotY, 2), _
            FormatNumber(ActTotY, 2), FormatNumber(DifTotY, 2), False)

        area1.Children.Add(header)
        area1.Children.Add(ReportTable)
        newRpt.Body.Children.Add(area1)
        Dim Viewer = New SSTPreview.sstPreview
        Viewer.ShowDocument(newRpt, SSTPreview.sstPreview.pntAction.Preview, "")

        Viewer = Nothing
        rdr.Close()

        newRpt.Dispose()
        newRpt = Nothing


    End Sub

    ''' <summary>
    ''' In header mode writes the eight column captions at tRow on a lavender background and returns
    ''' without moving tRow. In data mode it first advances tRow, which the caller sees because it
    ''' is ByRef, then writes the current record. A null field shows as a single space.
    ''' </summary>
    Private Sub DoCostsRow(ByRef tRow As Integer, ByRef rtbl1 As C1.C1Preview.RenderTable, _
        ByRef rdr As OleDb.OleDbDataReader, IsHeader As Boolean, ByRef GrpTotal As Double)

        Dim cIndex As Integer

        If IsHeader Then
            RndrCell(rtbl1, tRow, 0, "Task ID", 8, True, "Center", "All")
            RndrCell(rtbl1, tRow, 1, "Completed", 8, True, "Center", "All")
            RndrCell(rtbl1, tRow, 2, "Materials", 8, True, "Center", "All")
            RndrCell(rtbl1, tRow, 3, "Labor Costs", 8, True, "Center", "All")
            RndrCell(rtbl1, tRow, 4, "Contractor", 8, True, "Center", "All")
            RndrCell(rtbl1, tRow, 5, "Taxes", 8, True, "Center", "All")
            RndrCell(rtbl1, tRow, 6, "Other", 8, True, "Center", "All")
            RndrCell(rtbl1, tRow, 7, "Total", 8, True, "Center", "All")
            For cIndex = 0 To 7
                rtbl1.Cells(tRow, cIndex).Style.BackColor = Color.Lavender
            Next
            Exit Sub
        End If
        ' rptWOCosts also adds one to the row before and after each call, so consecutive data rows
        ' in a group land three rows apart.
        tRow = tRow + 1

        If IsDBNull(rdr("TaskID")) = False Then
            RndrCell(rtbl1, tRow, 0, rdr("TaskID"), 7, False, "Center", "All")
        Else
            RndrCell(rtbl1, tRow, 0, " ", 7, False, "Center", "All")
        End If

        If IsDBNull(rdr("CompletionDate")) = False Then
            RndrCell(rtbl1, tRow, 1, FormatDateTime(rdr("CompletionDate"), DateFormat.ShortDate), 7, False, "Center", "All")
        Else
            RndrCell(rtbl1, tRow, 1, " ", 7, False, "Center", "All")
        End If

        If IsDBNull(rdr("CostParts")) = False Then
            RndrCell(rtbl1, tRow, 2, FormatCurrency(rdr("CostParts"), 2), 7, False, "Center", "All")
        Else
            RndrCell(rtbl1, tRow, 2, " ", 7, False, "Center", "All")
        End If
        If IsDBNull(rdr("CostLabor")) = False Then
            RndrCell(rtbl1, tRow, 3, FormatCurrency(rdr("CostLabor"), 2), 7, False, "Center", "All")
        Else
            RndrCell(rtbl1, tRow, 3, " ", 7, False, "Center", "All")
        End If
        If IsDBNull(rdr("CostContractor")) = False Then
            RndrCell(rtbl1, tRow, 4, FormatCurrency(rdr("CostContractor"), 2), 7, False, "Center", "All")
        Else
            RndrCell(rtbl1, tRow, 4, " ", 7, False, "Center", "All")
        End If
        If IsDBNull(rdr("CostTaxes")) = False Then
            RndrCell(rtbl1, tRow, 5, FormatCurrency(rdr("CostTaxes"), 2), 7, False, "Center", "All")
        Else
            RndrCell(rtbl1, tRow, 5, " ", 8, False, "Center", "All")
        End If
        If IsDBNull(rdr("CostOther")) = False Then
            RndrCell(rtbl1, tRow, 6, FormatCurrency(rdr("CostOther"), 2), 7, False, "Center", "All")
        Else
            RndrCell(rtbl1, tRow, 6, " ", 8, False, "Center", "All")
        End If
        If IsDBNull(rdr("CostTotal")) = False Then
            RndrCell(rtbl1, tRow, 7, FormatCurrency(rdr("CostTotal"), 2), 7, False, "Center", "All")
            ' Only non-null CostTotal values add to the running group total; the other cost
            ' columns are display only.
            GrpTotal = GrpTotal + rdr("CostTotal")
        Else
            RndrCell(rtbl1, tRow, 7, " ", 7, False, "Center", "All")
        End If

    End Sub

    ''' <summary>
    ''' Opens its own connection from WOData.WOConnect, shows an error and returns if it cannot
    ''' open, and aborts with a message when the query returns no rows. It then draws a chart of
    ''' CostTotal from the same SQL via rptNumbersChart before listing the records grouped by
    ''' GroupByTitle.
    ''' </summary>
    Public Sub rptWOCosts(ByVal rptSQL As String, ByRef GrpBy As String, _
                Optional ByVal RptTitle As String = "Work Orders Costs Report")

        Dim newRpt As C1PrintDocument
        Dim ShowAnyChart As Boolean
        Dim GrpTotal As Double = 0
        Dim WOConnect As New OleDbConnection(WOData.WOConnect)
        Try
            WOConnect.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim rptCmd As New OleDbCommand(rptSQL, WOConnect)
        Dim rdr As OleDbDataReader = rptCmd.ExecuteReader
        If rdr.HasRows = False Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rdr.Close()
            WOConnect.Close()
            Exit Sub
        End If

        newRpt = rptBasicSettings(RptTitle, False)
        Dim objImage As System.Drawing.Image
        objImage = Nothing

        ShowAnyChart = False
        rptNumbersChart(rptSQL, GrpBy, newRpt, objImage, "CostTotal", 1, "", 0, False, "CompletionDate")

        ' Starting marker meaning no group has been printed yet, so the first record always opens
        ' a group and no total is written ahead of it.
        Dim prevTitle As String = "Hollowell"
        Dim newTitle As String = ""

        Dim area1 As New RenderArea
        Dim rowcount As Integer = 0
        Dim ReportTable As New RenderTable
        Dim header As New RenderParagraph

        Do While rdr.Read
            ' A group is opened whenever the title changes from the previous record, so the SQL
            ' must return rows ordered by the grouping key or a group will appear more than once.
            newTitle = GroupByTitle(rdr, GrpBy, False, "CompletionDate")
            If newTitle <> prevTitle Then
                If prevTitle <> "Hollowell" Then
                    ' Closes the previous group by writing its total in the Total column on the
                    ' row after its last data row, then resets the sum for the new group.
                    RndrCell(ReportTable, rowcount, 7, FormatCurrency(GrpTotal), 7, False, "Center", "None")
                    rowcount = rowcount + 1
                    GrpTotal = 0
                End If
                RndrCell(ReportTable, rowcount, 0, newTitle, 10, True, "Left", "None")
                ' The group title spans six columns and is followed by one blank row before the
                ' header.
                ReportTable.Cells(rowcount, 0).SpanCols = 6
                ReportTable.Cells(rowcount, 0).Style.TextColor = Color.CadetBlue
                rowcount = rowcount + 2
                DoCostsRow(rowcount, ReportTable, rdr, True, GrpTotal)
            End If

            rowcount = rowcount + 1
            DoCostsRow(rowcount, ReportTable, rdr, False, GrpTotal)
            rowcount = rowcount + 1
            prevTitle = newTitle
        Loop
        ' The loop only writes a total when a new group starts, so the last group's total is
        ' written here.
        RndrCell(ReportTable, rowcount, 7, FormatCurrency(GrpTotal), 7, False, "Center", "None")

        area1.Children.Add(header)
        area1.Children.Add(ReportTable)
        newRpt.Body.Children.Add(area1)
        Dim Viewer = New SSTPreview.sstPreview
        Viewer.ShowDocument(newRpt, SSTPreview.sstPreview.pntAction.Preview, "")

        Viewer = Nothing
        ' objImage is disposed only when it holds an image, and only after the preview has
        ' finished with the document.
        If IsNothing(objImage) = False Then
            objImage.Dispose()
        End If


        ' The reader is closed before its connection.
        rdr.Close()
        WOConnect.Close()

        newRpt.Dispose()
        newRpt = Nothing

    End Sub


#End Region

End Module
