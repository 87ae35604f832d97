' Builds three print-preview reports from OLE DB query results: projected or actual man hours per
' task, work order costs grouped by a caller-chosen key, and a time card. A fourth helper formats
' one four-column budget row. Each report runs the caller's SQL on a connection opened from
' WOConnect and fills a RenderTable row by row from the reader. It adds the table to a document
' from rptBasicSettings and hands the document to sstPreview. The cost report relies on its group
' helper to consume reader rows and leave the reader on the first row of the next group.
Imports Stubs.OleDb
Imports C1.C1Preview

Partial Friend Module c1WOReports
  ''' <summary>
  ''' Layout is eight grid columns: Task ID in 0, Subject spanned over 1–4, minutes in 5, and a
  ''' formatted time spanned over 6–7, with a TOTALS row appended after the data.
  ''' </summary>
  Public Sub rptManHours(ByVal rptSQL As String, Optional ByVal RptTitle As String = "Projected Man Hours Report", _
    Optional ByVal rptActual As Boolean = False)
    Dim Conn As New OleDbConnection(WOConnect)
    Try
      Conn.Open()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End Try
    Dim rdr As OleDbDataReader = Nothing
    Try
    Dim cmd As New OleDbCommand(rptSQL, Conn)
    rdr = cmd.ExecuteReader()
    If Not rdr.HasRows Then
      MessageBox.Show("Insufficient data available to create the report. " & _
      "Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
      rdr.Close()
      Conn.Close()
      ' Exit Sub inside the Try still runs the Finally block.
      Exit Sub
    End If
    Dim c1doc As C1PrintDocument = rptBasicSettings(RptTitle, False)

    Dim ra As New RenderArea
    Dim rtbl As New RenderTable
    Dim tRow As Int32 = 0
    Dim c As Integer
    Dim rptT As Double = 0
    Dim rptM As Double = 0
    Dim tM As Double = 0

    rtbl.Rows.Insert(0, 0)
    ' Marking the header row group as a page header repeats the column titles on every printed
    ' page.
    rtbl.RowGroups(0, 1).PageHeader = True
    RndrCell(rtbl, 0, 0, "Task ID", 6, True, "Center", "None")
    RndrCell(rtbl, 0, 1, "Subject", 6, True, "Center", "None")
    rtbl.Cells(0, 1).SpanCols = 4
    If Not rptActual Then
      RndrCell(rtbl, 0, 5, "Minutes", 6, True, "Center", "None")
    Else
      RndrCell(rtbl, 0, 5, "Minutes", 6, True, "Center", "None")
    End If
    If Not rptActual Then
      RndrCell(rtbl, 0, 6, "Estimated Time", 6, True, "Center", "None")
    Else
      RndrCell(rtbl, 0, 6, "Actual Time", 6, True, "Center", "None")
    End If
    For c = 0 To 7
      rtbl.Cells(0, c).CellStyle.BackColor = Color.LightBlue
    Next
    rtbl.Cells(0, 6).SpanCols = 2
    While rdr.Read
      tRow += 1
      If Not IsDBNull(rdr("TaskID")) Then
        RndrCell(rtbl, tRow, 0, rdr("TaskID"), 8, False, "Center", "None")
      Else
        RndrCell(rtbl, tRow, 0, " ", 8, False, "Center", "None")
      End If
      If Not IsDBNull(rdr("Subject")) Then
        RndrCell(rtbl, tRow, 1, rdr("Subject"), 8, False, "Center", "None")
      Else
        RndrCell(rtbl, tRow, 1, " ", 8, False, "Center", "None")
      End If
      rtbl.Cells(tRow, 1).SpanCols = 4
      rptM = 0
      ' rptActual is passed through to GetActualManHours, so the same loop yields estimated or
      ' actual figures; only the header text in column 6 differs between the two modes.
      rptM = GetActualManHours(rdr("UniqueID"), rptActual)
      RndrCell(rtbl, tRow, 5, FormatNumber(rptM, 2), 8, False, "Center", "None")
      rptT += rptM
      ' CInt rounds to the nearest whole number, with halves going to the even value, before
      ' TimeToString, so 90.5 becomes 90 and 91.5 becomes 92.
      RndrCell(rtbl, tRow, 6, TimeToString(CInt(rptM)), 8, False, "Center", "None")
      rtbl.Cells(tRow, 6).SpanCols = 2
    End While
    ' Row 0 is the header and data rows run 1..tRow, so shading every even row alternates colours;
    ' with 5 data rows, rows 2 and 4 get AliceBlue.
    If tRow > 2 Then
      For c = 2 To tRow Step 2
        For x As Integer = 0 To 7
          rtbl.Cells(c, x).CellStyle.BackColor = Color.AliceBlue
        Next
      Next
    End If
    rdr.Close()
    Conn.Close()

    ' The totals row reuses the running sum rptT for both the numeric column and the time column,
    ' with the same CInt rounding as each data row.
    tRow += 1
    RndrCell(rtbl, tRow, 0, " ", 8, False, "Center", "None")
    RndrCell(rtbl, tRow, 1, "TOTALS", 8, True, "Center", "None")
    rtbl.Cells(tRow, 1).SpanCols = 4
    RndrCell(rtbl, tRow, 5, FormatNumber(rptT, 2), 8, True, "Center", "None")

    RndrCell(rtbl, tRow, 6, TimeToString(CInt(rptT)), 8, False, "Center", "None")
    rtbl.Cells(tRow, 6).SpanCols = 2
    rtbl.Style.GridLines.All = LineDef.Default
    ra.Children.Add(rtbl)
    c1doc.Body.Children.Add(ra)

    Dim fv As New SSTPreview.sstPreview
    fv.ShowDocument(c1doc, SSTPreview.sstPreview.pntAction.Preview, "")
    fv = Nothing
    Finally
      If rdr IsNot Nothing Then rdr.Close()
      Conn.Close()
    End Try
  End Sub
  ''' <summary>
  ''' Prints one titled table per group and a grand total below them. GrpBy is passed to
  ''' GroupByTitle, which is given the reader's current row to produce each group heading.
  ''' </summary>
  Public Sub rptWOProjectedCosts(ByVal rptSQL As String, ByRef GrpBy As String, Optional ByVal RptTitle As String = "Work Orders Costs Report")
    Dim RptTotal As Double = 0
    Dim Conn As New OleDbConnection(WOConnect)
    Try
      Conn.Open()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End Try
    Dim rdr As OleDbDataReader = Nothing
    Try
    Dim cmd As New OleDbCommand(rptSQL, Conn)
    rdr = cmd.ExecuteReader()
    If Not rdr.HasRows Then
      MessageBox.Show("Insufficient data available to create the report. " & _
        "Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
      rdr.Close()
      Conn.Close()
      Exit Sub
    End If
    ' Everything from this point onward runs only when at least one row exists, so the first Read
    ' below is expected to succeed.
    Dim c1doc As C1PrintDocument = rptBasicSettings(RptTitle, False)
    Dim rpFont As Font
    Dim ThispImage As Image = Nothing
    Dim Done As Boolean = False
    Dim CoName As String = "Fenlemex"
    Dim grpTitle As String = ""
    Dim ra As New RenderArea
    Dim c As Integer = 0

    ' Positions the reader on the first row before the loop. After that, rptWOEstimatedCostsGroups
    ' does all further reads and sets Done when the reader runs out.
    rdr.Read()
    Do Until Done
      If Not Done Then
        grpTitle = GroupByTitle(rdr, GrpBy, False, "StartDate")
        ' Each call adds one group's table to c1doc and adds that group's total into RptTotal by
        ' reference.
        rptWOEstimatedCostsGroups(rdr, c1doc, grpTitle, GrpBy, RptTotal, Done)
      End If
    Loop
    Dim pr As New RenderParagraph
    Dim pTitle As String = "GRAND TOTAL: " & FormatCurrency(RptTotal, 1)
    rpFont = New Font(pr.Style.Font, FontStyle.Bold)
    pr.Content.AddText(vbCrLf & pTitle, rpFont, Color.Blue)
    ra.Children.Add(pr)
    c1doc.Body.Children.Add(ra)
    Dim fv As New SSTPreview.sstPreview
    fv.ShowDocument(c1doc, SSTPreview.sstPreview.pntAction.Preview, "")
    fv = Nothing

    If Not IsNothing(ThispImage) Then ThispImage.Dispose()
    c1doc.Dispose()
    c1doc = Nothing
    Finally
      If rdr IsNot Nothing Then rdr.Close()
      Conn.Close()
    End Try
  End Sub
  ''' <summary>
  ''' Called with the reader already on the first row of a group. It renders rows until GroupByTitle
  ''' gives a different title or the reader ends, so the reader is left on the next group's first
  ''' row. Done becomes True only at the end of data.
  ''' </summary>
  Private Sub rptWOEstimatedCostsGroups(ByVal rdr As OleDbDataReader, ByVal doc As C1PrintDocument, ByVal grpTitle As String, _
  ByVal GrpBy As String, ByRef RptTotal As Double, ByRef Done As Boolean)
    Dim tWOTotal As Double = 0
    Dim CoName As String = "Fenlemex"
    Dim ntTotal As Double
    Dim ThisGrpTitle As String = grpTitle
    Dim lastTitle As String
    Dim costContractors As Double
    Dim c As Integer
    Dim rpFont As Font
    Dim clr As Color
    Dim tRow As Int32 = 0

    Dim ra As New RenderArea
    Dim rtbl As New RenderTable
    Dim pr As New RenderParagraph

    clr = Color.Lavender
    rpFont = New Font(pr.Style.Font, FontStyle.Bold)
    pr.Content.AddText(ThisGrpTitle & vbCrLf, rpFont, Color.Blue)

    rtbl.Rows.Insert(0, 1)
    rtbl.RowGroups(0, 1).PageHeader = True
    RndrCell(rtbl, tRow, 0, "Task ID", 8, True, "Center", "All")
    RndrCell(rtbl, tRow, 1, "Start Date", 8, True, "Center", "All")
    RndrCell(rtbl, tRow, 2, "Materials", 8, True, "Center", "All")
    RndrCell(rtbl, tRow, 3, "Labor Costs", 8, True, "Center", "All")
    RndrCell(rtbl, tRow, 4, "Contractor", 8, True, "Center", "All")
    RndrCell(rtbl, tRow, 5, "Taxes", 8, True, "Center", "All")
    RndrCell(rtbl, tRow, 6, "Other", 8, True, "Center", "All")
    RndrCell(rtbl, tRow, 7, "Total", 8, True, "Center", "All")
    For c = 0 To 7
      rtbl.Cells(tRow, c).Style.BackColor = clr
    Next

    ' ntTotal and costContractors are overwritten for each row rather than summed. Only CostTotal
    ' goes into the group total.
    ntTotal = 0
    costContractors = 0
    Do
      tRow += 1
      If Not IsDBNull(rdr("TaskID")) Then
        RndrCell(rtbl, tRow, 0, rdr("TaskID"), 7, False, "Center", "All")
      Else
        RndrCell(rtbl, tRow, 0, " ", 7, False, "Center", "All")
      End If
      If Not IsDBNull(rdr("StartDate")) Then
        RndrCell(rtbl, tRow, 1, FormatDateTime(rdr("StartDate"), vbShortDate), 7, False, "Center", "All")
      Else
        RndrCell(rtbl, tRow, 1, " ", 7, False, "Center", "All")
      End If

      ' Materials come from WOPartsCosts and labor from WOLaborCosts, both keyed by UniqueID,
      ' while contractor, taxes, other and total come straight from the row.
      ntTotal = WOPartsCosts(rdr("UniqueID"), True)
      RndrCell(rtbl, tRow, 2, FormatCurrency(ntTotal, 2), 7, False, "Center", "All")
      costContractors = WOLaborCosts(rdr("UniqueID"), True)
      RndrCell(rtbl, tRow, 3, FormatCurrency(costContractors, 2), 7, False, "Center", "All")
      If Not IsDBNull(rdr("CostContractor")) Then
        RndrCell(rtbl, tRow, 4, FormatCurrency(rdr("CostContractor"), 2), 7, False, "Center", "All")
      Else
        RndrCell(rtbl, tRow, 4, " ", 7, False, "Center", "All")
      End If
      If Not IsDBNull(rdr("CostTaxes")) Then
        RndrCell(rtbl, tRow, 5, FormatCurrency(rdr("CostTaxes"), 2), 7, False, "Center", "All")
      Else
        RndrCell(rtbl, tRow, 5, " ", 8, False, "Center", "All")
      End If
      If Not IsDBNull(rdr("CostOther")) Then
        RndrCell(rtbl, tRow, 6, FormatCurrency(rdr("CostOther"), 2), 7, False, "Center", "All")
      Else
        RndrCell(rtbl, tRow, 6, " ", 8, False, "Center", "All")
      End If
      If Not IsDBNull(rdr("CostTotal")) Then
        RndrCell(rtbl, tRow, 7, FormatCurrency(rdr("CostTotal"), 2), 7, False, "Center", "All")
        ' A null CostTotal leaves the group total unchanged, so the printed TOTAL sums only rows
        ' that have a value.
        tWOTotal += rdr("CostTotal")
      Else
        RndrCell(rtbl, tRow, 7, " ", 7, False, "Center", "All")
      End If
      lastTitle = ThisGrpTitle
      ' The next row is read here, not at the loop top. Its title is compared with the current
      ' one, so a change ends this group without losing that row.
      If rdr.Read Then
        ThisGrpTitle = GroupByTitle(rdr, GrpBy, False, "StartDate")
      Else
        Done = True
        Exit Do
      End If
      If ThisGrpTitle <> lastTitle Then Exit Do
    Loop

    tRow += 1
    RndrCell(rtbl, tRow, 0, " ", 7, False, "Left", "None")
    ' Columns 0–5 of the totals row are left blank (1–5 spanned), putting the label and amount
    ' under the Other and Total columns.
    rtbl.Cells(tRow, 1).SpanCols = 5
    RndrCell(rtbl, tRow, 6, "TOTAL", 7, False, "Center", "All")
    RndrCell(rtbl, tRow, 7, FormatCurrency(tWOTotal, 2), 7, False, "Center", "All")
    rtbl.Cells(tRow, 7).Style.TextColor = Color.Blue
    RptTotal += tWOTotal

    ra.Children.Add(pr)
    ra.Children.Add(rtbl)
    doc.Body.Children.Add(ra)
  End Sub

  ''' <summary>
  ''' Lists time records in a nine-column table, inserting a heading row whenever the grouping key
  ''' changes and a TOTALS row of estimated and actual time for the group just finished.
  ''' </summary>
  Public Sub rptTimeCard(ByVal rptSql As String, ByVal GrpBy As String, _
  Optional ByVal rptTitle As String = "Time Card")
    ' Any runtime error jumps to BailOut, which shows the error text together with the SQL that
    ' was run.
    On Error GoTo BailOut
    Dim Conn As New OleDbConnection(WOConnect)

    Conn.Open()

    Dim cmd As New OleDbCommand(rptSql, Conn)
    Dim rdr As OleDbDataReader = cmd.ExecuteReader()
    If Not rdr.HasRows Then
      MessageBox.Show("Insufficient data available to create the report. " & _
      "Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
      rdr.Close()
      Conn.Close()
      Exit Sub
    End If
    Dim c1doc As C1PrintDocument = rptBasicSettings(rptTitle, True)
    Dim rtbl As New RenderTable
    Dim ra As New RenderArea
    Dim pr As New RenderParagraph
    Dim rpFont As Font
    Dim clr As Color
    clr = Color.Lavender
    rpFont = New Font(pr.Style.Font, FontStyle.Bold)
    Dim tptRow As Int32 = 0
    Dim c As Integer
    Dim tmpStr As String
    Dim grpDisplayDate As String = ""
    Dim Tech As String = ""
    ' dtFirst holds the previous row's group key. Its initial value is a sentinel that matches no
    ' real key, so the first row opens a heading without writing a totals row first.
    Dim dtFirst As String = "Mightly Mouse"
    Dim ProfName As String = ""
    Dim tTD As Integer
    Dim tED As Integer

    rtbl.Rows.Insert(0, 1)
    rtbl.RowGroups(0, 1).PageHeader = True
    RndrCell(rtbl, tptRow, 0, "Date", 8, True, "Center", "All")
    RndrCell(rtbl, tptRow, 1, "Job Description", 8, True, "Center", "All")
    rtbl.Cells(tptRow, 1).SpanCols = 3
    RndrCell(rtbl, tptRow, 4, "Employee", 8, True, "Center", "All")
    RndrCell(rtbl, tptRow, 5, "Project", 8, True, "Center", "All")
    RndrCell(rtbl, tptRow, 6, "Contractor", 8, True, "Center", "All")
    RndrCell(rtbl, tptRow, 7, "Est Time", 8, True, "Center", "All")
    RndrCell(rtbl, tptRow, 8, "Act Time", 8, True, "Center", "All")
    For c = 0 To 8
      rtbl.Cells(tptRow, c).Style.BackColor = clr
    Next

    Do While rdr.Read()
      Tech = "Unknown"
      ProfName = "Unknown"
      grpDisplayDate = "Unknown Date"
      If Not IsDBNull(rdr("EmployeeName")) Then
        ProfName = rdr("EmployeeName")
      End If
      If Not IsDBNull(rdr("RecDate")) Then
        grpDisplayDate = FormatDateTime(rdr("RecDate"), vbShortDate)
      End If

      ' Tech is the grouping key. An unmatched GrpBy or a null source column leaves it as
      ' "Unknown", so such rows fall into one shared group. "Date - Employee" groups by date
      ' alone.
      Select Case GrpBy
        Case "Employee - Date"
          If Not IsDBNull(rdr("EmployeeName")) Then
            Tech = ProfName
          End If
        Case "Date - Employee"
          If Not IsDBNull(rdr("RecDate")) Then
            Tech = FormatDateTime(rdr("RecDate"), vbShortDate)
          End If
        Case "Work Orders - Date"
          If Not IsDBNull(rdr("TaskID")) Then
            Tech = rdr("TaskID")
          End If
        Case "Projects"
          If Not IsDBNull(rdr("Project")) Then
            Tech = rdr("Project")
          End If
        Case "Vendors"
          If Not IsDBNull(rdr("VendorName")) Then
            Tech = rdr("VendorName")
          End If
      End Select

      ' With keys A, A, B: the first A heading is at row 1, data at 2, the second A at 3. For B,
      ' tptRow reaches 4, the A totals go at 5, the B heading at 6 and its data at 7, leaving row
      ' 4 blank.
      tptRow += 1
      If Tech <> dtFirst Then
        If dtFirst <> "Mightly Mouse" Then
          tptRow += 1
          RndrCell(rtbl, tptRow, 6, "TOTALS", 8, False, "Center", "None")
          RndrCell(rtbl, tptRow, 7, TimeToString(tED), 8, False, "Right", "All")
          RndrCell(rtbl, tptRow, 8, TimeToString(tTD), 8, False, "Right", "All")
          tTD = 0
          tED = 0
          tptRow += 1
        End If
        RndrCell(rtbl, tptRow, 0, Tech, 12, True, "Left", "None")
        ' The group heading spans all nine columns.
        rtbl.Cells(tptRow, 0).SpanCols = 9
        rtbl.Cells(tptRow, 0).Style.TextColor = Color.CadetBlue
        tptRow += 1
      End If

      If Not IsDBNull(rdr("RecDate")) Then
        RndrCell(rtbl, tptRow, 0, FormatDateTime(rdr("RecDate"), vbShortDate), 8, False, "Center", "All")
      Else
        RndrCell(rtbl, tptRow, 0, " ", 8, False, "Left", "All")
      End If
      If Not IsDBNull(rdr("Subject")) Then
        RndrCell(rtbl, tptRow, 1, rdr("Subject"), 8, False, "Left", "All")
      Else
        RndrCell(rtbl, tptRow, 1, " ", 8, False, "Left", "All")
      End If
      rtbl.Cells(tptRow, 1).SpanCols = 3
      If Not IsDBNull(rdr("EmployeeName")) Then
        RndrCell(rtbl, tptRow, 4, rdr("EmployeeName"), 8, False, "Left", "All")
      Else
        RndrCell(rtbl, tptRow, 4, " ", 8, False, "Left", "All")
      End If
      If Not IsDBNull(rdr("Project")) Then
        RndrCell(rtbl, tptRow, 5, rdr("Project"), 8, False, "Left", "All")
      Else
        RndrCell(rtbl, tptRow, 5, " ", 8, False, "Left", "All")
      End If
      If Not IsDBNull(rdr("VendorName")) Then
        RndrCell(rtbl, tptRow, 6, rdr("VendorName"), 8, False, "Left", "All")
      Else
        RndrCell(rtbl, tptRow, 6, " ", 8, False, "Left", "All")
      End If
      If Not IsDBNull(rdr("EstTime")) Then
        ' tED and tTD are Integer sums of the raw EstTime and ActTime values. They are reset only
        ' when a new group starts.
        tED += rdr("EstTime")
        RndrCell(rtbl, tptRow, 7, TimeToString(CInt(rdr("EstTime"))), 8, False, "Right", "All")
      Else
        RndrCell(rtbl, tptRow, 7, " ", 8, False, "Left", "All")
      End If
      If Not IsDBNull(rdr("ActTime")) Then
        tTD += rdr("ActTime")
        RndrCell(rtbl, tptRow, 8, TimeToString(CInt(rdr("ActTime"))), 8, False, "Right", "All")
      Else
        RndrCell(rtbl, tptRow, 8, " ", 8, False, "Left", "All")
      End If
      dtFirst = Tech
    Loop
    ' The last group never sees a key change, so its totals are written here after the loop.
    tptRow += 1
    RndrCell(rtbl, tptRow, 6, "TOTALS", 8, False, "Center", "None")
    RndrCell(rtbl, tptRow, 7, TimeToString(tED), 8, False, "Right", "All")
    RndrCell(rtbl, tptRow, 8, TimeToString(tTD), 8, False, "Right", "All")
    ra.Children.Add(pr)
    ra.Children.Add(rtbl)
    c1doc.Body.Children.Add(ra)

    Dim fv As New SSTPreview.sstPreview
    fv.ShowDocument(c1doc, SSTPreview.sstPreview.pntAction.Preview, "")
    fv = Nothing

    rdr.Close()
    Conn.Close()
    c1doc.Dispose()
    c1doc = Nothing
    Exit Sub

' Reached only through On Error. rdr and Conn are checked or closed here because the error may
' have happened before or after they were used.
BailOut:
    tmpStr = Err.Description & vbCrLf & vbCrLf & rptSql
    MessageBox.Show(tmpStr, "Time Card Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
    If rdr IsNot Nothing Then rdr.Close()
    Conn.Close()
  End Sub
  ''' <summary>
  ''' Writes category, budget, actual and difference into columns 0–3 of row tRow. A "TOTALS"
  ''' category makes the whole row bold, and IsHeader shades it Lavender.
  ''' </summary>
  Private Sub ShowBudgetRow(ByRef ctbl As RenderTable, ByVal tRow As Int32, _
    ByVal strCat As String, ByVal strBud As String, ByVal strAct As String, _
    ByVal strDiff As String, Optional ByVal IsHeader As Boolean = False)
    Dim clr As Color = Color.Lavender

    RndrCell(ctbl, tRow, 0, strCat, 10, False, "Center", "All")
    RndrCell(ctbl, tRow, 1, strBud, 10, False, "Center", "All")
    RndrCell(ctbl, tRow, 2, strAct, 10, False, "Center", "All")
    RndrCell(ctbl, tRow, 3, strDiff, 10, False, "Center", "All")
    ' Val reads only a leading number, so "-12.50" turns red, while text starting with another
    ' character, such as "($12.50)", reads as 0 and keeps the default colour.
    If Val(strDiff) < 0 Then ctbl.Cells(tRow, 3).Style.TextColor = Color.Red
    Dim x As Integer
    Dim c As Int16
    If strCat = "TOTALS" Then
      For x = 0 To 3
        ctbl.Cells(tRow, x).Style.FontBold = True
      Next
    End If
    If IsHeader Then
      For c = 0 To 3
        ctbl.Cells(tRow, c).Style.BackColor = clr
      Next
    End If
  End Sub

End Module
