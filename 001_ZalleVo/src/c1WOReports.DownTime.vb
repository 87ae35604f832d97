' Builds C1 print-preview reports from OleDb work-order data and shows them in a preview window.
' rptWODownTime runs the caller's SQL twice: once in rptWODownTimeChart, which sums down time per
' group into a bar chart image placed at the top of the document, and once for the body. In the
' body, rptWODownTimeGroups writes one table per group and adds each group total to the grand
' total. GroupByTitle turns the reader's current row into the group label both passes compare, so
' rows must arrive sorted by that grouping for groups to stay contiguous. The helpers
' PMInstructions, RTFComments, PlainText and SubSection add titled sections to a document passed
' in by the caller.
Partial Module c1WOReports
#Region "UTILITY SUBROUTES"
    Private Sub PMInstructions(doc As C1.C1Preview.C1PrintDocument, TaskID As Integer)
        ' A negative TaskID means there are no instructions to print, so nothing is added, not
        ' even the section heading.
        If TaskID < 0 Then Exit Sub
        ' Rows come back ordered by Sequence and then Title, so instructions print in their set
        ' order. Ties in Sequence are ordered alphabetically.
        Dim strSQL As String = "SELECT * FROM WOInstructions WHERE WorkID = " & TaskID.ToString & " ORDER BY Sequence, Title" '
        Dim myArea As New C1.C1Preview.RenderArea
        Dim myText As New C1.C1Preview.RenderRichText
        Dim InstructText As String = ""

        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(WOData.WOConnect)
        Dim cmd As OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader

        Try
            Try
                ' A failure to connect is shown to the user. A failure in the query itself is
                ' caught by the outer Try below and returns silently.
                cn.Open()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            cmd = New OleDb.OleDbCommand(strSQL, cn)
            reader = cmd.ExecuteReader()

            ' With no rows the method leaves before SubSection runs, so an empty "WORK
            ' INSTRUCTIONS:" heading never appears.
            If Not reader.HasRows Then
                reader.Close()
                cn.Close()
                Exit Sub
            End If
        Catch ex As Exception
            cn.Close()
            Exit Sub
        End Try

        ' The heading is added only after a row is known to exist. It goes into the document body
        ' before the area that holds the instruction texts.
        SubSection(doc, "WORK INSTRUCTIONS:")

        Try
            With reader
                Do While .Read
                    ' Each row only supplies an InstructID. GetInstructions turns that ID into the
                    ' text, which is then rendered as rich text.
                    InstructText = GetInstructions(.Item("InstructID"))
                    myText = New C1.C1Preview.RenderRichText(InstructText)
                    myArea.Children.Add(myText)
                Loop

                ' All instructions share one RenderArea, which is added to the body once after the
                ' loop. A read error partway through still leaves this area unadded, but the
                ' reader and connection are closed below.
                doc.Body.Children.Add(myArea)
                '
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print PM Instructions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        reader.Close()
        cn.Close()

    End Sub
    ''' <summary>
    ''' Adds a titled rich-text block to the body, for example RTF memo fields. Text that is empty
    ''' or only whitespace adds nothing, not even the heading.
    ''' </summary>
    Private Sub RTFComments(ByVal Doc As C1.C1Preview.C1PrintDocument, ByVal strText As String, secTitle As String)
        Dim Region As New C1.C1Preview.RenderArea
        Dim txt As New C1.C1Preview.RenderRichText
        Dim xmlText As String
        xmlText = ""
        '
        If Trim(strText) = "" Then Exit Sub

        SubSection(Doc, secTitle)

        ' Replaces the empty RenderRichText created above, so the block holds just this one text.
        txt = New C1.C1Preview.RenderRichText(strText)
        Region.Children.Add(txt)
        '
        Doc.Body.Children.Add(Region)
        '
    End Sub
    ''' <summary>
    ''' Works like RTFComments but renders the text as plain text. Markup in strText is printed
    ''' as-is rather than interpreted.
    ''' </summary>
    Private Sub PlainText(ByVal Doc As C1.C1Preview.C1PrintDocument, ByVal strText As String, secTitle As String)
        Dim Region As New C1.C1Preview.RenderArea
        Dim txt As New C1.C1Preview.RenderText
        Dim xmlText As String

        xmlText = ""
        '
        If Trim(strText) = "" Then Exit Sub
        '
        SubSection(Doc, secTitle)
        '
        txt = New C1.C1Preview.RenderText(strText)
        Region.Children.Add(txt)
        '
        Doc.Body.Children.Add(Region)
        '
    End Sub

    ''' <summary>
    ''' Every section helper in this file calls this before its content, so headings look the same
    ''' throughout the report.
    ''' </summary>
    Private Sub SubSection(ByVal doc As C1.C1Preview.C1PrintDocument, secTitle As String)
        'For Each Report Print - Captures the Subsection Title
        '
        Dim Region As New C1.C1Preview.RenderArea
        ' The heading is a one-row table rather than a paragraph, which lets the cell span columns
        ' and be flagged as a page header.
        Dim RTable As New C1.C1Preview.RenderTable
        '
        RTable.Rows.Insert(0, 1)

        ' Flagging the row group as a page header lets C1 repeat the heading if the table breaks
        ' across pages.
        RTable.RowGroups(0, 1).PageHeader = True
        ' Spanning 6 columns keeps the heading text from being squeezed into a single narrow
        ' column.
        RTable.Cells(0, 0).SpanCols = 6
        RTable.Cells(0, 0).Style.FontSize = 8
        RTable.Cells(0, 0).Style.FontUnderline = True
        ' The title is upper-cased here, so callers may pass any case.
        RTable.Cells(0, 0).Text = UCase(secTitle)
        RTable.Cells(0, 0).Style.FontBold = True
        RTable.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        Region.Children.Add(RTable)
        '
        doc.Body.Children.Add(Region)
        '
    End Sub

    ''' <summary>
    ''' Builds a group label from the reader's current row, so the caller must already have called
    ''' Read. With UseSmallTitles the label is kept short for chart axis labels. Otherwise it is the
    ''' full text used for table headings. The same label must be computed the same way for every
    ''' row of a group, because callers detect a group change by comparing labels as strings.
    ''' </summary>
    Private Function GroupByTitle(ByRef rdr As OleDb.OleDbDataReader, ByVal GroupBy As String, Optional ByVal UseSmallTitles As Boolean = False, Optional strDateField As String = "StartDate") As String
        Dim strGroupFld As String
        ' This default stands whenever the chosen field is DBNull, so rows with no value gather
        ' under one "???" or "Unassigned" group.
        If UseSmallTitles = True Then
            strGroupFld = "???"
        Else
            strGroupFld = "Unassigned"
        End If

        '
        Select Case GroupBy
            Case "Equipment"
                If Not IsDBNull(rdr.Item("AssetName")) Then
                    If UseSmallTitles = True Then
                        ' Short titles keep the first 7 characters, for example "Compressor"
                        ' becomes "Compres". Two names sharing their first 7 characters therefore
                        ' merge into one chart bar.
                        strGroupFld = Mid(rdr.Item("AssetName"), 1, 7)
                    Else
                        strGroupFld = rdr.Item("AssetName")
                    End If
                End If
            Case "Classifications", "Classification"
                If Not IsDBNull(rdr.Item("Classification")) Then
                    If UseSmallTitles = True Then
                        strGroupFld = Mid(rdr.Item("Classification"), 1, 7)
                    Else
                        strGroupFld = rdr.Item("Classification")
                    End If
                End If
            Case "Locations"
                If Not IsDBNull(rdr.Item("Location")) Then
                    If UseSmallTitles = True Then
                        strGroupFld = Mid(rdr.Item("Location"), 1, 7)
                    Else
                        strGroupFld = rdr.Item("Location")
                    End If
                End If
            ' Grouping by month takes the date from strDateField. Callers pass "StartDate" for
            ' down time and "CompletionDate" for costs.
            Case "Months"
                If Not IsDBNull(rdr.Item(strDateField)) Then
                    If UseSmallTitles = True Then
                        strGroupFld = Format(rdr.Item(strDateField), "MMMyy")
                    Else
                        strGroupFld = Format(rdr.Item(strDateField), "MMMM - yyyy")
                    End If
                End If
            ' "Months-Open" always uses the long month name, even when short titles are requested.
            Case "Months-Open"
                If Not IsDBNull(rdr.Item(strDateField)) Then
                    strGroupFld = Format(rdr.Item(strDateField), "MMMM - yyyy")
                End If
            Case "Quarters"
                If Not IsDBNull(rdr.Item(strDateField)) Then
                    ' Month returns 1 to 12, so subtracting 1 gives 0 to 11. For example, a date
                    ' in May gives 5 - 1 = 4, which falls in the second-quarter case.
                    Select Case Month(rdr.Item(strDateField)) - 1
                        Case 0, 1, 2
                            '1st Quarter
                            If UseSmallTitles = True Then
                                ' Short quarter labels carry only a two-digit year, so the same
                                ' quarter in years a century apart would share a label.
                                strGroupFld = "Q1- " & Format(rdr.Item(strDateField), "yy") '
                            Else
                                strGroupFld = "January - March " & Format(rdr.Item(strDateField), "yyyy") '
                            End If
                        Case 3, 4, 5
                            '2nd Quarter
                            If UseSmallTitles = True Then
                                strGroupFld = "Q2- " & Format(rdr.Item(strDateField), "yy") '
                            Else
                                strGroupFld = "April - June " & Format(rdr.Item(strDateField), "yyyy") '
                            End If
                        Case 6, 7, 8
                            '3rd Quarter
                            If UseSmallTitles = True Then
                                strGroupFld = "Q3-" & Format(rdr.Item(strDateField), "yy") '
                            Else
                                strGroupFld = "July - September " & Format(rdr.Item(strDateField), "yyyy") '
                            End If
                        Case 9, 10, 11
                            '4th Quarter
                            If UseSmallTitles = True Then
                                strGroupFld = "Q4-" & Format(rdr.Item(strDateField), "yy") '
                            Else
                                strGroupFld = "October - December " & Format(rdr.Item(strDateField), "yyyy") '
                            End If
                    End Select
                End If
            ' Any GroupBy value not matched above, including an empty string, groups by the
            ' four-digit year of strDateField.
            Case Else
                If Not IsDBNull(rdr.Item(strDateField)) Then
                    strGroupFld = Format(rdr.Item(strDateField), "yyyy")
                End If
        End Select
        '
        strGroupFld = Trim(strGroupFld)
        ' The result is trimmed, so a value made only of spaces becomes "" instead of the default.
        ' The chart code later replaces a blank label with "???".
        Return strGroupFld
        '
    End Function


#End Region

#Region "REPORTS"
    ''' <summary>
    ''' Entry point of the down time report. rptSQL must return TaskID, Subject, StartDate,
    ''' CompletionDate, ActualDownTime and the field GrpBy needs. It must be sorted by that
    ''' grouping, or one group will print as several tables.
    ''' </summary>
    Public Sub rptWODownTime(ByVal rptSQL As String, ByRef GrpBy As String, Optional RptTitle As String = "Down Time Report")
        ' Running sum of every group's down time, passed by reference to rptWODownTimeGroups. It
        ' is an Integer, so fractional ActualDownTime values are rounded when added.
        Dim TotalAllActual As Integer = 0
        Dim cn As New OleDb.OleDbConnection(WOData.WOConnect)
        Dim cmd As OleDb.OleDbCommand
        Dim wDone As Boolean
        Dim LastGrp As String
        Dim CurGrp As String
        Dim boldFont As System.Drawing.Font
        Dim MyImg As System.Drawing.Image
        '
        Try
            cn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        '
        cmd = New OleDb.OleDbCommand(rptSQL, cn)
        Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader()
        ' A query with no rows stops here with a message, before any document or chart is created.
        If Not rdr.HasRows Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rdr.Close()
            cn.Close()
            Exit Sub
        End If
        '
        Dim Doc As C1.C1Preview.C1PrintDocument = rptBasicSettings(RptTitle, False)
        '
        MyImg = Nothing
        ' The chart runs the same SQL on its own connection and adds its image to Doc first, so it
        ' sits above the group tables. MyImg comes back holding the loaded image and is disposed
        ' only after the preview closes.
        rptWODownTimeChart(rptSQL, GrpBy, Doc, MyImg)

        LastGrp = "Zorvath"
        CurGrp = ""
        wDone = False
        '
        'REPORT BODY
        '
        Dim tArea As New C1.C1Preview.RenderArea
        Dim cnt As Integer

        cnt = 0

        With rdr
            ' Moves the reader to the first row, which HasRows has shown exists. Each call to
            ' rptWODownTimeGroups then expects the reader to be sitting on the first row of the
            ' group it prints.
            .Read()
            Do
                CurGrp = GroupByTitle(rdr, GrpBy, False, "StartDate")
                ' Each call writes one group and reads forward until the label changes or the rows
                ' run out. In the second case it sets wDone, which ends this loop.
                rptWODownTimeGroups(rdr, Doc, CurGrp, GrpBy, TotalAllActual, wDone)
            Loop Until wDone = True

            ' add the grand total for this class of work orders
            Dim para As New C1.C1Preview.RenderParagraph
            ' TimeToString formats the integer total the same way as the per-row and per-group
            ' down times, so all totals read alike.
            Dim GrandTotal As String = "GRAND TOTAL: " & TimeToString(TotalAllActual)
            '
            boldFont = New System.Drawing.Font(para.Style.Font, FontStyle.Bold)
            para.Content.AddText(vbCrLf & GrandTotal, boldFont, Drawing.Color.OrangeRed)
            '
            tArea.Children.Add(para)
            '
            Doc.Body.Children.Add(tArea)
            '
            Dim fpPreview As New SSTPreview.sstPreview
            ' The preview is shown before the image, document, reader and connection are released.
            ' The document still refers to MyImg when it is displayed.
            fpPreview.ShowDocument(Doc, SSTPreview.sstPreview.pntAction.Preview, "")
            fpPreview = Nothing

        End With

        ' MyImg stays Nothing if the chart image could not be loaded, hence the check before
        ' Dispose.
        If Not IsNothing(MyImg) Then MyImg.Dispose()
        Doc.Dispose()
        Doc = Nothing
        rdr.Close()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Prints one group as a titled table, starting from the reader's current row. On return the
    ''' reader sits on the first row of the next group, or Done is True after the last row.
    ''' TotalDown is increased by this group's total so the caller can print a grand total.
    ''' </summary>
    Private Sub rptWODownTimeGroups(rdr As OleDb.OleDbDataReader, doc As C1.C1Preview.C1PrintDocument, grpTitle As String, GrpBy As String, ByRef TotalDown As Integer, ByRef Done As Boolean)
        Dim LastGrp As String
        Dim CurGrp As String
        Dim tArea As New C1.C1Preview.RenderArea
        Dim GrpTotal As Integer
        Dim RTable As C1.C1Preview.RenderTable
        Dim ColNum As Integer
        Dim titlePara As C1.C1Preview.RenderParagraph
        Dim boldFont As System.Drawing.Font
        Dim ThisColor As System.Drawing.Color

        ' CurGrp is set from the current row just below, so the loop's comparison always uses real
        ' labels.
        LastGrp = "Zorvath"
        CurGrp = ""
        ' Despite its name, ColNum is the table row index passed as the first argument to RndrCell
        ' and Cells. Row 0 is the header, and data rows start at 1.
        ColNum = 0

        RTable = New C1.C1Preview.RenderTable
        titlePara = New C1.C1Preview.RenderParagraph
        ThisColor = Drawing.Color.Moccasin

        CurGrp = GroupByTitle(rdr, GrpBy, False, "StartDate")
        '
        boldFont = New System.Drawing.Font(titlePara.Style.Font, FontStyle.Bold)
        '
        titlePara.Content.AddText(CurGrp & vbCrLf, boldFont, Drawing.Color.OrangeRed)
        ' REPORT BODY
        '
        '
        RTable.Rows.Insert(0, 1)
        '
        RTable.RowGroups(0, 1).PageHeader = True
        '
        RndrCell(RTable, ColNum, 0, "Task ID", 8, True, "Center", "All")
        ' Column layout: 0 Task ID, 1 to 4 Subject (spanned), 5 Start Date, 6 Date Completed, 7 to
        ' 8 Down Time (spanned), 9 columns in all.
        RTable.Cells(ColNum, 0).Style.BackColor = ThisColor
        RndrCell(RTable, ColNum, 1, "Subject", 8, True, "Center", "All")
        RTable.Cells(ColNum, 1).SpanCols = 4
        RTable.Cells(ColNum, 1).Style.BackColor = ThisColor
        RndrCell(RTable, ColNum, 5, "Start Date", 8, True, "Center", "All")
        RTable.Cells(ColNum, 5).Style.BackColor = ThisColor
        RndrCell(RTable, ColNum, 6, "Date Completed", 8, True, "Center", "All")
        RTable.Cells(ColNum, 6).Style.BackColor = ThisColor
        RndrCell(RTable, ColNum, 7, "Down Time", 8, True, "Center", "All")
        RTable.Cells(ColNum, 7).SpanCols = 2
        RTable.Cells(ColNum, 7).Style.BackColor = ThisColor

        ' Each pass prints the current row, then reads the next one. The row read in the last pass
        ' belongs to a new group and is left for the next call.
        Do
            ColNum = ColNum + 1

            ' Null fields print as a single space, so each cell still gets its border and the grid
            ' stays complete.
            If Not IsDBNull(rdr.Item("TaskID")) Then
                RndrCell(RTable, ColNum, 0, rdr.Item("TaskID"), 8, False, "Center", "All")
            Else
                RndrCell(RTable, ColNum, 0, " ", 8, False, "Center", "All")
            End If
            If Not IsDBNull(rdr.Item("Subject")) Then
                RndrCell(RTable, ColNum, 1, rdr.Item("Subject"), 8, False, "Center", "All")
            Else
                RndrCell(RTable, ColNum, 1, " ", 8, False, "Center", "All")
            End If
            RTable.Cells(ColNum, 1).SpanCols = 4
            If Not IsDBNull(rdr.Item("StartDate")) Then
                RndrCell(RTable, ColNum, 5, FormatDateTime(rdr.Item("StartDate"), DateFormat.ShortDate), 8, False, "Center", "All")
            Else
                RndrCell(RTable, ColNum, 5, " ", 8, False, "Center", "All")
            End If
            If Not IsDBNull(rdr.Item("CompletionDate")) Then
                RndrCell(RTable, ColNum, 6, FormatDateTime(rdr.Item("CompletionDate"), DateFormat.ShortDate), 8, False, "Center", "All")
            Else
                RndrCell(RTable, ColNum, 6, " ", 8, False, "Center", "All")
            End If
            If Not IsDBNull(rdr.Item("ActualDownTime")) Then
                RndrCell(RTable, ColNum, 7, TimeToString(rdr.Item("ActualDownTime")), 8, False, "Center", "All")
                ' Only non-null down times count. A group whose down times are all null prints a
                ' total of TimeToString(0).
                GrpTotal += rdr.Item("ActualDownTime") ' total down time for this group
            Else
                RndrCell(RTable, ColNum, 7, " ", 8, False, "Center", "All")
            End If
            RTable.Cells(ColNum, 7).SpanCols = 2

            LastGrp = CurGrp
            ' Read is the only place the reader moves forward. When it returns False the whole
            ' report is finished, and the loop exits without checking the label.
            If rdr.Read Then
                CurGrp = GroupByTitle(rdr, GrpBy, False, "StartDate")
            Else
                ' Setting Done is what ends the caller's loop. Without it rptWODownTime would keep
                ' calling this method after the rows run out.
                Done = True
                Exit Do
            End If

            '
        Loop Until CurGrp <> LastGrp
        '
        ColNum = ColNum + 1
        '
        RndrCell(RTable, ColNum, 0, " ", 8, False, "Left", "None")
        RndrCell(RTable, ColNum, 1, " ", 8, False, "Left", "None")
        RTable.Cells(ColNum, 1).SpanCols = 4
        RndrCell(RTable, ColNum, 5, " ", 8, False, "Left", "None")
        ' The total row leaves columns 0 to 5 borderless and blank, so only the "TOTAL" label and
        ' its value stand out under the table.
        RndrCell(RTable, ColNum, 6, "TOTAL", 8, False, "Center", "All")
        '
        RndrCell(RTable, ColNum, 7, TimeToString(GrpTotal), 8, False, "Center", "All")
        RTable.Cells(ColNum, 7).Style.TextColor = Drawing.Color.OrangeRed
        RTable.Cells(ColNum, 7).SpanCols = 2
        '
        TotalDown += GrpTotal
        '
        tArea.Children.Add(titlePara)
        ' The group title and its table share one RenderArea, which is added to the body as a
        ' single unit.
        tArea.Children.Add(RTable)
        '
        doc.Body.Children.Add(tArea)
        '

    End Sub


    ''' <summary>
    ''' Sums ActualDownTime per short group label with its own reader, plots one bar per group and
    ''' adds the picture to Doc. MyImg is returned ByRef so the caller can dispose it after
    ''' previewing.
    ''' </summary>
    Private Sub rptWODownTimeChart(rptSQL As String, ByRef GrpBy As String, Doc As C1.C1Preview.C1PrintDocument, ByRef MyImg As System.Drawing.Image)

        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(WOData.WOConnect)
        Dim ThisTotal As Double '
        Dim nVal As Double
        Dim imgAlign As New C1.C1Preview.ImageAlign
        Dim ThisGrp As String
        Dim LastGrp As String
        Dim tmpFile As String
        '
        Dim tArea As C1.C1Preview.RenderArea
        '
        Try
            cn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        '
        Dim cmd As New OleDb.OleDbCommand(rptSQL, cn)
        Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader()
        ThisGrp = ""
        ' The marker is a starting value that means no group has been read yet. It lets the first
        ' row start a group without plotting an empty bar.
        LastGrp = "Zorvath"
        ThisTotal = 0
        '
        Dim series1 As New DevExpress.XtraCharts.Series("", DevExpress.XtraCharts.ViewType.Bar)
        '
        With rdr
            Do While .Read
                ThisGrp = GroupByTitle(rdr, GrpBy, True, "StartDate")
                '
                If ThisGrp = LastGrp Then
                    If Not IsDBNull(.Item("ActualDownTime")) Then
                        ThisTotal += .Item("ActualDownTime")
                    End If
                Else
                    If LastGrp <> ThisGrp Then
                        ' On a label change, the finished group becomes a bar before the total
                        ' restarts with the new row's value.
                        If LastGrp <> "Zorvath" Then
                            '
                            If ThisTotal > 0 Then
                                ' Bar height is the summed down time divided by 60 and rounded to
                                ' one decimal. For example, rows of 90, null and 60 sum to 150,
                                ' and 150 / 60 gives a bar of 2.5.
                                nVal = FormatNumber(ThisTotal / 60, 1)
                            Else
                                nVal = 0
                            End If
                            '
                            If Trim(LastGrp) = "" Then LastGrp = "???"
                            series1.Points.Add(New DevExpress.XtraCharts.SeriesPoint(LastGrp, New Double() {nVal}))
                            ThisTotal = 0 '
                            '
                        End If
                        '
                        If Not IsDBNull(.Item("ActualDownTime")) Then
                            ThisTotal = .Item("ActualDownTime")
                        Else
                            ThisTotal = 0
                        End If
                        '
                    End If 'LastGrp
                End If 'ThisGrp
                '
                LastGrp = ThisGrp

            Loop
            'Add final column
            If ThisTotal > 0 Then
                nVal = FormatNumber(ThisTotal / 60, 1)
            Else
                nVal = 0
            End If
            ' The loop adds a bar only when a group ends, so the last group's bar is added here
            ' after the rows run out.
            series1.Points.Add(New DevExpress.XtraCharts.SeriesPoint(LastGrp, New Double() {nVal}))
            '
            'Create the Chart Now
            tmpFile = TempFolderPath() & "\Default.png"
            Try

                ' The shared Chart1 on frmCharts is cleared and given only this series before
                ' export, so bars from earlier reports do not carry over.
                With frmCharts.Chart1
                    '
                    .Series.Clear()
                    .Series.Add(series1)
                    '
                    .ExportToImage(tmpFile, System.Drawing.Imaging.ImageFormat.Png)
                    .Dispose()
                    '
                End With
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Report Chart", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            'Dispose of the Chart
            frmCharts.Dispose()
            '    
            'Create the area for the chart
            tArea = New C1.C1Preview.RenderArea

            'Create an image object from that chart
            imgAlign = New C1.C1Preview.ImageAlign
            ' The image keeps its aspect ratio while stretching to fill the area.
            imgAlign.KeepAspectRatio = True
            imgAlign.StretchHorz = True
            imgAlign.StretchVert = True
            '
            Dim img As New C1.C1Preview.RenderImage(MyImg, imgAlign)
            tArea.Children.Add(img)
            '
            Dim Rtable As New C1.C1Preview.RenderTable
            '
            Try
                ' If the PNG cannot be loaded, the user sees an informational message and the
                ' report continues without the chart. MyImg then stays as the caller passed it.
                MyImg = Drawing.Image.FromFile(tmpFile)
                ' The loaded image goes into the first cell of a table, which is added to the
                ' chart area below.
                Rtable.Cells(0, 0).Image = MyImg
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Report Chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
            '
            tArea.Children.Add(Rtable)
            '
            Doc.Body.Children.Add(tArea)
        End With

        rdr.Close()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Cost report laid out like the down time report. It groups and charts by CompletionDate and
    ''' sums money as Double. Its chart comes from rptNumbersChart and its group tables from
    ''' rptWOCostsGroups, which receive the running total and the done flag by reference.
    ''' </summary>
    Public Sub rptWOCostsOLD(ByVal rptSQL As String, ByRef GrpBy As String, Optional RptTitle As String = "Work Orders Costs Report")
        ' Double rather than Integer, so cents in the group totals are kept in the grand total.
        Dim TotalAllActual As Double = 0
        Dim cn As New OleDb.OleDbConnection(WOData.WOConnect)
        Dim cmd As OleDb.OleDbCommand
        Dim wDone As Boolean
        Dim LastGrp As String
        Dim CurGrp As String
        Dim boldFont As System.Drawing.Font
        Dim MyImg As System.Drawing.Image
        '
        Try
            cn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        '
        cmd = New OleDb.OleDbCommand(rptSQL, cn)
        '
        Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader()
        If Not rdr.HasRows Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            rdr.Close()
            cn.Close()
            Exit Sub
        End If
        '
        Dim Doc As C1.C1Preview.C1PrintDocument = rptBasicSettings(RptTitle, False)
        '
        MyImg = Nothing
        wDone = False
        '
        rptNumbersChart(rptSQL, GrpBy, Doc, MyImg, "CostTotal", 1, "", 0, False, "CompletionDate")

        LastGrp = "Zorvath"
        CurGrp = ""
        '
        'REPORT BODY
        '
        Dim tArea As New C1.C1Preview.RenderArea
        Dim cnt As Integer
        cnt = 0
        '
        With rdr
            ' Positions the reader on the first row, which HasRows has shown exists, before the
            ' first group is printed.
            .Read()
            Do While Not wDone
                If Not wDone Then
                    CurGrp = GroupByTitle(rdr, GrpBy, False, "CompletionDate")
                    rptWOCostsGroups(rdr, Doc, CurGrp, GrpBy, TotalAllActual, wDone)
                End If
            Loop
            'Wrap up the report
            Dim para As New C1.C1Preview.RenderParagraph
            ' FormatCurrency with 1 shows one digit after the decimal point, using the current
            ' culture's currency format.
            Dim GrandTotal As String = "GRAND TOTAL: " & FormatCurrency(TotalAllActual, 1)
            '
            boldFont = New System.Drawing.Font(para.Style.Font, FontStyle.Bold)
            para.Content.AddText(vbCrLf & GrandTotal, boldFont, Drawing.Color.Blue)
            '
            tArea.Children.Add(para)
            '
            Doc.Body.Children.Add(tArea)
            '
            Dim fpPreview As New SSTPreview.sstPreview
            fpPreview.ShowDocument(Doc, SSTPreview.sstPreview.pntAction.Preview, "")
            fpPreview = Nothing
            '
            If Not IsNothing(MyImg) Then
                ' The image is disposed only after the preview has been shown, because the
                ' document still refers to it.
                MyImg.Dispose()
            End If
            '
            rdr.Close()
            cn.Close()
            '
            Doc.Dispose()
            Doc = Nothing
            '
        End With

    End Sub

#End Region 'Reports

End Module
