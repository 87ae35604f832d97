' Builds spreadsheet reports by running a caller-supplied SQL query through OleDb, reading the
' rows once in order, and writing cells through the clsRpts helper before showing the sheet. The
' dates summary gives each row a group title from GroupByDates and totals count, parts, labor,
' total cost and downtime per type index. It calls ShowGroup each time the title changes. The
' location summary counts runs of the same asset within each location, using AssetInfo to look up
' each asset's reference, description and maker. Both reports need the query to return the rows of
' a group next to each other; SSTest writes a fixed sample layout.
Option Explicit On
Imports DevExpress.Spreadsheet
Module modExcelReports
    ''' <summary>
    ''' Sheet shared by SSTest and SSDatesSummary, each of which assigns it a new sheet from
    ''' setSpread; ssLocationSummary uses a local of the same name instead, and ShowGroup receives
    ''' the sheet as a parameter.
    ''' </summary>
    Dim SS1 As Worksheet

    ''' <summary>
    ''' Turns the current reader row's date column into a group title, so rows with equal titles are
    ''' totalled together; UseSmallTitles picks the short form of each title, and strDateField names
    ''' the column to read.
    ''' </summary>
    Private Function GroupByDates(ByVal rdr As OleDb.OleDbDataReader, ByVal GroupBy As String, Optional ByVal UseSmallTitles As Boolean = False, Optional ByVal strDateField As String = "StartDate") As String
        Dim GrpTitle As String
        Dim iOffset, iWeekday As Integer
        Dim dStart As Date
        If UseSmallTitles Then
            GrpTitle = "???"
        Else
            GrpTitle = "Unassigned"
        End If
        ' A null or non-date value returns the fallback title ("???" short, "Unassigned" long), so
        ' such rows form their own group.
        If IsDBNull(rdr(strDateField)) OrElse Not IsDate(rdr(strDateField)) Then Return GrpTitle
        Select Case GroupBy
            Case "Weekly", "Weeks"
                iOffset = 0
                dStart = CDate(rdr(strDateField))
                ' With Sunday as day 1, the offset is the number of days back to the preceding
                ' Sunday; a Wednesday gives Weekday 4 and offset 3, so dStart moves back three
                ' days and every day of that week shares one title.
                iWeekday = Weekday(dStart, FirstDayOfWeek.Sunday)
                If iWeekday > 1 Then
                    iOffset = iWeekday - 1
                    dStart = DateAdd(DateInterval.Day, 0 - iOffset, dStart)
                End If
                If UseSmallTitles Then
                    GrpTitle = FormatDateTime(dStart, DateFormat.ShortDate)
                Else
                    GrpTitle = "Week Starting: " & FormatDateTime(dStart, DateFormat.ShortDate)
                End If
            Case "Monthly", "Months"
                If Not IsDBNull(rdr(strDateField)) Then
                    If UseSmallTitles Then
                        ' The short form joins the abbreviated month and two-digit year; the long
                        ' form spells out the month and four-digit year.
                        GrpTitle = Format(rdr(strDateField), "MMMyy")
                    Else
                        GrpTitle = "Month of " & Format(rdr(strDateField), "MMMM - yyyy")
                    End If
                End If
            Case "Months-Open"
                ' The check reads the StartDate column while the title is formatted from
                ' strDateField, so both columns must exist in the query.
                If Not IsDBNull(rdr("StartDate")) Then GrpTitle = Format(rdr(strDateField), "MMMM - yyyy")
            Case "Quarters"
                If Not IsDBNull(rdr(strDateField)) Then
                    ' The month picks the quarter; month 5 gives "Q2- yy" in the short form or
                    ' "April - June yyyy" in the long form, with the year taken from the same
                    ' value.
                    Select Case Month(CDate(rdr(strDateField)))
                        Case 1, 2, 3
                            If UseSmallTitles Then
                                GrpTitle = "Q1- " & Format(rdr(strDateField), "yy")
                            Else
                                GrpTitle = "January - March " & Format(rdr(strDateField), "yyyy")
                            End If
                        Case 4, 5, 6
                            If UseSmallTitles Then
                                GrpTitle = "Q2- " & Format(rdr(strDateField), "yy")
                            Else
                                GrpTitle = "April - June " & Format(rdr(strDateField), "yyyy")
                            End If
                        Case 7, 8, 9
                            If UseSmallTitles Then
                                GrpTitle = "Q3-" & Format(rdr(strDateField), "yy")
                            Else
                                GrpTitle = "July - September " & Format(rdr(strDateField), "yyyy")
                            End If
                        Case 10, 11, 12
                            If UseSmallTitles Then
                                GrpTitle = "Q4-" & Format(rdr(strDateField), "yy")
                            Else
                                GrpTitle = "October - December " & Format(rdr(strDateField), "yyyy")
                            End If
                    End Select
                End If
            Case "Years"
                If Not IsDBNull(rdr(strDateField)) Then GrpTitle = "Year: " & Format(rdr(strDateField), "yyyy")
            Case Else
                ' An unknown GroupBy gives every row the same title, so the whole report becomes
                ' one group.
                GrpTitle = "Dates"
        End Select
        Return GrpTitle
    End Function

    ''' <summary>
    ''' Writes a fixed test layout (coloured title cells, a header row, twelve type rows) to a new
    ''' sheet and shows it; it reads no data.
    ''' </summary>
    Public Sub SSTest()
        Dim iRow As Integer
        Dim baseRpt As New smcSpreadrpts.clsRpts
        SS1 = baseRpt.setSpread("Test Report")
        baseRpt.DoCell(SS1, 3, 3, "Normal Blue", True, 16, 1, 2, 0, 5, 1)
        baseRpt.DoCell(SS1, 4, 3, "Cadet Blue", True, 16, 4, 2, 0, 5, 1)
        baseRpt.DoCell(SS1, 5, 3, "TDark Cyan", True, 16, 5, 2, 0, 5, 1)
        baseRpt.DoCell(SS1, 7, 3, "Normal Red", False, 16, 2, 0, 3, 0, 0)
        baseRpt.DoRangeBorderBG(SS1, 3, 3, 7, 8, 3, 1, 1, 2)
        iRow = 9
        baseRpt.DoCell(SS1, iRow, 4, "Labor", False, 10, 0, 2, 0, 0, 0)
        baseRpt.DoCell(SS1, iRow, 5, "Parts", False, 10, 0, 2, 0, 0, 0)
        baseRpt.DoCell(SS1, iRow, 6, "Downtime", False, 10, 0, 2, 0, 0, 0)
        baseRpt.DoCell(SS1, iRow, 9, "Count", False, 10, 0, 2, 0, 0, 0)

        baseRpt.DoRangeBorderBG(SS1, iRow, 4, iRow, 9, 2, 1, 4, 0)
        baseRpt.DoHeightWidth(SS1, 4, 4, 4, 9, 250)
        ' Writes rows 10 to 21, one per type index 0 to 11; the count column shows 3 times the
        ' index, so index 4 gives " 12", with the leading space that Str adds to positive numbers.
        For tType As Integer = 0 To 11
            iRow += 1
            baseRpt.DoCell(SS1, iRow, 0, TaskType(tType), False, 10, 0, 0, 0, 3, 0)
            baseRpt.DoCell(SS1, iRow, 9, Str(3 * tType), False, 10, 0, 0, 0, 0, 0)
        Next
        iRow = 15
        baseRpt.DoRangeBorderBG(SS1, 10, 0, 21, 9, 0, 1, 3, 0)
        baseRpt.DoRowColumnCount(SS1, 30, 10)
        SS1.Cells(1, 1).Value = "test test"
        baseRpt.ShowSpread()
        baseRpt = Nothing

    End Sub

    ''' <summary>
    ''' Reads the query rows in order and starts a new group whenever GroupByDates returns a
    ''' different title; it sums the figures of each group per WOType index and writes each finished
    ''' group with ShowGroup, which advances iRow.
    ''' </summary>
    Public Sub SSDatesSummary(ByVal RptSQL As String, ByVal GrpBy As String, ByVal DateType As String, ByVal RptTitle As String)
        ' DateType picks the column used for grouping; any value not listed keeps StartDate.
        Dim strDateField As String = "StartDate"
        Select Case DateType
            Case "Request Dates"
                strDateField = "DateCreated"
            Case "Scheduled End"
                strDateField = "EndDate"
            Case "Completion Dates"
                strDateField = "CompletionDate"
        End Select
        If Trim(RptSQL) = "" Then
            MessageBox.Show("SQL String is empty", "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The connection string comes from WOData.WOConnect; on an open or execute failure the
        ' error and SQL text are shown and the report is abandoned.
        Dim connMain As New OleDb.OleDbConnection(WOData.WOConnect)
        Dim readRecords As OleDb.OleDbDataReader
        Try
            connMain.Open()
            Dim dataCommand = New OleDb.OleDbCommand(RptSQL, connMain)
            readRecords = dataCommand.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + vbCrLf + RptSQL, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        If Not readRecords.HasRows Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            readRecords.Close()
            connMain.Close()
            Exit Sub
        End If
        Dim baseRpt As New smcSpreadrpts.clsRpts
        SS1 = baseRpt.setSpread("Dates Summary Report")

        Dim iRow, c As Integer
        ' "Fenlemex" means no group has been read yet, so the first title change does not print an
        ' empty group.
        Dim GrpName As String = "", oldGrp As String = "Fenlemex"

        ' Fifteen slots (0 to 14) per measure, indexed by the WOType value; ShowGroup writes only
        ' slots 0 to 11.
        Dim GroupTotal(), GroupDowntime(), GroupParts(), GroupLabor(), GroupCount() As Double
        ReDim GroupTotal(14)
        ReDim GroupDowntime(14)
        ReDim GroupParts(14)
        ReDim GroupLabor(14)
        ReDim GroupCount(14)
        Dim igrp As Integer
        For igrp = 0 To 14
            GroupTotal(igrp) = 0
            GroupDowntime(igrp) = 0
            GroupParts(igrp) = 0
            GroupLabor(igrp) = 0
            GroupCount(igrp) = 0
        Next igrp
        iRow = 3
        c = 0
        Do While readRecords.Read

            GrpName = GroupByDates(readRecords, GrpBy, False, strDateField)
            ' A title change ends the previous group, which is written and then zeroed, so each
            ' group's totals start from nothing.
            If GrpName <> oldGrp Then
                If oldGrp <> "Fenlemex" Then
                    ShowGroup(SS1, iRow, oldGrp, GroupTotal, GroupDowntime, GroupParts, GroupLabor, GroupCount)
                    For igrp = 0 To 14
                        GroupTotal(igrp) = 0
                        GroupDowntime(igrp) = 0
                        GroupParts(igrp) = 0
                        GroupLabor(igrp) = 0
                        GroupCount(igrp) = 0
                    Next igrp
                End If
            End If
            ' Rows with a null type or null date column add nothing to the totals, but they still
            ' update oldGrp below.
            If Not IsDBNull(readRecords("WOType")) And Not IsDBNull(readRecords(strDateField)) Then
                ' WOType is used directly as the array index, so its values must fall within 0 to
                ' 14.
                c = CInt(readRecords("WOType"))
                GroupCount(c) += 1
                ' Each cost and downtime column is added only when it is not null and reads as a
                ' number, so blank or text values leave the sums unchanged.
                If Not IsDBNull(readRecords("CostParts")) Then If IsNumeric(readRecords("CostParts")) Then GroupParts(c) += readRecords("CostParts")
                If Not IsDBNull(readRecords("CostLabor")) Then If IsNumeric(readRecords("CostLabor")) Then GroupLabor(c) += readRecords("CostLabor")
                If Not IsDBNull(readRecords("CostTotal")) Then If IsNumeric(readRecords("CostTotal")) Then GroupTotal(c) += readRecords("CostTotal")
                If Not IsDBNull(readRecords("ActualDownTime")) Then If IsNumeric(readRecords("ActualDownTime")) Then GroupDowntime(c) += readRecords("ActualDownTime")

            End If
            oldGrp = GrpName
        Loop
        ' After the loop GrpName holds the last row's title, so this writes the final group, which
        ' no later title change would trigger.
        ShowGroup(SS1, iRow, GrpName, GroupTotal, GroupDowntime, GroupParts, GroupLabor, GroupCount)

        baseRpt.DoHeightWidth(SS1, 0, 0, 0, 5, 180)
        baseRpt.DoHeightWidth(SS1, 0, 6, 0, 9, 249)
        ' Sets the row count to two past the last row written, with ten columns.
        baseRpt.DoRowColumnCount(SS1, iRow + 2, 10)

        baseRpt.ShowSpread()
        baseRpt = Nothing
    End Sub
    ''' <summary>
    ''' Writes one group block at tRow: a title row, a header row, then one row per type index 0 to
    ''' 11 that has a count above zero. tRow is ByRef, so the caller's row counter ends just below
    ''' the block. A group with no counts in those indexes writes nothing and leaves tRow unchanged.
    ''' </summary>
    Private Sub ShowGroup(ByRef SS1 As Worksheet, ByRef tRow As Integer, ByVal GrpTitle As String, ByVal PTotal() As Double, ByVal PDown() As Double, ByVal PParts() As Double, ByVal PLabor() As Double, ByVal PCount() As Double)
        ' Any error while writing shows its description and ends the sub, leaving tRow where the
        ' failure happened.
        On Error GoTo ShowErr
        Dim baseRpt As New smcSpreadrpts.clsRpts
        Dim igrp As Integer
        Dim HasData As Boolean = False
        For igrp = 0 To 11
            If PCount(igrp) > 0 Then
                HasData = True
                Exit For
            End If
        Next igrp
        If Not HasData Then Exit Sub
        baseRpt.DoCell(SS1, tRow, 0, GrpTitle, True, 16, 4, 1, 0, 7, 0)
        baseRpt.DoHeightWidth(SS1, tRow, 0, tRow, 0, , 85)
        tRow += 1
        baseRpt.DoCell(SS1, tRow, 4, "Downtime", False, 10, 0, 2, 0, 1, 0)
        baseRpt.DoCell(SS1, tRow, 6, "Parts", False, 10, 0, 2, 0, 0, 0)
        baseRpt.DoCell(SS1, tRow, 7, "Labor", False, 10, 0, 2, 0, 0, 0)
        baseRpt.DoCell(SS1, tRow, 8, "Total", False, 10, 0, 2, 0, 0, 0)
        baseRpt.DoCell(SS1, tRow, 9, "Count", False, 10, 0, 2, 0, 0, 0)
        baseRpt.DoRangeBorderBG(SS1, tRow, 4, tRow, 9, 2, 1, 3, 0)
        tRow += 1
        Dim StartTRow As Integer = tRow
        For igrp = 0 To 11
            If PCount(igrp) > 0 Then
                baseRpt.DoCell(SS1, tRow, 0, TaskType(igrp), False, 10, 0, 0, 0, 3, 0)
                baseRpt.DoCell(SS1, tRow, 9, FormatNumber(PCount(igrp)), False, 10, 0, 0, 0, 0, 0)
                ' The downtime cell is first written empty, so it stays blank unless the group has
                ' downtime above zero.
                baseRpt.DoCell(SS1, tRow, 4, "", False, 10, 0, 0, 0, 1, 0)
                If IsNumeric(PDown(igrp)) Then
                    ' Downtime is converted to an Integer before TimeToString formats it, so any
                    ' fractional part is lost.
                    If PDown(igrp) > 0 Then baseRpt.DoCell(SS1, tRow, 4, TimeToString(CInt(Val(PDown(igrp)))), False, 10, 0, 2, 0, 1, 0)
                End If
                If IsNumeric(PLabor(igrp)) Then baseRpt.DoCell(SS1, tRow, 7, FormatNumber(PLabor(igrp), 2), False, 10, 0, 0, 0, 0, 0)
                If IsNumeric(PParts(igrp)) Then baseRpt.DoCell(SS1, tRow, 6, FormatNumber(PParts(igrp), 2), False, 10, 0, 0, 0, 0, 0)
                If IsNumeric(PTotal(igrp)) Then baseRpt.DoCell(SS1, tRow, 8, FormatNumber(PTotal(igrp), 2), False, 10, 0, 0, 0, 0, 0)
                tRow += 1
                ' The border is redrawn after every row, each time from the first data row to the
                ' current one, so it ends up around the whole block.
                baseRpt.DoRangeBorderBG(SS1, StartTRow, 0, tRow - 1, 9, 0, 1, 3, 0)
            End If
        Next igrp
        Exit Sub
ShowErr:
        MessageBox.Show(Err.Description, "Show Group", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub
    ''' <summary>
    ''' Lists assets by location from the query rows. Each run of rows with the same asset reference
    ''' and description becomes one line with its row count. A change of location writes the
    ''' previous location's count and a new group header. A grand total is written at the end.
    ''' </summary>
    Public Sub ssLocationSummary(ByVal rptSQL As String, ByVal rptTitle As String)
        If Trim(rptSQL) = "" Then
            MessageBox.Show("SQL String is empty", "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        Dim connMain As New OleDb.OleDbConnection(WOData.WOConnect)
        Dim readRecords As OleDb.OleDbDataReader
        Try
            connMain.Open()
            Dim dataCommand = New OleDb.OleDbCommand(rptSQL, connMain)
            readRecords = dataCommand.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + vbCrLf + rptSQL, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        If Not readRecords.HasRows Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            readRecords.Close()
            connMain.Close()
            Exit Sub
        End If
        Dim baseRpt As New smcSpreadrpts.clsRpts
        Dim SS1 As Worksheet = baseRpt.setSpread(rptTitle)

        Dim iRow As Integer
        ' The "FirstTime" values mark that no row has been read yet; the checks below test
        ' oldAName and newLoc against that text.
        Dim oldLoc As String = "MSFenlemex"
        Dim newLoc As String = "FirstTime"
        Dim newAsset As String = "MSFenlemex"
        Dim oldAsset As String = "FirstTime"
        Dim tcount As Integer = 0
        Dim count As Integer = 0
        Dim i As Integer = 0
        Dim lCount = 0
        Dim ARef As String = ""
        Dim AName As String = ""
        Dim AMake As String = ""
        Dim ALocation As String = ""
        Dim oldALoc As String = ""
        Dim oldARef As String = ""
        Dim oldAName As String = "FirstTime"
        Dim oldAMake As String = ""
        Dim Total As Integer = 0

        iRow = 0
        Do While readRecords.Read
            ' Rows without an AssetID are skipped entirely and touch neither the counts nor the
            ' previous-asset values.
            If Not IsDBNull(readRecords("AssetID")) Then
                Dim nLoc As String
                If Not IsDBNull(readRecords("Location")) Then
                    nLoc = readRecords("Location")
                Else
                    nLoc = "None Assigned"
                End If
                ' Fills ARef, AName, AMake and ALocation for this row's asset by running a
                ' separate query.
                AssetInfo(CInt(readRecords("AssetID")), ARef, AName, AMake, ALocation)
                If oldAName = "FirstTime" Then
                    tcount = 1
                    count += 1
                ElseIf ARef = oldARef And AName = oldAName Then
                    tcount += 1
                    count += 1
                Else
                    ' A different asset writes the previous asset's line, using lCount, the run
                    ' length saved at the end of the previous row.
                    iRow += 1
                    baseRpt.DoCell(SS1, iRow, 0, oldAName, False, 10, 0, 0, 0, 3, 0)
                    baseRpt.DoCell(SS1, iRow, 4, oldARef, False, 10, 0, 0, 0, 1, 0)
                    baseRpt.DoCell(SS1, iRow, 6, oldAMake, False, 10, 0, 0, 0, 2, 0)
                    baseRpt.DoCell(SS1, iRow, 9, lCount.ToString, False, 10, 0, 0, 0, 0, 0)
                    tcount = 1
                    count += 1
                End If

                ' A location change writes the previous location's count as a bordered subtotal
                ' and adds it to Total. It then writes a header for the new location and restarts
                ' the location count.
                If nLoc <> newLoc Then
                    If newLoc <> "FirstTime" Then
                        iRow += 1
                        baseRpt.DoCell(SS1, iRow, 9, count.ToString, True, 10, 0, 0, 0, 0, 0)
                        baseRpt.DoBorderBG(SS1, iRow, 9, 0, 1, 3, 0)
                        Total += count
                    End If
                    iRow += 1
                    baseRpt.DoGroupHeader(SS1, nLoc, iRow, 0, 7, 1)
                    count = 0
                End If
                Debug.Print(nLoc)
                newLoc = nLoc
                oldALoc = ALocation
                oldARef = ARef
                oldAName = AName
                oldAMake = AMake
                ' The previous-asset values are saved only after the location check, so the next
                ' row compares against this one.
                lCount = tcount
            End If
        Loop


        ' After the loop the last asset read is written with the location count, followed by that
        ' location's subtotal and the grand total.
        iRow += 1
        count += 1
        Total += count
        baseRpt.DoCell(SS1, iRow, 0, AName, False, 10, 0, 0, 0, 3, 0)
        baseRpt.DoCell(SS1, iRow, 4, ARef, False, 10, 0, 0, 0, 1, 0)
        baseRpt.DoCell(SS1, iRow, 6, AMake, False, 10, 0, 0, 0, 2, 0)
        baseRpt.DoCell(SS1, iRow, 9, count.ToString, False, 10, 0, 0, 0, 0, 0)
        iRow += 1
        baseRpt.DoCell(SS1, iRow, 9, count.ToString, True, 10, 0, 0, 0, 0, 0)
        baseRpt.DoBorderBG(SS1, iRow, 9, 0, 1, 3, 0)
        iRow += 2
        baseRpt.DoCell(SS1, iRow, 7, "Total", True, 10, 0, 0, 0, 0, 0)
        baseRpt.DoCell(SS1, iRow, 9, Total.ToString, True, 10, 0, 0, 0, 0, 0)
        baseRpt.DoBorderBG(SS1, iRow, 9, 0, 1, 3, 0)

        baseRpt.ShowSpread()
        baseRpt = Nothing




        ' The reader and connection are closed only here, after the sheet has been shown.
        readRecords.Close()
        connMain.Close()
    End Sub

    ''' <summary>
    ''' Looks up one Equipment row by EquipID and returns its reference, description, manufacturer
    ''' and location through the ByRef arguments. Null columns, or no matching row, give empty
    ''' strings. It uses the modGeneralFunctions.connMain connection string, not the report's.
    ''' </summary>
    Private Sub AssetInfo(ByVal UID As Integer, ByRef ARef As String, ByRef AName As String, ByRef AMaker As String, ByRef ALoc As String)
        Dim AssetSQL As String = "SELECT * FROM Equipment WHERE EquipID = " & UID.ToString
        Dim connMain As New OleDb.OleDbConnection(modGeneralFunctions.connMain)

        Dim readRecords As OleDb.OleDbDataReader
        Try
            connMain.Open()
            Dim dataCommand = New OleDb.OleDbCommand(AssetSQL, connMain)
            readRecords = dataCommand.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + vbCrLf + AssetSQL, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returning here skips the clearing below, so the ByRef arguments keep whatever values
            ' the caller passed in.
            Exit Sub
        End Try
        ARef = ""
        AName = ""
        AMaker = ""
        ALoc = ""
        If readRecords.HasRows Then
            ' Only the first matching row is read.
            readRecords.Read()
            If Not IsDBNull(readRecords("Reference")) Then ARef = readRecords("Reference")
            If Not IsDBNull(readRecords("Description")) Then AName = readRecords("Description")
            If Not IsDBNull(readRecords("Manufacturer")) Then AMaker = readRecords("Manufacturer")
            If Not IsDBNull(readRecords("Location")) Then ALoc = readRecords("Location")
        End If
        readRecords.Close()
        connMain.Close()

    End Sub


End Module
