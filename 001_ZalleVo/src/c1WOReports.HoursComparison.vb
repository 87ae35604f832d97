Imports C1.C1Preview

Partial Module c1WOReports

    ''' <summary>
    ''' Projected (WOLabor.HoursNeed) against actual (WOLabor.HoursWorked) labour time of every work
    ''' order the query returns, with the difference and the totals. The times are minutes.
    ''' </summary>
    Public Sub rptManHoursCompare(ByVal rptSQL As String, Optional ByVal RptTitle As String = "Man Hours Comparison Report")
        Dim Conn As New OleDb.OleDbConnection(WOConnect)
        Try
            Conn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim cmd As New OleDb.OleDbCommand(rptSQL, Conn)
        Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader()
        If Not rdr.HasRows Then
            MessageBox.Show("Insufficient data available to create the report. " &
            "Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rdr.Close()
            Conn.Close()
            Exit Sub
        End If
        Dim c1doc As C1PrintDocument = rptBasicSettings(RptTitle, False)

        Dim ra As New RenderArea
        Dim rtbl As New RenderTable
        Dim tRow As Int32 = 0
        Dim c As Integer
        Dim rptP As Double = 0
        Dim rptA As Double = 0
        Dim totP As Double = 0
        Dim totA As Double = 0

        ' Row 0 is the header. Subject spans columns 1 to 3 and Difference spans columns 6 and 7,
        ' so the table is eight columns wide (0 to 7). That is why the colouring and shading loops
        ' run to 7.
        rtbl.Rows.Insert(0, 0)
        ' Marking row 0 as a page header repeats it at the top of every printed page.
        rtbl.RowGroups(0, 1).PageHeader = True
        RndrCell(rtbl, 0, 0, "Task ID", 6, True, "Center", "None")
        RndrCell(rtbl, 0, 1, "Subject", 6, True, "Center", "None")
        rtbl.Cells(0, 1).SpanCols = 3
        RndrCell(rtbl, 0, 4, "Projected Time", 6, True, "Center", "None")
        RndrCell(rtbl, 0, 5, "Actual Time", 6, True, "Center", "None")
        RndrCell(rtbl, 0, 6, "Difference", 6, True, "Center", "None")
        rtbl.Cells(0, 6).SpanCols = 2
        For c = 0 To 7
            rtbl.Cells(0, c).CellStyle.BackColor = Color.LightBlue
        Next
        ' tRow counts data rows after the header, so the first record lands on row 1.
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
            rtbl.Cells(tRow, 1).SpanCols = 3
            ' Both calls use the same UniqueID. The call with False fills the Projected Time
            ' column and the call with True fills the Actual Time column.
            rptP = GetActualManHours(rdr("UniqueID"), False)
            rptA = GetActualManHours(rdr("UniqueID"), True)
            ' The totals add the unrounded values, while each cell rounds with CInt. Two rows of
            ' 10.4 each show 10, but their total of 20.8 shows as 21.
            totP += rptP
            totA += rptA
            RndrCell(rtbl, tRow, 4, TimeToString(CInt(rptP)), 8, False, "Center", "None")
            RndrCell(rtbl, tRow, 5, TimeToString(CInt(rptA)), 8, False, "Center", "None")
            ' The difference is actual minus projected, so a positive value means more time was
            ' worked than projected.
            RndrCell(rtbl, tRow, 6, TimeDifference(rptA - rptP), 8, False, "Center", "None")
            rtbl.Cells(tRow, 6).SpanCols = 2
        End While
        ' Shading starts at row 2 and covers every second row, so with two or fewer data rows no
        ' row is shaded. The totals row is added after this loop and is never shaded.
        If tRow > 2 Then
            For c = 2 To tRow Step 2
                For x As Integer = 0 To 7
                    rtbl.Cells(c, x).CellStyle.BackColor = Color.AliceBlue
                Next
            Next
        End If
        ' The reader and connection can close before the totals row is built, because totP and
        ' totA already hold every value it needs.
        rdr.Close()
        Conn.Close()

        ' The totals row follows the last data row directly, with no empty row before it.
        tRow += 1
        RndrCell(rtbl, tRow, 0, " ", 8, False, "Center", "None")
        RndrCell(rtbl, tRow, 1, "TOTALS", 8, True, "Center", "None")
        rtbl.Cells(tRow, 1).SpanCols = 3
        RndrCell(rtbl, tRow, 4, TimeToString(CInt(totP)), 8, True, "Center", "None")
        RndrCell(rtbl, tRow, 5, TimeToString(CInt(totA)), 8, True, "Center", "None")
        RndrCell(rtbl, tRow, 6, TimeDifference(totA - totP), 8, True, "Center", "None")
        rtbl.Cells(tRow, 6).SpanCols = 2
        rtbl.Style.GridLines.All = LineDef.Default
        ra.Children.Add(rtbl)
        c1doc.Body.Children.Add(ra)

        Dim fv As New SSTPreview.sstPreview
        fv.ShowDocument(c1doc, SSTPreview.sstPreview.pntAction.Preview, "")
        fv = Nothing
    End Sub

    ''' <summary>
    ''' A signed time, e.g. "-1 hrs 30 mins" when the actual time is 90 minutes under the projected.
    ''' </summary>
    Private Function TimeDifference(ByVal minutes As Double) As String
        ' CInt rounds before the test, so -0.4 and 0.5 (banker's rounding gives 0) both return the
        ' unsigned zero text.
        If CInt(minutes) = 0 Then Return "0 hrs 0 mins"
        ' Negative minutes are negated before formatting, so TimeToString only receives values of
        ' zero or more, and the sign is added here.
        If minutes < 0 Then Return "-" & TimeToString(CInt(-minutes))
        Return "+" & TimeToString(CInt(minutes))
    End Function

    ''' <summary>
    ''' Prints the instruction library of one type (Instructions.InsType: 1 PM, 2 Safety, 10 work
    ''' instructions), each entry under its title.
    ''' </summary>
    Public Sub RptPrintInstructions(ByVal InsType As Integer)
        Dim RptTitle As String
        ' Any InsType other than 1 or 2 gets the "Work Instructions" title. The query still
        ' filters on the exact value, so 5 prints only type 5 rows under that title.
        Select Case InsType
            Case 1
                RptTitle = "Recurring (PM) Instructions"
            Case 2
                RptTitle = "Safety Instructions"
            Case Else
                RptTitle = "Work Instructions"
        End Select

        Dim Conn As New OleDb.OleDbConnection(WOConnect)
        Try
            Conn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' OleDb binds ? placeholders by position, so the single parameter added below fills it.
        ' Sorting by Title prints the entries alphabetically.
        Dim cmd As New OleDb.OleDbCommand("SELECT Title, Instructions FROM Instructions WHERE InsType = ? ORDER BY Title", Conn)
        cmd.Parameters.AddWithValue("InsType", InsType)
        Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader()
        If Not rdr.HasRows Then
            MessageBox.Show("Insufficient data available to create the report. " &
            "Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rdr.Close()
            Conn.Close()
            Exit Sub
        End If
        Dim c1doc As C1PrintDocument = rptBasicSettings(RptTitle, False)

        While rdr.Read
            ' A null title or null instruction text becomes an empty string, so the Trim test
            ' below treats null text the same as empty text.
            Dim Title As String = If(IsDBNull(rdr("Title")), "", rdr("Title"))
            Dim Text As String = If(IsDBNull(rdr("Instructions")), "", rdr("Instructions"))
            ' An entry without text still lists its title.
            If Trim(Text) = "" Then
                SubSection(c1doc, Title)
            Else
                RTFComments(c1doc, Text, Title)
            End If
        End While
        ' The reader and connection close before the preview opens, since the document already
        ' holds every entry.
        rdr.Close()
        Conn.Close()

        Dim fv As New SSTPreview.sstPreview
        fv.ShowDocument(c1doc, SSTPreview.sstPreview.pntAction.Preview, "")
        fv = Nothing
    End Sub

End Module
