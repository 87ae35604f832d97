Imports C1.C1Preview

''' <summary>
''' The work orders planner: the open work orders that fall in the chosen range of dates (a week
''' from the date picked in frmScheduler's calendar), in a grid that can be previewed, printed and
''' exported to PDF or Excel.
''' </summary>
Public Class ucWOPlanner
    ''' <summary>
    ''' Holds the rows from the last successful load. The grid, the printed report and the Excel
    ''' export all read from it, so they show the same set until the next load.
    ''' </summary>
    Private dtPlanner As New DataTable("WorkOrders")

    Private Sub ucWOPlanner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A default week is set only when the control has no start date yet, so a date set through
        ' ChangeDate before the control loads is kept.
        If Not IsDate(dateStart.EditValue) Then ChangeDate(Today)
    End Sub

    ''' <summary>
    ''' Shows the week that starts on the given date.
    ''' </summary>
    Public Sub ChangeDate(ByVal NewDate As Date)
        dateStart.EditValue = NewDate.Date
        ' The end is six days after the start, so the range covers seven days including both ends:
        ' a start on a Monday gives Monday to the following Sunday.
        dateEnd.EditValue = NewDate.Date.AddDays(6)
        LoadPlanner()
    End Sub

    ''' <summary>
    ''' Reads the work orders not yet completed that run on any day of the range, with their
    ''' status and assigned mechanics as text.
    ''' </summary>
    Private Sub LoadPlanner()
        ' Both pickers must hold dates; otherwise nothing is reloaded and the grid keeps its rows.
        If Not IsDate(dateStart.EditValue) Or Not IsDate(dateEnd.EditValue) Then Exit Sub
        Dim dStart As Date = CDate(dateStart.EditValue).Date
        Dim dEnd As Date = CDate(dateEnd.EditValue).Date
        ' A reversed range is narrowed to the start day alone rather than returning nothing.
        If dEnd < dStart Then dEnd = dStart

        Me.Cursor = Cursors.WaitCursor
        ' Rows are read into a new table that replaces dtPlanner only at the end, so a failed read
        ' leaves the shown rows as they were.
        Dim dt As New DataTable("WorkOrders")
        Dim Names As New Dictionary(Of Integer, String)
        Try
            ' An order matches when it starts before the day after dEnd and ends on or after
            ' dStart; an order with no EndDate counts as ending on its start day. Status < 9
            ' leaves out Completed and the codes after it in WOStatus.
            Dim sql As String = "SELECT UniqueID, TaskID, Subject, StartDate, StartTime, EndDate, EndTime, Status, " & _
                                "Assign1, Assign2, Assign3, AssetName, Location FROM WorkOrders " & _
                                "WHERE StartDate < ? AND COALESCE(EndDate, StartDate) >= ? AND Status < 9 " & _
                                "ORDER BY StartDate, TaskID"
            Dim da As New OleDb.OleDbDataAdapter(sql, WOData.WOConnect)
            ' OleDb binds ? placeholders by position, not by name, so these values must stay in
            ' placeholder order: the exclusive end first, then the start.
            da.SelectCommand.Parameters.AddWithValue("@EndDate", dEnd.AddDays(1))
            da.SelectCommand.Parameters.AddWithValue("@StartDate", dStart)
            da.Fill(dt)

            ' Names come from the main database and work orders from the work database, so they
            ' are joined here in code; a repeated EmployID keeps the last name read.
            Dim daNames As New OleDb.OleDbDataAdapter("SELECT EmployID, Name FROM Employees", WOData.MainConnect)
            Dim dtNames As New DataTable
            daNames.Fill(dtNames)
            For Each r As DataRow In dtNames.Rows
                Names(CInt(r("EmployID"))) = r("Name").ToString
            Next
        Catch ex As Exception
            ' The cursor is reset here because Exit Sub skips the reset at the end.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Work Orders Planner", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        dt.Columns.Add("StatusName", GetType(String))
        dt.Columns.Add("Mechanics", GetType(String))
        For Each r As DataRow In dt.Rows
            If Not IsDBNull(r("Status")) Then r("StatusName") = WOStatus(CInt(r("Status")))
            Dim Mechs As New List(Of String)
            For Each fld As String In New String() {"Assign1", "Assign2", "Assign3"}
                ' An empty slot or an ID with no employee row is skipped. With Assign1 4, Assign2
                ' null and Assign3 7, both known, the two names appear in field order; with none
                ' found, Mechanics is empty text.
                If Not IsDBNull(r(fld)) AndAlso Names.ContainsKey(CInt(r(fld))) Then Mechs.Add(Names(CInt(r(fld))))
            Next
            r("Mechanics") = String.Join(", ", Mechs)
        Next
        ' Marks the rows unchanged, so the two computed columns are not held as pending edits.
        dt.AcceptChanges()
        dtPlanner = dt
        bsPlanner.DataSource = dtPlanner
        ' Set again so the grid lays out its columns from the new table.
        GridControl1.DataSource = bsPlanner
        lblCount.Text = dtPlanner.Rows.Count.ToString & " work order(s)"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        LoadPlanner()
    End Sub

    ''' <summary>
    ''' The shown columns of the grid, in their order: the caption and field of each.
    ''' </summary>
    Private Function PlannerColumns() As List(Of DevExpress.XtraGrid.Columns.GridColumn)
        ' The report and the Excel export both take their columns from this, so hiding or moving a
        ' grid column changes both.
        Return GridView1.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
    End Function

    Private Function CellText(ByVal r As DataRow, ByVal col As DevExpress.XtraGrid.Columns.GridColumn) As String
        ' Every visible grid column must name a column of dtPlanner, including the computed
        ' StatusName and Mechanics, or this lookup throws.
        Dim v As Object = r(col.FieldName)
        If IsDBNull(v) Then Return ""
        ' Dates print as short dates, so any time part is not shown.
        If TypeOf v Is Date Then Return FormatDateTime(CDate(v), DateFormat.ShortDate)
        Return v.ToString
    End Function

    ''' <summary>
    ''' The planner as a landscape report: a title line with the range, then one table row per
    ''' work order.
    ''' </summary>
    Private Function PlannerDocument() As C1PrintDocument
        Dim Title As String = "Work Orders Planner: " & FormatDateTime(CDate(dateStart.EditValue), DateFormat.ShortDate) & _
                              " - " & FormatDateTime(CDate(dateEnd.EditValue), DateFormat.ShortDate)
        Dim doc As C1PrintDocument = rptBasicSettings(Title, True)
        Dim tbl As New RenderTable
        Dim cols As List(Of DevExpress.XtraGrid.Columns.GridColumn) = PlannerColumns()
        Dim c As Integer
        For c = 0 To cols.Count - 1
            ' Row 0 holds the bold captions with a rule below them; work orders start at row 1.
            tbl.Cells(0, c).Text = cols(c).Caption
            tbl.Cells(0, c).Style.FontBold = True
            tbl.Cells(0, c).Style.Borders.Bottom = New LineDef("1pt", Color.Black)
        Next
        Dim iRow As Integer = 1
        For Each r As DataRow In dtPlanner.Rows
            For c = 0 To cols.Count - 1
                tbl.Cells(iRow, c).Text = CellText(r, cols(c))
            Next
            iRow += 1
        Next
        ' Row 0 is repeated at the top of each printed page.
        tbl.RowGroups(0, 1).PageHeader = True
        doc.Body.Children.Add(tbl)
        Return doc
    End Function

    Public Sub PreviewPlanner()
        Dim ptDoc As New SSTPreview.sstPreview
        ptDoc.ShowDocument(PlannerDocument(), SSTPreview.sstPreview.pntAction.Preview, "")
    End Sub

    Public Sub ExportPDF()
        Dim fName As String = AskFileName("PDF file (*.pdf)|*.pdf", "WOPlanner.pdf")
        If fName = "" Then Exit Sub
        Dim ptDoc As New SSTPreview.sstPreview
        ' ShowDocument returns False after showing its own error, so the confirmation appears only
        ' after a successful export.
        If ptDoc.ShowDocument(PlannerDocument(), SSTPreview.sstPreview.pntAction.exportFile, fName) Then
            MessageBox.Show("The planner was saved to " & fName, "Export to PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Saves the planner as a file; fileType 2 is an Excel workbook, anything else a PDF.
    ''' </summary>
    Public Sub SaveFileAS(ByVal fileType As Integer)
        ' Any code other than 2, such as 0 or 1, goes to the PDF export.
        If fileType <> 2 Then
            ExportPDF()
            Exit Sub
        End If
        Dim fName As String = AskFileName("Excel workbook (*.xlsx)|*.xlsx", "WOPlanner.xlsx")
        If fName = "" Then Exit Sub
        Try
            Using book As New DevExpress.Spreadsheet.Workbook
                Dim ws As DevExpress.Spreadsheet.Worksheet = book.Worksheets(0)
                Dim cols As List(Of DevExpress.XtraGrid.Columns.GridColumn) = PlannerColumns()
                Dim c As Integer
                For c = 0 To cols.Count - 1
                    ws.Cells(0, c).Value = cols(c).Caption
                    ws.Cells(0, c).Font.Bold = True
                Next
                Dim iRow As Integer = 1
                For Each r As DataRow In dtPlanner.Rows
                    For c = 0 To cols.Count - 1
                        ' Cells get typed values rather than CellText's strings, so numbers and
                        ' dates stay numeric in the workbook; null fields leave the cell empty.
                        If Not IsDBNull(r(cols(c).FieldName)) Then ws.Cells(iRow, c).Value = r(cols(c).FieldName)
                        ' Date cells get the m/d/yyyy format whatever the machine's short-date
                        ' setting, unlike the printed report.
                        If TypeOf r(cols(c).FieldName) Is Date Then ws.Cells(iRow, c).NumberFormat = "m/d/yyyy"
                    Next
                    iRow += 1
                Next
                book.SaveDocument(fName)
            End Using
            MessageBox.Show("The planner was saved to " & fName, "Export to Excel", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Export to Excel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function AskFileName(ByVal Filter As String, ByVal DefaultName As String) As String
        Using dlg As New SaveFileDialog
            dlg.Filter = Filter
            dlg.FileName = DefaultName
            ' Cancelling returns empty text, which both callers treat as a signal to stop.
            If dlg.ShowDialog() <> DialogResult.OK Then Return ""
            Return dlg.FileName
        End Using
    End Function

End Class
