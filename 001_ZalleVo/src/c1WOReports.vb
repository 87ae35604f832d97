' Builds printable work-order reports with the C1 preview library. rptBasicSettings makes a new
' document with a title header, a page-number footer and the chosen orientation. rptMainWOSummary
' reads work orders from an OLE DB query and adds one heading paragraph and one eight-column table
' per order, plus optional instruction and delay text, then sends the document to a preview.
' rptNumbersChart sums or counts consecutive rows that share a group label, draws them as a chart,
' and appends the chart image to a document supplied by the caller. Each data routine opens its
' own connection from WOConnect and closes it when done.
Imports C1.C1Preview
Partial Module c1WOReports

    ''' <summary>
    ''' Returns a new, empty document that both report builders use as their base; the caller owns
    ''' it and fills its Body, while the header and footer repeat on every page.
    ''' </summary>
    Public Function rptBasicSettings(rptTitle As String, Optional oLandscape As Boolean = False) As C1PrintDocument

        Dim aDoc As New C1PrintDocument()
        'Each time this method is called, the document will be Cleared
        aDoc.Clear()

        ' headers & footers
        aDoc.PageLayout.PageHeader = New RenderText(rptTitle)
        aDoc.PageLayout.PageHeader.Style.TextAlignHorz = AlignHorzEnum.Right
        aDoc.PageLayout.PageHeader.Style.Spacing.Bottom = "0.5cm"
        aDoc.PageLayout.PageHeader.Style.Borders.Bottom = LineDef.Default
        ' [PageNo] and [PageCount] are C1 tags that are replaced with the current page and the
        ' total page count when the document is rendered.
        aDoc.PageLayout.PageFooter = New RenderText("Page [PageNo] of [PageCount]")
        aDoc.PageLayout.PageFooter.Style.TextAlignHorz = AlignHorzEnum.Right
        aDoc.PageLayout.PageFooter.Style.Spacing.Top = "0.5cm"
        aDoc.PageLayout.PageFooter.Style.Borders.Top = LineDef.Default

        ' change the page orientation to Landscape
        aDoc.PageLayout.PageSettings.Landscape = oLandscape

        Return aDoc

    End Function

    ''' <summary>
    ''' Shared formatter for one table cell: it sets the text, font size, boldness, alignment and a
    ''' single 1pt black border, so callers don't repeat these style lines for each label and value.
    ''' </summary>
    Private Sub RndrCell(ctble As RenderTable, cRow As Integer, cCol As Integer, _
                         Optional cText As String = "", _
                         Optional cSize As Integer = 10, _
                         Optional cBold As Boolean = False, _
                         Optional cAlign As String = "Left", _
                         Optional cBorder As String = "None")

        Dim aCell As TableCell = ctble.Cells(cRow, cCol)

        ' Blank or whitespace-only text is stored as a single space rather than an empty string.
        If Trim(cText) <> "" Then
            aCell.Text = cText
        Else
            aCell.Text = " "
        End If

        aCell.Style.FontSize = cSize
        aCell.Style.FontBold = cBold

        ' Strings are matched exactly, so any value not listed here leaves the cell's alignment
        ' unchanged.
        Select Case cAlign
            Case "Left"
                aCell.Style.TextAlignHorz = AlignHorzEnum.Left
            Case "Right"
                aCell.Style.TextAlignHorz = AlignHorzEnum.Right
            Case "Center"
                aCell.Style.TextAlignHorz = AlignHorzEnum.Center
            Case "Justify"
                aCell.Style.TextAlignHorz = AlignHorzEnum.Justify
        End Select

        ' The default "None", or any unlisted value, adds no border; "All" draws all four sides.
        Select Case cBorder
            Case "Top"
                aCell.Style.Borders.Top = New LineDef("1pt", Color.Black)
            Case "Bottom"
                aCell.Style.Borders.Bottom = New LineDef("1pt", Color.Black)
            Case "All"
                aCell.Style.Borders.All = New LineDef("1pt", Color.Black)
            Case "Left"
                aCell.Style.Borders.Left = New LineDef("1pt", Color.Black)
            Case "Right"
                aCell.Style.Borders.Right = New LineDef("1pt", Color.Black)
        End Select

    End Sub
    ''' <summary>
    ''' Reads rows that must already be sorted by the grouping key, because a group ends only when
    ''' the label from GroupByTitle changes between neighbouring rows. ChartType 1 gives a 3D pie
    ''' and any other value a bar chart; setColor 1 to 3 picks a palette, otherwise "Nature Colors".
    ''' UseGroupCount counts rows instead of summing NumField. MyImg is replaced with the exported
    ''' chart image.
    ''' </summary>
    Private Sub rptNumbersChart(rptSQL As String, ByRef GrpBy As String, Doc As C1PrintDocument, ByRef MyImg As Image, NumField As String, Optional setColor As Short = 0, Optional SeriesTitle As String = "", Optional ChartType As Short = 0, Optional UseGroupCount As Boolean = False, Optional strDateField As String = "StartDate")
        Dim cnString As New OleDb.OleDbConnection(WOConnect)
        Try
            cnString.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim BuildSQL As New OleDb.OleDbCommand(rptSQL, cnString)

        Dim dr2 As OleDb.OleDbDataReader = Nothing
        Try
        dr2 = BuildSQL.ExecuteReader

        ' An empty result adds nothing to Doc and shows no message; the Finally block below still
        ' runs.
        If dr2.HasRows = False Then
            dr2.Close()
            cnString.Close()
            Exit Sub
        End If
        ' L2 holds the previous row's label and starts at the sentinel "Quillfeather", so the
        ' first row opens a group without emitting a point.
        Dim L1 As String = "", L2 As String = "Quillfeather", GrandTotal As Double = 0, dTotal As Double

        Dim ser As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        If ChartType = 1 Then
            ser = New DevExpress.XtraCharts.Series(SeriesTitle, DevExpress.XtraCharts.ViewType.Pie3D)
        Else
            ser = New DevExpress.XtraCharts.Series(SeriesTitle, DevExpress.XtraCharts.ViewType.Bar)
        End If
        Dim appearance As String = "Nature Colors"
        Dim PaletteName As String = "Nature Colors"
        If setColor = 1 Then
            PaletteName = "Northern Lights"
        ElseIf setColor = 2 Then
            PaletteName = "The Trees"
        ElseIf setColor = 3 Then
            PaletteName = "Office"
        End If


        ' Trace with labels A, A, B and values 2, 3, 4: row 1 differs from the sentinel and sets
        ' GrandTotal to 2; row 2 matches and makes it 5; row 3 emits point (A, 5) and restarts at
        ' 4. The code after the loop then adds (B, 4).
        While dr2.Read 'sum totals for all fault types
            If Trim(L2) = "" Then L2 = "---"
            L1 = GroupByTitle(dr2, GrpBy, True, strDateField)

            If L1 = L2 Then
                If UseGroupCount Then
                    GrandTotal = GrandTotal + 1
                Else
                    If IsDBNull(dr2(NumField)) = False Then GrandTotal = GrandTotal + dr2(NumField)
                End If
            Else
                If L2 <> L1 Then

                    If L2 <> "Quillfeather" Then
                        If GrandTotal > 0 Then
                            ' FormatNumber rounds to two decimals and gives text that is converted
                            ' back to Double, e.g. 12.345 becomes 12.35. Totals of zero or less
                            ' are plotted as 0.
                            dTotal = FormatNumber(GrandTotal, 2)
                        Else
                            dTotal = 0
                        End If

                        ser.Points.Add(New DevExpress.XtraCharts.SeriesPoint(L2, dTotal))
                        GrandTotal = 0
                    End If

                    ' A new group starts at 1 in count mode, or at this row's value; a null value
                    ' leaves it at the 0 set above.
                    If UseGroupCount Then
                        GrandTotal = 1
                    Else
                        If IsDBNull(dr2(NumField)) = False Then GrandTotal = dr2(NumField)
                    End If
                End If
            End If

            L2 = L1
        End While
        ' The last group has no following label change to trigger it, so it is flushed here; this
        ' also runs when only one group exists.
        If GrandTotal > 0 Then
            dTotal = FormatNumber(GrandTotal, 2)
        Else
            dTotal = 0
        End If
        ser.Points.Add(New DevExpress.XtraCharts.SeriesPoint(L2, dTotal))
        ' The chart is written to a PNG in the temp folder and read back below, so that it can be
        ' placed in the print document as an image.
        Dim imgPath As String = modGeneralFunctions.TempFolderPath & "\Default.png"
        Try
            ' The chart control on frmCharts serves only as a renderer; its old series are cleared
            ' so that only this series appears in the exported image.
            With frmCharts.Chart1
                .AppearanceName = "Nature Colors"
                .PaletteName = PaletteName
                .PaletteBaseColorNumber = 5
                .Series.Clear()
                .Series.Add(ser)
                .ExportToImage(imgPath, Imaging.ImageFormat.Png)
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Report Chart", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        frmCharts.Dispose()

        Dim rptArea As New RenderArea()

        Dim imgAlign = New ImageAlign
        imgAlign.KeepAspectRatio = True
        imgAlign.StretchHorz = True
        imgAlign.StretchVert = True

        ' This image is built from MyImg as passed in by the caller, before the newly exported
        ' chart is loaded, and it is scaled to the area while keeping its aspect ratio.
        Dim img As New RenderImage(MyImg, imgAlign)

        rptArea.Children.Add(img)

        Dim cTable As RenderTable = New RenderTable
        Try
            ' Loading the exported file into the ByRef MyImg hands the new chart back to the
            ' caller and puts it into the table's first cell; if loading fails, an information
            ' message is shown and the empty table is still added.
            MyImg = Image.FromFile(imgPath)
            cTable.Cells(0, 0).Image = MyImg
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Report Chart", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        rptArea.Children.Add(cTable)
        Doc.Body.Children.Add(rptArea)

        Finally
            ' Runs whether rendering succeeded or threw, so the reader and connection are released
            ' in every case.
            If dr2 IsNot Nothing Then dr2.Close()
            cnString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a landscape document and gives each returned row a heading plus a six-row,
    ''' eight-column table. Row 0 holds the section titles, rows 1 to 4 hold label/value pairs and
    ''' row 5 holds a summary line. The query must return every column read here, such as TaskID,
    ''' WOType, Status, UniqueID, Comments1 and Delays.
    ''' </summary>
    Public Sub rptMainWOSummary(ByVal rptSQL As String, _
                                Optional RptTitle As String = "Work Orders Summary", _
                                Optional PrintInstructions As Boolean = False, _
                                Optional PrintDelays As Boolean = False)
        Dim cnString As New OleDb.OleDbConnection(WOConnect)
        Try
            cnString.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim BuildSQL As New OleDb.OleDbCommand(rptSQL, cnString)

        Dim dr2 As OleDb.OleDbDataReader = BuildSQL.ExecuteReader

        ' Unlike the chart routine, an empty result shows a message and opens no preview.
        If dr2.HasRows = False Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dr2.Close()
            cnString.Close()
            Exit Sub
        End If

        Dim myDoc As C1PrintDocument
        myDoc = rptBasicSettings(RptTitle, True)

        Dim iCount As Short = 0
        Dim FieldValues(20) As Object
        Do While dr2.Read
            Dim cArea As New RenderArea
            Dim cTable As New RenderTable
            Dim para As New RenderParagraph
            ' Makes a bold copy of the paragraph's default font, used for the blue heading line
            ' "TaskID - Subject".
            Dim paraFont As Font = New Font(para.Style.Font, FontStyle.Bold)

            Dim WOHead1 As String = ""
            If IsDBNull(dr2("TaskID")) = False Then
                WOHead1 = dr2("TaskID") & " - "
            End If
            If IsDBNull(dr2("Subject")) = False Then
                WOHead1 = WOHead1 + dr2("Subject")
            End If
            para.Content.AddText(WOHead1, paraFont, Color.Blue)

            'Push the content of the table down with the number of lines needed for the paragraph
            cTable.Rows.Insert(0, 1)

            ' Marks row 0 as a page header group, so the section titles repeat at the top of each
            ' page if the table breaks across pages.
            cTable.RowGroups(0, 1).PageHeader = True

            ' Sections take column pairs: 0–1 scheduling, 2–3 asset, 4–5 personnel and 6–7
            ' assignments. A gray right border divides the first three sections from their
            ' neighbours.
            cTable.Cells(0, 0).SpanCols = 2
            cTable.Cells(0, 0).Text = "SCHEDULING"
            cTable.Cells(0, 0).Style.FontBold = True
            cTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
            cTable.Cells(0, 0).Style.BackColor = Color.Lavender
            cTable.Cells(0, 0).Style.FontSize = 8
            cTable.Cells(0, 0).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            cTable.Cells(0, 2).SpanCols = 2
            cTable.Cells(0, 2).Text = "ASSET - EQUIPMENT"
            cTable.Cells(0, 2).Style.FontBold = True
            cTable.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
            cTable.Cells(0, 2).Style.BackColor = Color.Lavender
            cTable.Cells(0, 2).Style.FontSize = 8
            cTable.Cells(0, 2).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            cTable.Cells(0, 4).SpanCols = 2
            cTable.Cells(0, 4).Text = "PERSONNEL"
            cTable.Cells(0, 4).Style.FontBold = True
            cTable.Cells(0, 4).Style.TextAlignHorz = AlignHorzEnum.Center
            cTable.Cells(0, 4).Style.BackColor = Color.Lavender
            cTable.Cells(0, 4).Style.FontSize = 8
            cTable.Cells(0, 4).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            cTable.Cells(0, 6).SpanCols = 2
            cTable.Cells(0, 6).Text = "ASSIGNMENTS"
            cTable.Cells(0, 6).Style.FontBold = True
            cTable.Cells(0, 6).Style.TextAlignHorz = AlignHorzEnum.Center
            cTable.Cells(0, 6).Style.BackColor = Color.Lavender
            cTable.Cells(0, 6).Style.FontSize = 8


            ' Labels go in the even column and values in the odd column. A null value leaves the
            ' value cell unset, but its right border is still drawn so the section divider stays
            ' continuous.
            RndrCell(cTable, 1, 0, "Start Date:", 8)
            If IsDBNull(dr2("StartDate")) = False Then
                RndrCell(cTable, 1, 1, FormatDateTime(dr2("StartDate"), DateFormat.ShortDate), 8)
            End If
            cTable.Cells(1, 1).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            RndrCell(cTable, 2, 0, "Start Time:", 8)
            ' A time is printed only when its date is also present, so a time with no date is left
            ' blank.
            If IsDBNull(dr2("StartDate")) = False AndAlso IsDBNull(dr2("StartTime")) = False Then
                RndrCell(cTable, 2, 1, dr2("StartTime"), 8)
            End If
            cTable.Cells(2, 1).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            RndrCell(cTable, 3, 0, "End Date:", 8)
            If IsDBNull(dr2("EndDate")) = False Then
                RndrCell(cTable, 3, 1, FormatDateTime(dr2("EndDate"), DateFormat.ShortDate), 8)
            End If
            cTable.Cells(3, 1).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            RndrCell(cTable, 4, 0, "End Time:", 8)
            If IsDBNull(dr2("EndDate")) = False AndAlso IsDBNull(dr2("EndTime")) = False Then
                RndrCell(cTable, 4, 1, dr2("EndTime"), 8)
            End If
            cTable.Cells(4, 1).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            ' asRef, asSerial and asMan are passed to GetAssetInfo and printed in rows 2 to 4;
            ' they stay empty when AssetID is null.
            Dim asRef As String = "", asSerial As String = "", asMan As String = "", AssetID As Integer = 0
            If IsDBNull(dr2("AssetID")) = False Then
                modWorkFunctions.GetAssetInfo(CInt(dr2("AssetID")), asRef, asSerial, asMan, AssetID)
            End If
            RndrCell(cTable, 1, 2, "Asset/Equipment:", 8)
            If IsDBNull(dr2("AssetName")) = False Then
                RndrCell(cTable, 1, 3, dr2("AssetName"), 8)
            End If
            cTable.Cells(1, 3).Style.Borders.Right = New LineDef("1pt", Color.Gray)
            RndrCell(cTable, 2, 2, "Reference:", 8)
            If IsDBNull(dr2("AssetID")) = False Then
                RndrCell(cTable, 2, 3, asRef, 8)
            End If
            cTable.Cells(2, 3).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            RndrCell(cTable, 3, 2, "Serial No:", 8)
            If IsDBNull(dr2("AssetID")) = False Then
                RndrCell(cTable, 3, 3, asSerial, 8)
            End If
            cTable.Cells(3, 3).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            RndrCell(cTable, 4, 2, "Manufactuer:", 8)
            If IsDBNull(dr2("AssetID")) = False Then
                RndrCell(cTable, 4, 3, asMan, 8)
            End If
            cTable.Cells(4, 3).Style.Borders.Right = New LineDef("1pt", Color.Gray)

            RndrCell(cTable, 1, 4, "Requester:", 8)
            If IsDBNull(dr2("Requester")) = False Then
                RndrCell(cTable, 1, 5, dr2("Requester"), 8)
            End If
            cTable.Cells(1, 5).Style.Borders.Right = New LineDef("1pt", Color.Gray)
            RndrCell(cTable, 2, 4, "Manager:", 8)
            If IsDBNull(dr2("ManagerID")) = False Then
                ' Manager and assignee columns hold employee IDs, and EmployeeName turns each one
                ' into the printed text.
                RndrCell(cTable, 2, 5, EmployeeName(dr2("ManagerID")), 8)
            End If
            cTable.Cells(2, 5).Style.Borders.Right = New LineDef("1pt", Color.Gray)
            RndrCell(cTable, 3, 4, "Assigned To:", 8)
            If IsDBNull(dr2("Assign1")) = False Then
                RndrCell(cTable, 3, 5, EmployeeName(dr2("Assign1")), 8)
            End If
            cTable.Cells(3, 5).Style.Borders.Right = New LineDef("1pt", Color.Gray)
            RndrCell(cTable, 4, 4, "Assigned To:", 8)
            If IsDBNull(dr2("Assign2")) = False Then
                RndrCell(cTable, 4, 5, EmployeeName(dr2("Assign2")), 8)
            End If
            cTable.Cells(4, 5).Style.Borders.Right = New LineDef("1pt", Color.Gray)
            RndrCell(cTable, 1, 6, "Classification:", 8)
            If IsDBNull(dr2("Classification")) = False Then
                RndrCell(cTable, 1, 7, dr2("Classification"), 8)
            End If
            RndrCell(cTable, 2, 6, "Location:", 8)
            If IsDBNull(dr2("Location")) = False Then
                RndrCell(cTable, 2, 7, dr2("Location"), 8)
            End If
            RndrCell(cTable, 3, 6, "Project:", 8)
            If IsDBNull(dr2("Project")) = False Then
                ' Unlike its neighbours, Project is written directly without RndrCell, so it gets
                ' none of RndrCell's size-8 style.
                cTable.Cells(3, 7).Text = dr2("Project")
            End If
            RndrCell(cTable, 4, 6, "Account:", 8)
            If IsDBNull(dr2("Account")) = False Then
                RndrCell(cTable, 4, 7, dr2("Account"), 8)
            End If

            'OK, we have already entered a summary of the information on this WO. 
            '   Now we want to add Work Instructions and Comments
            Dim TaskPriority As String = "--", DateCompleted As String = "--"
            If IsDBNull(dr2("CompletionDate")) = False Then
                DateCompleted = FormatDateTime(dr2("CompletionDate"), DateFormat.ShortDate)
            End If
            If IsDBNull(dr2("Priority")) = False Then
                TaskPriority = dr2("Priority").ToString
            End If

            ' TaskType and WOStatus turn the stored codes into text; priority and completion date
            ' show "--" when null.
            Dim cSeparator As String = "" & "WORK ORDER SPECIFICS:         " & "Task Type: " & TaskType(dr2("WOType"))
            cSeparator = cSeparator & "         Status: " & modWorkFunctions.WOStatus(dr2("Status")) & "          Priority: " & TaskPriority
            cSeparator = cSeparator & "         Date Completed: " & DateCompleted
            RndrCell(cTable, 5, 0, cSeparator, 8)
            ' The summary cell spans all eight columns, and each of the eight cells gets the
            ' bottom border, which closes the work order's block.
            cTable.Cells(5, 0).SpanCols = 8
            Dim iView As Integer = 0
            For iView = 0 To 7
                cTable.Cells(5, iView).Style.Borders.Bottom = New LineDef("1pt", Color.Gray)
            Next

            cArea.Children.Add(para)
            cArea.Children.Add(cTable)
            myDoc.Body.Children.Add(cArea)
            ' Type codes below 5 print PM instructions looked up by UniqueID, and codes 5 and
            ' above print the rich-text Comments1. For example, WOType 4 goes to PMInstructions
            ' and 5 goes to RTFComments.
            If PrintInstructions = True And dr2("WOType") < 5 Then
                PMInstructions(myDoc, dr2("UniqueID"))
            ElseIf PrintInstructions = True And dr2("WOType") > 4 Then
                If IsDBNull(dr2("Comments1")) = False Then
                    RTFComments(myDoc, dr2("Comments1"), "WORK INSTRUCTIONS:")
                End If

            End If

            If PrintDelays Then
                If IsDBNull(dr2("Delays")) = False Then
                    PlainText(myDoc, dr2("Delays"), "COMPLETION COMMENTS AND DELAYS:")
                End If
            End If

        Loop
        ' The preview opens only after every row has been added; the reader and connection are
        ' closed after ShowDocument returns.
        Dim aPreview As New SSTPreview.sstPreview
        aPreview.ShowDocument(myDoc, SSTPreview.sstPreview.pntAction.Preview, "")
        aPreview = Nothing

        dr2.Close()
        cnString.Close()
    End Sub
End Module
