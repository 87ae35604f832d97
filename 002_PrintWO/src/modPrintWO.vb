' Builds work-order documents with the C1 preview library from ODBC queries and passes them to an
' sstPreview viewer for preview, quick print or file export, or exports them straight to a file.
' The public entry points PrintWorkOrder, ExportWorkOrder, rptWODetails and rptWOEstimatedCosts
' each read one WorkOrders row and then call a fixed sequence of section builders. Each builder
' appends its own RenderArea to doc.Body, so the order of calls is the order on the page. Builders
' that need related rows open their own readers, on the work connection through
' rptOpenReportReader or on the main connection through rptOpenMainReader. The module flags IsPM
' and IsDone are set from the current row and decide which sections and columns appear.
Imports System.Data.Odbc
Imports SSTPreview.sstPreview
Imports C1.C1Preview
Imports SSTPreview
Imports PrintWO.modWOSupport
Imports PrintWO.modDataAccess

Module modPrintWO

    ''' <summary>
    ''' These values are positions passed to GetElementValue together with setPMOpts or setWOOpts to
    ''' test whether a section is switched on. The same position is used for both option sets, so a
    ''' position means the same section for PM and non-PM orders, except where PrintWO maps it
    ''' differently.
    ''' </summary>
    Private Const pntLogo As Short = 1
    Private Const pntComments As Short = 2
    Private Const pntSafety As Short = 3
    Private Const pntTasks As Short = 4
    Private Const pntProperty As Short = 5
    Private Const pntParts As Short = 6
    Private Const pntDoneInfo As Short = 7
    Private Const pntPartsNeed As Short = 8
    Private Const pntSteps As Short = 9

    ''' <summary>
    ''' Set by PrintWO, IsDone also by rptWODetails, and read by the section builders.
    ''' rptWOEstimatedCosts never sets them, so the sections it shares see the values from the last
    ''' call, or False if there was none.
    ''' </summary>
    Private IsPM, IsDone As Boolean

    ''' <summary>
    ''' Entry point for running the module as its own program. It previews the order whose number is
    ''' given on the command line.
    ''' </summary>
    Public Sub Main()
        ' Command() returns the whole argument string. Integer.Parse throws on an empty or
        ' non-numeric argument, so the program must be started with a single work order number and
        ' nothing else.
        Dim TaskStr As String = Command().ToString
        Dim TaskID As Integer = Integer.Parse(TaskStr)
        ' Passing True, False selects the preview branch in PrintWorkOrder.
        PrintWorkOrder(TaskID, True, False)
    End Sub

    ''' <summary>
    ''' Opens a reader on the work database for the given SQL and returns it, whether or not it has
    ''' rows. Callers must check HasRows themselves and must close the reader.
    ''' </summary>
    Private Function rptOpenReportReader(ByVal rptSql As String, Optional ByVal HideFeedback As Boolean = False) As OdbcDataReader

        Dim msg As String = "Bad Report SQL statement. Could not create report." & vbCrLf & vbCrLf & rptSql
        Dim sqlRdr As OdbcDataReader = Nothing

        Dim cnString As String

        If Trim(rptSql) = "" Then MessageBox.Show(msg, "Open Report Reader", MessageBoxButtons.OK, MessageBoxIcon.Stop)

        ' The work connection is used for WorkOrders, WOInstructions, WOParts and WOLabor. Asset,
        ' equipment and property lookups go through rptOpenMainReader and the main connection
        ' instead.
        cnString = My.Settings.MCWorkConnectionString

        Dim cnMain As New OdbcConnection(cnString)

        Try
            cnMain.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Report Reader", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ' When the connection cannot be opened, the function returns Nothing after the
            ' message. The callers' HasRows test on Nothing then throws inside their Try, so the
            ' section is quietly skipped.
            Exit Function
        End Try

        Dim cmdMain As New OdbcCommand(rptSql, cnMain)
        Dim rdr As OdbcDataReader = cmdMain.ExecuteReader

        ' Callers pass HideFeedback as True for optional lists, such as instructions, parts or
        ' labor, so an empty list adds no dialog. The WorkOrders lookups pass False so that a
        ' missing order is reported.
        If Not rdr.HasRows And Not HideFeedback Then
            Dim Msg97 As String
            Msg97 = "Insufficient data available to create the report. Action aborted" & vbCrLf & vbCrLf & rptSql
            MessageBox.Show(Msg97, "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        sqlRdr = rdr

        Return sqlRdr

    End Function

    ''' <summary>
    ''' Same pattern as rptOpenReportReader, but it uses the main connection and has no HideFeedback
    ''' switch. Every asset, equipment or property query that finds no rows therefore shows the
    ''' no-data message before its caller skips the section.
    ''' </summary>
    Private Function rptOpenMainReader(ByVal rptSql As String) As OdbcDataReader

        Dim msg As String = "Bad Report SQL statement. Could not create report." & vbCrLf & vbCrLf & rptSql
        Dim sqlRdr As OdbcDataReader = Nothing

        Dim cnString As String

        If Trim(rptSql) = "" Then MessageBox.Show(msg, "Open Report Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)

        cnString = My.Settings.MCMainConnectionString

        Dim cnMain As New OdbcConnection(cnString)

        Try
            cnMain.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Work Order", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Function
        End Try

        Dim cmdMain As New OdbcCommand(rptSql, cnMain)
        Dim rdr As OdbcDataReader = cmdMain.ExecuteReader

        If Not rdr.HasRows Then
            MessageBox.Show("Insufficient data available to create the report. Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        sqlRdr = rdr

        Return sqlRdr

    End Function


    ''' <summary>
    ''' Fills and styles one table cell from plain arguments, so that the completion table can be
    ''' written as one call per cell. Alignment and border are chosen by their exact, case-sensitive
    ''' names.
    ''' </summary>
    Private Sub RndrCell(ByVal ctble As RenderTable, ByVal cRow As Integer, ByVal cCol As Integer,
    Optional ByVal cText As String = "", Optional ByVal cSize As Integer = 10,
    Optional ByVal cBold As Boolean = False, Optional ByVal cAlign As String = "Left",
    Optional ByVal cBorder As String = "None")

        Dim rCell As TableCell = ctble.Cells(cRow, cCol)

        ' Blank or whitespace-only text leaves any existing cell text untouched. Passing "" for a
        ' null field therefore produces an empty cell that still gets the font settings.
        If Trim(cText) <> "" Then rCell.Text = cText

        rCell.Style.FontSize = cSize
        rCell.Style.FontBold = cBold

        ' Any name other than the four listed, including a different letter case, leaves the
        ' cell's default alignment.
        Select Case cAlign
            Case "Left"
                rCell.Style.TextAlignHorz = AlignHorzEnum.Left
            Case "Right"
                rCell.Style.TextAlignHorz = AlignHorzEnum.Right
            Case "Center"
                rCell.Style.TextAlignHorz = AlignHorzEnum.Center
            Case "Justify"
                rCell.Style.TextAlignHorz = AlignHorzEnum.Justify
            Case Else
        End Select


        ' A border is drawn as a 1pt black line on one side or on all sides. "None" or any unknown
        ' name draws nothing.
        Select Case cBorder
            Case "Top"
                rCell.Style.Borders.Top = New LineDef("1pt", Color.Black)
            Case "Bottom"
                rCell.Style.Borders.Bottom = New LineDef("1pt", Color.Black)
            Case "All"
                rCell.Style.Borders.All = New LineDef("1pt", Color.Black)
            Case "Left"
                rCell.Style.Borders.Left = New LineDef("1pt", Color.Black)
            Case "Right"
                rCell.Style.Borders.Right = New LineDef("1pt", Color.Black)
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Reads one WorkOrders row, builds the full work-order document through PrintWO and shows it.
    ''' showPreview has precedence: if it is True, the document is previewed. Otherwise qwkPrint
    ''' True prints it directly, and with both False it goes to the viewer's export action.
    ''' </summary>
    Public Sub PrintWorkOrder(ByVal TaskGuid As Integer, Optional ByVal showPreview As Boolean = True, Optional ByVal qwkPrint As Boolean = False)

        ' An ID of 0 means no order was given, so nothing is queried or shown.
        If TaskGuid = 0 Then Exit Sub

        Dim Sql As String = "SELECT * FROM WorkOrders WHERE UniqueID = " & TaskGuid.ToString

        ' GetTaskTypes is run before the order is read and before the header's TaskType lookup.
        GetTaskTypes()

        Dim rdr As OdbcDataReader
        Try
            rdr = rptOpenReportReader(Sql)   'open the datareader
            ' Without a matching row, no document is built or shown. A Nothing reader from a
            ' failed connection throws here and leaves through the Catch.
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        Dim doc As New C1PrintDocument
        doc.Clear()
        Try
            ' This moves to the single matching row. All section builders read fields from this
            ' current row, so the reader must stay open until PrintWO returns.
            rdr.Read()
            PrintWO(doc, rdr)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Work Order", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The order reader is closed before the viewer is shown, because the document is complete
        ' by then.
        rdr.Close()

        Try
            If showPreview Then
                Dim obj As New SSTPreview.sstPreview
                Dim rslts As Boolean = obj.ShowDocument(doc, SSTPreview.sstPreview.pntAction.preview, "")
            ElseIf qwkPrint Then
                Dim obj As New SSTPreview.sstPreview
                Dim rslts As Boolean = obj.ShowDocument(doc, SSTPreview.sstPreview.pntAction.qwkPrint, "")
            Else
                Dim obj As New SSTPreview.sstPreview
                Dim rslts As Boolean = obj.ShowDocument(doc, SSTPreview.sstPreview.pntAction.exportFile, "")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Work Order")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same work-order document as PrintWorkOrder and writes it to strFileName without
    ''' showing it. The function returns True only when the Export call finishes without throwing.
    ''' An ID of 0, a failed connection, a missing row or an export error all leave the default
    ''' False.
    ''' </summary>
    Public Function ExportWorkOrder(ByVal TaskGuid As Integer, ByVal strFileName As String) As Boolean

        Dim rtnStatus As Boolean = False

        If TaskGuid = 0 Then Exit Function

        Dim Sql As String = "SELECT * FROM WorkOrders WHERE UniqueID = " & TaskGuid.ToString

        ' This opens its own connection instead of using rptOpenReportReader, so a missing order
        ' ends the export without a no-data dialog.
        Dim cnString As String = My.Settings.MCWorkConnectionString

        Dim cnMain As New OdbcConnection(cnString)

        Try
            cnMain.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Export Work Order", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try

        Dim cmd As New OdbcCommand(Sql, cnMain)
        Dim rdr As OdbcDataReader = cmd.ExecuteReader

        Try
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Function
            End If

            rdr.Read()
            ' The document used is the one on the default instance of frmPrintPreview. PrintWO
            ' clears it first, so repeated exports do not pile up content.
            PrintWO(frmPrintPreview.C1PrintDocument1, rdr)
            ' Reflow generates the pages before Export writes them out. An exception in PrintWO is
            ' only reported, and export still goes ahead with whatever was built.
            frmPrintPreview.C1PrintDocument1.Reflow()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Export Work Order", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close()

        Try
            ' If the export throws, the function returns before rtnStatus is set, so it returns
            ' False.
            frmPrintPreview.C1PrintDocument1.Export(strFileName)
        Catch ex As Exception
            Exit Function
        End Try

        rtnStatus = True

        Return rtnStatus

    End Function

    ''' <summary>
    ''' Sets IsPM and IsDone from the current row, adds the page footer, then appends the sections
    ''' in page order. Which optional sections appear depends on the PM or WO option set and on
    ''' whether the order is done.
    ''' </summary>
    Private Sub PrintWO(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader)

        ' With Resume Next, a failing statement, such as a missing column or a failed lookup, is
        ' skipped and the next section is still built. Errors therefore never reach the caller's
        ' Catch.
        On Error Resume Next

        ' The document is cleared here because ExportWorkOrder reuses the same form document
        ' across calls.
        doc.Clear()

        ' WOType is compared late-bound against 4. For example, 5 gives IsPM False and 4 gives
        ' IsPM True, which selects setPMOpts below.
        If rdr.Item("WOType") > 4 Then
            IsPM = False
        Else
            IsPM = True
        End If

        ' IsDone is True only when the status text from WOStatus is exactly "Completed". Any other
        ' status leaves the record, steps and sign-off sections available.
        If WOStatus(CInt(rdr.Item("Status"))) = "Completed" Then
            IsDone = True
        Else
            IsDone = False
        End If

        ' C1 replaces [PageNo] and [PageCount] when the pages are generated, so every page shows
        ' its own number and the total.
        doc.PageLayout.PageFooter = New RenderText("Page [PageNo] of [PageCount]")
        doc.PageLayout.PageFooter.Style.TextAlignHorz = AlignHorzEnum.Right
        doc.PageLayout.PageFooter.Style.Spacing.Top = "0.5cm"
        doc.PageLayout.PageFooter.Style.Borders.Top = LineDef.Default

        WorkOrderHeader(doc, rdr)
        WorkOrderScheduling(doc, rdr)
        ' Asset sections are built only when the order has an AssetID. The primary asset comes
        ' first, then PrintPMAssets adds the other linked assets.
        If Not IsDBNull(rdr.Item("AssetID")) Then
            WorkOrderAssets(doc, True, rdr.Item("AssetID"))
            PrintPMAssets(doc, rdr.Item("UniqueID"), rdr.Item("AssetID"))
        End If

        ' For PM orders, pntComments controls the comments block and pntTasks controls the
        ' per-order instruction list. Recording parts, recording steps and sign-offs are left out
        ' once the order is done, because IsDone vetoes them.
        If IsPM Then
            If GetElementValue(setPMOpts, pntSafety) Then SafetyInstructions(doc, rdr)
            If GetElementValue(setPMOpts, pntComments) Then StandardInstructions(doc, rdr)
            If GetElementValue(setPMOpts, pntTasks) Then PMInstructions(doc, rdr.Item("UniqueID"))
            If GetElementValue(setPMOpts, pntPartsNeed) Then WorkOrderMaterials(doc, rdr.Item("UniqueID"))
            If GetElementValue(setPMOpts, pntParts) And Not IsDone Then RecordParts(doc)
            If GetElementValue(setPMOpts, pntSteps) And Not IsDone Then RecordSteps(doc)
            If GetElementValue(setPMOpts, pntDoneInfo) And Not IsDone Then WOSignOffs(doc)
        Else
            If GetElementValue(setWOOpts, pntSafety) Then SafetyInstructions(doc, rdr)
            If GetElementValue(setWOOpts, pntTasks) Then StandardInstructions(doc, rdr)
            If GetElementValue(setWOOpts, pntPartsNeed) Then WorkOrderMaterials(doc, rdr.Item("UniqueID"))
            If GetElementValue(setWOOpts, pntParts) And Not IsDone Then RecordParts(doc)
            If GetElementValue(setWOOpts, pntSteps) And Not IsDone Then RecordSteps(doc)
            If GetElementValue(setWOOpts, pntDoneInfo) And Not IsDone Then WOSignOffs(doc)
        End If

        ' Completion notes are printed only for completed orders. They take the place of the blank
        ' recording sections that were left out above.
        If IsDone Then CompletionandDelays(doc, rdr)

    End Sub

    ''' <summary>
    ''' Builds the top block: an optional logo, a fixed sender text block and the order number in
    ''' one table row, followed by a paragraph with the subject, type and status.
    ''' </summary>
    Private Sub WorkOrderHeader(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader)

        Dim ra As New RenderArea
        Dim imgAlign As New ImageAlign
        imgAlign.KeepAspectRatio = False
        imgAlign.StretchHorz = True
        imgAlign.StretchVert = True

        Dim tbl As New RenderTable

        ' The logo option is read from the option set that matches the order type, using the IsPM
        ' value set by PrintWO.
        If (IsPM And GetElementValue(setPMOpts, pntLogo)) _
        Or (Not IsPM And GetElementValue(setWOOpts, pntLogo)) Then
            Try
                Dim logoImg As Image =
                Image.FromFile("c:\_Icons_Win7\UserLogo.png")
                tbl.Cells(0, 0).Image = logoImg
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Work Order Header Image", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If

        ' The text block spans columns 1 to 3. The order number cell at column 5 spans columns 5
        ' and 6.
        tbl.Cells(0, 1).Text = "ABC Maintenance Company" & vbCrLf & "12345 Main Street" & vbCrLf & "West Side, CA 90206"
        tbl.Cells(0, 1).Style.FontSize = 12
        tbl.Cells(0, 1).SpanCols = 3
        tbl.Cells(0, 1).Style.TextAlignVert = AlignVertEnum.Center
        tbl.Cells(0, 1).Style.TextColor = Color.Blue
        tbl.Cells(0, 5).Style.TextAlignHorz = AlignHorzEnum.Left
        tbl.Cells(0, 5).Text = "Work Order" & vbCrLf + rdr.Item("TaskID")
        tbl.Cells(0, 5).Style.FontSize = 16
        tbl.Cells(0, 5).Style.TextColor = Color.Red
        tbl.Cells(0, 5).Style.TextAlignVert = AlignVertEnum.Top
        ' This Right alignment replaces the Left set a few lines above, so the order number is
        ' right-aligned.
        tbl.Cells(0, 5).Style.TextAlignHorz = AlignHorzEnum.Right
        tbl.Cells(0, 5).SpanCols = 2

        ra.Children.Add(tbl)

        'now create a paragraph with the header text
        Dim p As New RenderParagraph

        'create fonts
        Dim bFont As New Font(p.Style.Font, FontStyle.Bold)
        Dim rFont As New Font(p.Style.Font, FontStyle.Regular)

        'use the paragraph's content to add
        'different text portions
        p.Content.AddText("Subject: ", rFont, Color.Black)
        ' The subject ends with a line break, so "Work Order Type:" starts on a new line in the
        ' paragraph.
        Dim t$ = rdr.Item("Subject") & vbCrLf
        Dim s1$ = WOStatus(rdr.Item("Status"))

        'use the paragraph's content to add
        'different text portions
        p.Content.AddText(t, bFont, Color.Black)
        ' The numeric type and status codes are turned into display text by TaskType and WOStatus
        ' before they are added in bold.
        Dim TaskStr As String = TaskType(rdr.Item("WOType"))
        p.Content.AddText("Work Order Type: ", rFont, Color.Black)
        p.Content.AddText(TaskStr, bFont, Color.Black)
        p.Content.AddText(vbCrLf)
        p.Content.AddText("Current Status: ", rFont)
        p.Content.AddText(s1$, bFont)

        ra.Children.Add(p)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Builds the six-column scheduling table from the current order row. A label sits in column 0
    ''' and its value spans columns 1 and 2. A second label sits in column 3 and its value spans
    ''' columns 4 and 5.
    ''' </summary>
    Private Sub WorkOrderScheduling(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader)

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        Dim strEnd, strStr, strReq, strDateReq, strClass As String

        ' A date and its time are joined into one cell. For example, StartDate 3/4 with StartTime
        ' "08:00" gives "3/4 08:00". A null date with time "08:00" gives a leading " " plus "
        ' 08:00". Both null give " ".
        If Not IsDBNull(rdr.Item("StartDate")) Then
            strStr = FormatDateTime(CDate(rdr.Item("StartDate")), DateFormat.ShortDate)
        Else
            strStr = " "
        End If
        If Not IsDBNull(rdr.Item("StartTime")) Then
            strStr += " " + rdr.Item("StartTime")
        End If

        If Not IsDBNull(rdr.Item("EndDate")) Then
            strEnd = FormatDateTime(CDate(rdr.Item("EndDate")), DateFormat.ShortDate)
        Else
            strEnd = " "
        End If
        If Not IsDBNull(rdr.Item("EndTime")) Then
            strEnd += " " + rdr.Item("EndTime")
        End If

        strReq = " "
        ' Each text value defaults to a single space, so a null field still produces a cell with
        ' content.
        If Not IsDBNull(rdr.Item("Requester")) Then strReq = rdr.Item("Requester")

        strDateReq = " "
        If Not IsDBNull(rdr.Item("DateCreated")) Then strDateReq = rdr.Item("DateCreated")

        strClass = " "
        If Not IsDBNull(rdr.Item("Classification")) Then strClass = rdr.Item("Classification")

        ' Row 0 is inserted as the title row and made a page-header row group, so it repeats if
        ' the table breaks across pages.
        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page

        tbl.Cells(0, 0).SpanCols = 6
        tbl.Cells(0, 0).Text = "SCHEDULING AND DETAILS"
        tbl.Cells(0, 0).Style.FontBold = True
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Style.BackColor = Color.Lavender

        tbl.Cells(1, 0).Text = "Scheduled Start:"
        tbl.Cells(1, 0).Style.FontSize = 8
        tbl.Cells(1, 1).SpanCols = 2
        tbl.Cells(1, 1).Text = strStr
        tbl.Cells(1, 1).Style.FontSize = 10
        tbl.Cells(1, 3).Text = "Requested By:"
        tbl.Cells(1, 3).Style.FontSize = 8
        tbl.Cells(1, 4).SpanCols = 2
        tbl.Cells(1, 4).Text = strReq
        tbl.Cells(1, 4).Style.FontSize = 10

        tbl.Cells(2, 0).Text = "Scheduled End:"
        tbl.Cells(2, 0).Style.FontSize = 8
        tbl.Cells(2, 1).SpanCols = 2
        tbl.Cells(2, 1).Text = strEnd
        tbl.Cells(2, 1).Style.FontSize = 10
        tbl.Cells(2, 3).Text = "Date Requested:"
        tbl.Cells(2, 3).Style.FontSize = 8
        tbl.Cells(2, 4).SpanCols = 2
        tbl.Cells(2, 4).Text = strDateReq
        tbl.Cells(2, 4).Style.FontSize = 10

        tbl.Cells(3, 0).Text = "Classification:"
        tbl.Cells(3, 0).Style.FontSize = 8
        tbl.Cells(3, 1).SpanCols = 2
        tbl.Cells(3, 1).Text = strClass
        tbl.Cells(3, 1).Style.FontSize = 10
        tbl.Cells(3, 3).Text = "Est Down Time:"
        tbl.Cells(3, 3).Style.FontSize = 8
        tbl.Cells(3, 4).SpanCols = 2
        tbl.Cells(3, 4).Text = "1 hour 35 minutes"
        tbl.Cells(3, 4).Style.FontSize = 10

        tbl.Cells(4, 0).Text = "Work Assignments:"
        tbl.Cells(4, 0).Style.FontSize = 8
        tbl.Cells(4, 1).SpanCols = 5
        ' Assignments span columns 1 to 5 because the list of names can be wider than one value
        ' column.
        tbl.Cells(4, 1).Text = WorkAssignments(rdr)
        tbl.Cells(4, 1).Style.FontSize = 10

        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Joins the names of up to three assigned employees with " - ". Trim removes the initial
    ''' placeholder space. For example, Assign1 A and Assign3 C give "A - C". Only Assign2 B gives "
    ''' - B". All null gives " ".
    ''' </summary>
    Private Function WorkAssignments(ByVal rdr As OdbcDataReader) As String

        Dim retStr As String = " "

        If Not IsDBNull(rdr.Item("Assign1")) Then retStr = Trim(retStr) & EmployeeName(rdr.Item("Assign1"))
        If Not IsDBNull(rdr.Item("Assign2")) Then retStr = Trim(retStr) & " - " & EmployeeName(rdr.Item("Assign2"))
        If Not IsDBNull(rdr.Item("Assign3")) Then retStr = Trim(retStr) & " - " & EmployeeName(rdr.Item("Assign3"))

        Return retStr

    End Function

    ''' <summary>
    ''' Adds an asset block for every asset linked to the order in WOAssets, except the primary
    ''' asset that PrintWO has already printed.
    ''' </summary>
    Private Sub PrintPMAssets(ByVal doc As C1PrintDocument, ByVal TaskGuid As Integer, ByVal PrimGuid As Integer)

        If TaskGuid = 0 Then Exit Sub

        ' Assets come from the main connection and are sorted by AssetName, which sets the order
        ' of the asset blocks.
        Dim Sql As String = "SELECT * FROM WOAssets WHERE WorkID = " & TaskGuid.ToString & " ORDER BY AssetName"

        Dim ra As New RenderArea
        Dim rt As New RenderRichText
        Dim InstructTxt As String = ""

        Dim rdr As OdbcDataReader
        Try
            rdr = rptOpenMainReader(Sql)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        Try
            While rdr.Read
                ' A row matching PrimGuid is skipped so the primary asset is not printed twice.
                ' Other assets are printed with IsPrimary False, so no property block is added for
                ' them.
                If CType(rdr.Item("AssetID"), Integer) <> PrimGuid Then WorkOrderAssets(doc, False, rdr.Item("AssetID"))
            End While

            doc.Body.Children.Add(ra)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print PM Instructions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close()

    End Sub

    ''' <summary>
    ''' Reads one Equipment row and appends a six-column asset table. For the primary asset, it may
    ''' then append the asset's property block.
    ''' </summary>
    Private Sub WorkOrderAssets(ByVal doc As C1PrintDocument, ByVal IsPrimary As Boolean, ByVal AssetGuid As Integer)

        If AssetGuid = 0 Then Exit Sub

        Dim ra As New RenderArea

        Dim Sql As String = "SELECT * FROM Equipment WHERE EquipID = " & AssetGuid.ToString

        Dim rdr As OdbcDataReader
        Try
            rdr = rptOpenMainReader(Sql)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        Dim strRef, AssetName, AssetSN, AssetLoc, AssetBld, AssetRm As String
        strRef = ""
        AssetName = ""
        AssetSN = ""
        AssetLoc = ""
        AssetBld = ""
        AssetRm = ""
        Dim PropGuid As Integer = 0

        Try
            rdr.Read()
            ' PropertyID is kept only for the primary asset. PropGuid stays 0 otherwise, and that
            ' blocks the property section at the end.
            If Not IsDBNull(rdr.Item("PropertyID")) And IsPrimary Then PropGuid = rdr.Item("PropertyID")
            If Not IsDBNull(rdr.Item("Description")) Then AssetName = rdr.Item("Description")
            If Not IsDBNull(rdr.Item("Reference")) Then strRef = rdr.Item("Reference")
            If Not IsDBNull(rdr.Item("SerialNo")) Then AssetSN = rdr.Item("SerialNo")
            If Not IsDBNull(rdr.Item("Location")) Then AssetLoc = rdr.Item("Location")
            If Not IsDBNull(rdr.Item("Building")) Then AssetBld = rdr.Item("Building")
            If Not IsDBNull(rdr.Item("Room")) Then AssetRm = rdr.Item("Room")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Equipment", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The equipment reader is closed before WOAssetProperty opens its own reader on the same
        ' connection string.
        rdr.Close()

        Dim tbl As New RenderTable

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page
        tbl.Cells(0, 0).SpanCols = 6
        ' The title names the asset in upper case and marks it as primary or not.
        If IsPrimary Then
            tbl.Cells(0, 0).Text = "PRIMARY ASSET: " & UCase(AssetName)
        Else
            tbl.Cells(0, 0).Text = "ASSET: " & UCase(AssetName)
        End If
        tbl.Cells(0, 0).Style.FontBold = True
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Style.BackColor = Color.Lavender

        tbl.Cells(1, 0).Text = "Equipment:"
        tbl.Cells(1, 0).Style.FontSize = 8
        tbl.Cells(1, 1).SpanCols = 2
        tbl.Cells(1, 1).Text = AssetName
        tbl.Cells(1, 1).Style.FontSize = 10
        tbl.Cells(1, 3).Text = "Location:"
        tbl.Cells(1, 3).Style.FontSize = 8
        tbl.Cells(1, 4).SpanCols = 2
        tbl.Cells(1, 4).Text = AssetLoc
        tbl.Cells(1, 4).Style.FontSize = 10

        tbl.Cells(2, 0).Text = "Reference ID:"
        tbl.Cells(2, 0).Style.FontSize = 8
        tbl.Cells(2, 1).SpanCols = 2
        tbl.Cells(2, 1).Text = strRef
        tbl.Cells(2, 1).Style.FontSize = 10
        tbl.Cells(2, 3).Text = "Building:"
        tbl.Cells(2, 3).Style.FontSize = 8
        tbl.Cells(2, 4).SpanCols = 2
        tbl.Cells(2, 4).Text = AssetBld
        tbl.Cells(2, 4).Style.FontSize = 10

        tbl.Cells(3, 0).Text = "Serial No:"
        tbl.Cells(3, 0).Style.FontSize = 8
        tbl.Cells(3, 1).SpanCols = 2
        tbl.Cells(3, 1).Text = AssetSN
        tbl.Cells(3, 1).Style.FontSize = 10
        tbl.Cells(3, 3).Text = "Room:"
        tbl.Cells(3, 3).Style.FontSize = 8
        tbl.Cells(3, 4).SpanCols = 2
        tbl.Cells(3, 4).Text = AssetRm
        tbl.Cells(3, 4).Style.FontSize = 10

        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

        ' A property block is added only for a primary asset that has a PropertyID, and only when
        ' pntProperty is on in the option set for this order type.
        If Not PropGuid = 0 And IsPrimary Then
            If (IsPM And GetElementValue(setPMOpts, pntProperty)) _
            Or (Not IsPM And GetElementValue(setWOOpts, pntProperty)) Then WOAssetProperty(doc, PropGuid)
        End If

    End Sub

    ''' <summary>
    ''' Reads one Properties row and appends a table with the property's name, address, contact
    ''' details and directions.
    ''' </summary>
    Private Sub WOAssetProperty(ByVal doc As C1PrintDocument, ByVal PropGuid As Integer)

        If PropGuid = 0 Then Exit Sub

        Dim Sql As String = "SELECT * FROM Properties WHERE UniqueID = " & PropGuid.ToString

        Dim rdr As OdbcDataReader
        Try
            rdr = rptOpenMainReader(Sql)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        Dim PropName, strAdd1, strAdd2, strCity, strState, strZip,
            strContact, strTitle, strPhone, strDirect As String

        PropName = ""
        strAdd1 = ""
        strAdd2 = ""
        strCity = ""
        strState = ""
        strZip = ""
        strContact = ""
        strTitle = ""
        strPhone = ""
        strDirect = ""

        Try
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If

            rdr.Read()
            If Not IsDBNull(rdr.Item("Description")) Then PropName = rdr.Item("Description")
            If Not IsDBNull(rdr.Item("Address1")) Then strAdd1 = rdr.Item("Address1")
            If Not IsDBNull(rdr.Item("Address2")) Then strAdd2 = rdr.Item("Address2")
            If Not IsDBNull(rdr.Item("City")) Then strCity = rdr.Item("City")
            If Not IsDBNull(rdr.Item("State")) Then strState = rdr.Item("State")
            If Not IsDBNull(rdr.Item("PostalCode")) Then strZip = rdr.Item("PostalCode")
            If Not IsDBNull(rdr.Item("ContactName")) Then strContact = rdr.Item("ContactName")
            If Not IsDBNull(rdr.Item("ContactTitle")) Then strTitle = rdr.Item("ContactTitle")
            If Not IsDBNull(rdr.Item("ContactPhone")) Then strPhone = rdr.Item("ContactPhone")
            If Not IsDBNull(rdr.Item("Directions")) Then strDirect = rdr.Item("Directions")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Equipment", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close()

        Dim ra As New RenderArea

        Dim tbl As New RenderTable

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page
        tbl.Cells(0, 0).SpanCols = 6
        tbl.Cells(0, 0).Text = "PRIMARY PROPERTY OR FACILITY"
        tbl.Cells(0, 0).Style.FontBold = True
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Style.BackColor = Color.Lavender

        tbl.Cells(1, 0).Text = "Property Name:"
        tbl.Cells(1, 0).Style.FontSize = 8
        tbl.Cells(1, 1).SpanCols = 2
        tbl.Cells(1, 1).Text = PropName
        tbl.Cells(1, 1).Style.FontSize = 10
        tbl.Cells(1, 3).Text = "Contact:"
        tbl.Cells(1, 3).Style.FontSize = 8
        tbl.Cells(1, 4).SpanCols = 2
        tbl.Cells(1, 4).Text = strContact
        tbl.Cells(1, 4).Style.FontSize = 10

        tbl.Cells(2, 0).Text = "Address 1:"
        tbl.Cells(2, 0).Style.FontSize = 8
        tbl.Cells(2, 1).SpanCols = 2
        tbl.Cells(2, 1).Text = strAdd1
        tbl.Cells(2, 1).Style.FontSize = 10
        tbl.Cells(2, 3).Text = "Contact Title:"
        tbl.Cells(2, 3).Style.FontSize = 8
        tbl.Cells(2, 4).SpanCols = 2
        tbl.Cells(2, 4).Text = strTitle
        tbl.Cells(2, 4).Style.FontSize = 10

        tbl.Cells(3, 0).Text = "Address 2:"
        tbl.Cells(3, 0).Style.FontSize = 8
        tbl.Cells(3, 1).SpanCols = 2
        tbl.Cells(3, 1).Text = strAdd2
        tbl.Cells(3, 1).Style.FontSize = 10
        tbl.Cells(3, 3).Text = "Telephone No:"
        tbl.Cells(3, 3).Style.FontSize = 8
        tbl.Cells(3, 4).SpanCols = 2
        tbl.Cells(3, 4).Text = strPhone
        tbl.Cells(3, 4).Style.FontSize = 10

        tbl.Cells(4, 0).Text = "City:"
        tbl.Cells(4, 0).Style.FontSize = 8
        tbl.Cells(4, 1).SpanCols = 2
        tbl.Cells(4, 1).Text = strCity
        tbl.Cells(4, 1).Style.FontSize = 10
        tbl.Cells(4, 3).Text = "Region-Postal Code:"
        tbl.Cells(4, 3).Style.FontSize = 8
        tbl.Cells(4, 4).SpanCols = 2
        ' State and postal code share one cell. For example, "CA" and "90000" give "CA, 90000". If
        ' both are missing, the cell shows ", ".
        tbl.Cells(4, 4).Text = strState & ", " & strZip
        tbl.Cells(4, 4).Style.FontSize = 10

        ' Directions fill a last row across all six columns in small type, because they can be
        ' long free text.
        tbl.Cells(5, 0).Text = strDirect
        tbl.Cells(5, 0).Style.FontSize = 8
        tbl.Cells(5, 0).SpanCols = 6

        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Appends a one-row lavender title spanning six columns. Every list and free-text section uses
    ''' it, so all section titles look the same.
    ''' </summary>
    Private Sub SectionHeader(ByVal doc As C1PrintDocument, ByVal strHeader As String)

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page
        tbl.Cells(0, 0).SpanCols = 6
        tbl.Cells(0, 0).Text = strHeader
        tbl.Cells(0, 0).Style.FontBold = True
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Style.BackColor = Color.Lavender

        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Appends the safety text that the order's SafetyID refers to.
    ''' </summary>
    Private Sub SafetyInstructions(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader)

        Dim ra As New RenderArea

        ' This check comes before SectionHeader, so an order with no SafetyID gets neither heading
        ' nor text.
        If IsDBNull(rdr.Item("SafetyID")) Then Exit Sub

        SectionHeader(doc, "SAFETY INSTRUCTIONS")

        Dim rt As New RenderRichText
        ' The text returned by GetInstructions is passed to RenderRichText as rich text.
        Dim InstructTxt As String = modWOSupport.GetInstructions(rdr.Item("SafetyID"))

        Dim rtx As New RenderRichText(InstructTxt)
        ra.Children.Add(rtx)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Appends every instruction linked to the order, in order of Sequence and then Title, each as
    ''' its own rich-text block inside one area.
    ''' </summary>
    Private Sub PMInstructions(ByVal doc As C1PrintDocument, ByVal TaskGuid As Integer)

        If TaskGuid = 0 Then Exit Sub

        Dim Sql As String = "SELECT * FROM WOInstructions WHERE WorkID = " & TaskGuid.ToString & " ORDER BY Sequence, Title"

        Dim ra As New RenderArea
        Dim rt As New RenderRichText
        Dim InstructTxt As String = ""

        Dim rdr As OdbcDataReader
        Try
            ' HideFeedback True keeps an order with no instructions silent. The section is then
            ' omitted.
            rdr = rptOpenReportReader(Sql, True)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        ' The heading is added only after rows are known to exist, so an empty list leaves no
        ' orphan heading.
        SectionHeader(doc, "WORK INSTRUCTIONS")

        Try

            While rdr.Read
                ' Each row supplies only an InstructID. The text itself comes from
                ' GetInstructions.
                InstructTxt = modWOSupport.GetInstructions(rdr.Item("InstructID"))
                Dim rtx As New RenderRichText(InstructTxt)
                ra.Children.Add(rtx)
            End While

            doc.Body.Children.Add(ra)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print PM Instructions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close()

    End Sub

    ''' <summary>
    ''' Prints the order's Comments1 text under a heading that depends on the order type. Nothing is
    ''' printed if Comments1 is null.
    ''' </summary>
    Private Sub StandardInstructions(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader)

        If IsDBNull(rdr.Item("Comments1")) Then Exit Sub

        ' For PM orders, a custom heading from setComments is used when setUseCustom is on and the
        ' text is not blank. Otherwise the heading is "COMMENTS". Non-PM orders always get "WORK
        ' TO BE PERFORMED".
        If IsPM Then
            If setUseCustom And Trim(setComments) <> "" Then
                SectionHeader(doc, setComments)
            Else
                SectionHeader(doc, "COMMENTS")
            End If
        Else
            SectionHeader(doc, "WORK TO BE PERFORMED")
        End If

        Dim ra As New RenderArea

        Dim rt As New RenderRichText
        Dim InstructTxt As String

        InstructTxt = rdr.Item("Comments1")
        Dim rtx As New RenderRichText(InstructTxt)
        ra.Children.Add(rtx)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Prints the order's Delays text as rich text under its own heading. If the field is null,
    ''' nothing is printed.
    ''' </summary>
    Private Sub CompletionandDelays(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader)

        If IsDBNull(rdr.Item("Delays")) Then Exit Sub

        SectionHeader(doc, "COMPLETION NOTES AND DELAYS")

        Dim ra As New RenderArea

        Dim rt As New RenderRichText
        Dim InstructTxt As String

        InstructTxt = rdr.Item("Delays")
        Dim rtx As New RenderRichText(InstructTxt)
        ra.Children.Add(rtx)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Lists the parts linked to the order in a grid with needed quantity, used quantity and
    ''' description.
    ''' </summary>
    Private Sub WorkOrderMaterials(ByVal doc As C1PrintDocument, ByVal TaskGuid As Integer, Optional ByVal HideBorder As Boolean = False)

        If TaskGuid = 0 Then Exit Sub

        Dim Sql As String = "SELECT * FROM WOParts WHERE WorkID = " & TaskGuid.ToString

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        Dim rdr As OdbcDataReader
        Try
            ' HideFeedback True keeps an order without parts silent, and the whole section,
            ' heading included, is omitted.
            rdr = rptOpenReportReader(Sql, True)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        SectionHeader(doc, "MATERIALS")

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page

        ' Row 0 holds the column titles. Description spans columns 2 to 6, so the part name gets
        ' most of the width.
        tbl.Cells(0, 0).Text = "Qty Need"
        tbl.Cells(0, 0).Style.FontSize = 8
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Style.BackColor = Color.LightGray
        tbl.Cells(0, 1).Text = "Qty Used"
        tbl.Cells(0, 1).Style.FontSize = 8
        tbl.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 1).Style.BackColor = Color.LightGray
        tbl.Cells(0, 2).Text = "Part Description"
        tbl.Cells(0, 2).Style.FontSize = 8
        tbl.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 2).Style.BackColor = Color.LightGray
        tbl.Cells(0, 2).SpanCols = 5

        Dim strName, strQtyN, strQtyU As String
        Dim intX As Integer = 0

        Try

            While rdr.Read
                ' intX is the table row: 1 for the first part, 2 for the second, and so on, below
                ' the title row.
                intX = intX + 1
                strQtyN$ = ""
                If Not IsDBNull(rdr.Item("QtyNeed")) Then strQtyN$ = rdr.Item("QtyNeed")
                strQtyU$ = ""
                ' Qty Used is filled only when IsDone is set. Before completion, the column stays
                ' blank for hand entry.
                If IsDone Then
                    If Not IsDBNull(rdr.Item("QtyUsed")) Then strQtyU$ = rdr.Item("QtyUsed")
                End If
                strName = ""
                If Not IsDBNull(rdr.Item("Description")) Then strName = rdr.Item("Description")

                tbl.Cells(intX, 0).Text = strQtyN
                tbl.Cells(intX, 0).Style.FontSize = 8
                tbl.Cells(intX, 0).Style.TextAlignHorz = AlignHorzEnum.Center
                tbl.Cells(intX, 1).Text = strQtyU
                tbl.Cells(intX, 1).Style.FontSize = 8
                tbl.Cells(intX, 1).Style.TextAlignHorz = AlignHorzEnum.Center
                tbl.Cells(intX, 2).Text = strName
                tbl.Cells(intX, 2).Style.FontSize = 8
                tbl.Cells(intX, 2).Style.TextAlignHorz = AlignHorzEnum.Center
                tbl.Cells(intX, 2).SpanCols = 5

                ' Grid lines are set on the whole table, so setting them on each row has the same
                ' effect as setting them once. rptWODetails passes HideBorder True for a
                ' borderless list.
                If Not HideBorder Then tbl.Style.GridLines.All = LineDef.Default

            End While

            ra.Children.Add(tbl)

            doc.Body.Children.Add(ra)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print PM Instructions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close()

    End Sub

    ''' <summary>
    ''' Adds a blank gridded form for writing down parts. Rows 0, 3 and 6 each start two boxes,
    ''' spanning columns 0–2 and 3–5, and each box is three rows tall, which makes six boxes.
    ''' </summary>
    Private Sub RecordParts(ByVal doc As C1PrintDocument)

        Dim intX As Integer = 0

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        SectionHeader(doc, "RECORD ALL PARTS USED")

        For intX = 0 To 6 Step 3
            ' The first box's text ends as a single space with 14pt type, which gives the empty
            ' rows their height. The second box keeps the line-break text.
            tbl.Cells(intX, 0).Text = " " & vbCrLf
            tbl.Cells(intX, 0).SpanCols = 3
            tbl.Cells(intX, 0).SpanRows = 3
            tbl.Cells(intX, 0).Text = " "
            tbl.Cells(intX, 0).Style.FontSize = 14

            tbl.Cells(intX, 3).Text = " " & vbCrLf
            tbl.Cells(intX, 3).SpanCols = 3
            tbl.Cells(intX, 3).SpanRows = 3
        Next
        tbl.Style.GridLines.All = LineDef.Default
        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Adds six full-width blank boxes for writing down steps. The loop starts boxes at rows 0, 3,
    ''' 6, 9, 12 and 15, each three rows tall.
    ''' </summary>
    Private Sub RecordSteps(ByVal doc As C1PrintDocument)

        Dim intX As Integer = 0

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        SectionHeader(doc, "RECORD STEPS TAKEN TO COMPLETE WORK ORDER")

        For intX = 0 To 15 Step 3
            tbl.Cells(intX, 0).Text = " " & vbCrLf
            tbl.Cells(intX, 0).SpanCols = 6
            tbl.Cells(intX, 0).SpanRows = 3
            tbl.Cells(intX, 0).Text = " "
            tbl.Cells(intX, 0).Style.FontSize = 14
        Next
        tbl.Style.GridLines.All = LineDef.Default
        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Adds three sign-off lines. Each has a "Completed By:" label spanning three rows, a
    ''' three-column blank for the name, a "Date:" label and a blank date cell.
    ''' </summary>
    Private Sub WOSignOffs(ByVal doc As C1PrintDocument)

        Dim intX As Integer = 0

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        SectionHeader(doc, "COMPLETION SIGN-OFFS")

        For intX = 0 To 6 Step 3
            tbl.Cells(intX, 0).Text = "Completed By:"
            tbl.Cells(intX, 0).Style.FontSize = 8
            tbl.Cells(intX, 0).SpanRows = 3
            tbl.Cells(intX, 1).SpanCols = 3
            tbl.Cells(intX, 1).Text = " "
            tbl.Cells(intX, 1).Style.FontSize = 14
            tbl.Cells(intX, 4).Text = "Date:"
            tbl.Cells(intX, 4).Style.FontSize = 8
            tbl.Cells(intX, 5).Text = " "
        Next
        tbl.Style.GridLines.All = LineDef.Default
        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Shows the six stored cost fields of the order in a two-row table: titles, then values.
    ''' </summary>
    Private Sub WorkOrderCosts(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader)

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        SectionHeader(doc, "WORK ORDER COST SUMMARY")

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page

        tbl.Cells(0, 0).Text = "Materials"
        tbl.Cells(0, 1).Text = "Labor"
        tbl.Cells(0, 2).Text = "Contractors"
        tbl.Cells(0, 3).Text = "Taxes"
        tbl.Cells(0, 4).Text = "Others"
        tbl.Cells(0, 5).Text = "Total"
        Dim intX As Integer
        For intX = 0 To 5
            tbl.Cells(0, intX).Style.FontSize = 8
            tbl.Cells(0, intX).Style.TextAlignHorz = AlignHorzEnum.Center
            tbl.Cells(0, intX).Style.BackColor = Color.LightGray
        Next

        ' Each non-null cost is formatted with two decimals. A null leaves its cell blank.
        If Not IsDBNull(rdr.Item("CostParts")) Then tbl.Cells(1, 0).Text = FormatNumber(rdr.Item("CostParts"), 2)
        If Not IsDBNull(rdr.Item("CostLabor")) Then tbl.Cells(1, 1).Text = FormatNumber(rdr.Item("CostLabor"), 2)
        If Not IsDBNull(rdr.Item("CostContractor")) Then tbl.Cells(1, 2).Text = FormatNumber(rdr.Item("CostContractor"), 2)
        If Not IsDBNull(rdr.Item("CostTaxes")) Then tbl.Cells(1, 3).Text = FormatNumber(rdr.Item("CostTaxes"), 2)
        If Not IsDBNull(rdr.Item("CostOther")) Then tbl.Cells(1, 4).Text = FormatNumber(rdr.Item("CostOther"), 2)
        ' The total is the stored CostTotal value. It is not summed from the other cells here.
        If Not IsDBNull(rdr.Item("CostTotal")) Then tbl.Cells(1, 5).Text = FormatNumber(rdr.Item("CostTotal"), 2)

        For intX = 0 To 5
            tbl.Cells(1, intX).Style.FontSize = 8
            tbl.Cells(1, intX).Style.TextAlignHorz = AlignHorzEnum.Center
        Next

        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

    End Sub

#Region "RPTWODETAILS"

    ''' <summary>
    ''' Header used by the two detail reports. It has a title and the order number in one row, then
    ''' the same subject, type and status paragraph as the work-order header, with no logo.
    ''' </summary>
    Private Sub WODetailsHeader(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader, ByVal pntDetails As Boolean)

        Dim ra As New RenderArea
        Dim imgAlign As New ImageAlign
        imgAlign.KeepAspectRatio = False
        imgAlign.StretchHorz = True
        imgAlign.StretchVert = True

        Dim tbl As New RenderTable
        Dim ShtTitle As String = "WORK ORDER - DETAILS"
        ' pntDetails True gives the details title. False gives the estimated-costs title used by
        ' rptWOEstimatedCosts.
        If Not pntDetails Then ShtTitle = "WORK ORDER - ESTIMATED COSTS"

        tbl.Cells(0, 0).Text = ShtTitle
        tbl.Cells(0, 0).Style.FontSize = 16
        tbl.Cells(0, 0).SpanCols = 5
        tbl.Cells(0, 0).Style.TextAlignVert = AlignVertEnum.Center
        tbl.Cells(0, 0).Style.TextColor = Color.Blue
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        tbl.Cells(0, 5).Text = "Work Order" & vbCrLf + rdr.Item("TaskID")
        tbl.Cells(0, 5).Style.FontSize = 16
        tbl.Cells(0, 5).Style.TextColor = Color.Red
        tbl.Cells(0, 5).Style.TextAlignVert = AlignVertEnum.Top
        tbl.Cells(0, 5).Style.TextAlignHorz = AlignHorzEnum.Right
        tbl.Cells(0, 5).SpanCols = 2

        ra.Children.Add(tbl)

        'now create a paragraph with the header text
        Dim p As New RenderParagraph

        'create fonts
        Dim bFont As New Font(p.Style.Font, FontStyle.Bold)
        Dim rFont As New Font(p.Style.Font, FontStyle.Regular)

        'use the paragraph's content to add
        'different text portions
        p.Content.AddText("Subject: ", rFont, Color.Black)
        Dim t$ = rdr.Item("Subject") & vbCrLf
        Dim TaskStr As String = TaskType(rdr.Item("WOType"))
        Dim s1$ = WOStatus(rdr.Item("Status"))

        p.Content.AddText(t, bFont, Color.Black)
        p.Content.AddText("Work Order Type: ", rFont, Color.Black)
        p.Content.AddText(TaskStr, bFont, Color.Black)
        p.Content.AddText(vbCrLf)
        p.Content.AddText("Current Status: ", rFont)
        p.Content.AddText(s1$, bFont)

        ra.Children.Add(p)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Builds and previews the details report for one order: header, scheduling, completion table,
    ''' labor, materials, stored costs and delay notes.
    ''' </summary>
    Public Sub rptWODetails(ByVal TaskGuid As Integer)

        If TaskGuid = 0 Then Exit Sub

        Dim Sql As String = "SELECT * FROM WorkOrders WHERE UniqueID = " & TaskGuid.ToString

        Dim rdr As OdbcDataReader
        Try
            rdr = rptOpenReportReader(Sql, False)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        Dim doc As New C1PrintDocument
        doc.Clear()
        ' StartDoc and EndDoc bracket the section building, and Reflow then generates the pages
        ' for the viewer.
        doc.StartDoc()

        doc.PageLayout.PageFooter = New RenderText("Page [PageNo] of [PageCount]")
        doc.PageLayout.PageFooter.Style.TextAlignHorz = AlignHorzEnum.Right
        doc.PageLayout.PageFooter.Style.Spacing.Top = "0.5cm"
        doc.PageLayout.PageFooter.Style.Borders.Top = LineDef.Default

        Try
            rdr.Read()

            ' The sections run in page order and all read the same current row. The labor and
            ' materials sections open their own readers on the work connection.
            WODetailsHeader(doc, rdr, True)
            WorkOrderScheduling(doc, rdr)
            WorkOrderCompletion(doc, rdr)
            WorkOrderLabor(doc, TaskGuid, True)
            ' Qty Used shows only for a completed order, as in PrintWO.
            IsDone = (WOStatus(CInt(rdr.Item("Status"))) = "Completed")
            WorkOrderMaterials(doc, TaskGuid, True)
            WorkOrderCosts(doc, rdr)
            ' Unlike PrintWO, this report prints the delay notes whether or not the order is done.
            ' Only a null Delays field leaves them out.
            CompletionandDelays(doc, rdr)

            doc.EndDoc()
            doc.Reflow()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Work Order Details", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close() 'Need to close this reader or it will not let us open a new one
        ' The viewer is shown even if a section threw. It then displays whatever was built before
        ' the error.
        Dim obj As New SSTPreview.sstPreview
        Dim rslts As Boolean = obj.ShowDocument(doc, SSTPreview.sstPreview.pntAction.preview, "")

    End Sub

    ''' <summary>
    ''' Lists the labor lines of the order with estimated hours, worked hours and mechanic. The
    ''' layout mirrors WorkOrderMaterials.
    ''' </summary>
    Private Sub WorkOrderLabor(ByVal doc As C1PrintDocument, ByVal TaskGuid As Integer, Optional ByVal HideBorder As Boolean = False)

        If TaskGuid = 0 Then Exit Sub

        Dim Sql As String = "SELECT * FROM WOLabor WHERE WorkID = " & TaskGuid.ToString

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        Dim rdr As OdbcDataReader
        Try
            rdr = rptOpenReportReader(Sql, True)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        SectionHeader(doc, "LABOR")

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page

        tbl.Cells(0, 0).Text = "Estimated"
        tbl.Cells(0, 0).Style.FontSize = 8
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Style.BackColor = Color.LightGray
        tbl.Cells(0, 1).Text = "Worked"
        tbl.Cells(0, 1).Style.FontSize = 8
        tbl.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 1).Style.BackColor = Color.LightGray
        tbl.Cells(0, 2).Text = "Mechanic"
        tbl.Cells(0, 2).Style.FontSize = 8
        tbl.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 2).Style.BackColor = Color.LightGray
        tbl.Cells(0, 2).SpanCols = 5

        Dim strName, strQtyN, strQtyU As String
        Dim intX As Integer = 0

        Try

            ' The reader always has rows at this point, because the earlier check has already left
            ' the method when it had none.
            If rdr.HasRows Then
                While rdr.Read
                    intX = intX + 1
                    strQtyN$ = ""
                    If Not IsDBNull(rdr.Item("HoursNeed")) Then strQtyN$ = rdr.Item("HoursNeed")
                    strQtyU$ = ""
                    If Not IsDBNull(rdr.Item("HoursWorked")) Then strQtyU$ = rdr.Item("HoursWorked")
                    strName = ""
                    If Not IsDBNull(rdr.Item("Mechanic")) Then strName = rdr.Item("Mechanic")

                    tbl.Cells(intX, 0).Text = strQtyN
                    tbl.Cells(intX, 0).Style.FontSize = 8
                    tbl.Cells(intX, 0).Style.TextAlignHorz = AlignHorzEnum.Center
                    tbl.Cells(intX, 1).Text = strQtyU
                    tbl.Cells(intX, 1).Style.FontSize = 8
                    tbl.Cells(intX, 1).Style.TextAlignHorz = AlignHorzEnum.Center
                    tbl.Cells(intX, 2).Text = strName
                    tbl.Cells(intX, 2).Style.FontSize = 8
                    tbl.Cells(intX, 2).Style.TextAlignHorz = AlignHorzEnum.Center
                    tbl.Cells(intX, 2).SpanCols = 5

                    If Not HideBorder Then tbl.Style.GridLines.All = LineDef.Default

                End While
            End If

            ra.Children.Add(tbl)

            doc.Body.Children.Add(ra)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print PM Labor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close()

    End Sub

    ''' <summary>
    ''' Builds the completion table of the details report, one RndrCell call per cell. Labels sit in
    ''' columns 0 and 3, and values span columns 1–2 and 4–5.
    ''' </summary>
    Private Sub WorkOrderCompletion(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader)

        Dim ra As New RenderArea

        Dim tbl As New RenderTable

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page
        tbl.Cells(0, 0).SpanCols = 6
        tbl.Cells(0, 0).Text = "COMPLETION INFORMATION"
        tbl.Cells(0, 0).Style.FontBold = True
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Style.BackColor = Color.Lavender

        ' strKey is the table row number, rows 1 to 4. Row 0 is the title.
        Dim strKey As Short = 1
        RndrCell(tbl, strKey, 0, "Date Completed:", 8)
        If Not IsDBNull(rdr.Item("CompletionDate")) Then
            RndrCell(tbl, strKey, 1, FormatDateTime(CDate(rdr.Item("CompletionDate")), DateFormat.ShortDate), 8)
        Else
            RndrCell(tbl, strKey, 1, "", 8)
        End If
        tbl.Cells(strKey, 1).SpanCols = 2

        RndrCell(tbl, strKey, 3, "Manager:", 8)
        If Not IsDBNull(rdr.Item("ManagerID")) Then
            RndrCell(tbl, strKey, 4, EmployeeName(rdr.Item("ManagerID")), 8)
        Else
            RndrCell(tbl, strKey, 4, "", 8)
        End If
        tbl.Cells(strKey, 4).SpanCols = 2

        strKey = 2
        RndrCell(tbl, strKey, 0, "Completed By:", 8)
        If Not IsDBNull(rdr.Item("CompletedBy")) Then
            RndrCell(tbl, strKey, 1, rdr.Item("CompletedBy"), 8)
        Else
            RndrCell(tbl, strKey, 1, "", 8)
        End If
        tbl.Cells(strKey, 1).SpanCols = 2

        RndrCell(tbl, strKey, 3, "Primary Asset:", 8)
        If Not IsDBNull(rdr.Item("AssetName")) Then
            RndrCell(tbl, strKey, 4, rdr.Item("AssetName"), 8)
        Else
            RndrCell(tbl, strKey, 4, "", 8)
        End If
        tbl.Cells(strKey, 4).SpanCols = 2

        strKey = 3
        RndrCell(tbl, strKey, 0, "Inspected By:", 8)
        If Not IsDBNull(rdr.Item("InspectedBy")) Then
            RndrCell(tbl, strKey, 1, rdr.Item("InspectedBy"), 8)
        Else
            RndrCell(tbl, strKey, 1, "", 8)
        End If
        tbl.Cells(strKey, 1).SpanCols = 2

        RndrCell(tbl, strKey, 3, "Equipment Meter:", 8)
        If Not IsDBNull(rdr.Item("MeterValue")) Then
            ' FormatNumber with -1 uses the default number of decimal places.
            RndrCell(tbl, strKey, 4, FormatNumber(rdr.Item("MeterValue"), -1), 8)
        Else
            RndrCell(tbl, strKey, 4, "", 8)
        End If
        tbl.Cells(strKey, 4).SpanCols = 2

        strKey = 4
        RndrCell(tbl, strKey, 0, "Total Down Time:", 8)
        If Not IsDBNull(rdr.Item("ActualDownTime")) Then
            ' ActualDownTime is treated as minutes. For example, 95 shows as "1 hrs 35 mins".
            RndrCell(tbl, strKey, 1, TimeToString(CInt(rdr.Item("ActualDownTime"))), 8)
        Else
            RndrCell(tbl, strKey, 1, "", 8)
        End If
        tbl.Cells(strKey, 1).SpanCols = 2

        RndrCell(tbl, strKey, 3, "Man Hours Used:", 8)
        ' Man hours are summed from WOLabor. A total of 0, including when there are no rows,
        ' leaves the cell blank.
        Dim qryMH As Double = RptActualManHours(rdr.Item("UniqueID"))
        If qryMH <> 0 Then
            RndrCell(tbl, strKey, 4, qryMH.ToString, 8)
        Else
            RndrCell(tbl, strKey, 4, "", 8)
        End If
        tbl.Cells(strKey, 4).SpanCols = 2

        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Sums HoursWorked over all WOLabor rows of the order, skipping nulls. For example, rows with
    ''' 1.5, null and 2 give 3.5. An ID of 0 returns 0.
    ''' </summary>
    Private Function RptActualManHours(ByVal WorkGuid As Integer) As Double

        If WorkGuid = 0 Then Exit Function

        Dim HoursWorked As Double = 0.0

        Dim sql As String
        sql = "SELECT * FROM WOLabor WHERE WorkID = " & WorkGuid.ToString

        ' The reader comes from WODataReader and is closed after the loop.
        Dim wdr As OdbcDataReader = WODataReader(sql)

        Dim runTotal As Double = 0.0
        If wdr.HasRows Then
            While wdr.Read
                If Not IsDBNull(wdr.Item("HoursWorked")) Then runTotal = runTotal + wdr.Item("HoursWorked")
            End While
        End If

        wdr.Close()

        HoursWorked = runTotal

        Return HoursWorked

    End Function

    ''' <summary>
    ''' Lists the labor lines with hours needed, estimated cost and mechanic, and returns the summed
    ''' cost through TotalLabor.
    ''' </summary>
    Private Sub WorkOrderEstimatedLabor(ByVal doc As C1PrintDocument, ByVal TaskGuid As Integer, _
    ByRef TotalLabor As Double, Optional ByVal HideBorder As Boolean = False)

        ' TotalLabor is reset before any early exit, so the caller gets 0 when there are no labor
        ' rows.
        TotalLabor = 0.0
        If TaskGuid = 0 Then Exit Sub

        Dim Sql As String = "SELECT * FROM WOLabor WHERE WorkID = " & TaskGuid.ToString

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        Dim rdr As OdbcDataReader
        Try
            rdr = rptOpenReportReader(Sql, True)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        SectionHeader(doc, "ESTIMATED LABOR")

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page

        tbl.Cells(0, 0).Text = "Hours Need"
        tbl.Cells(0, 0).Style.FontSize = 8
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Style.BackColor = Color.LightGray
        tbl.Cells(0, 1).Text = "Estimated"
        tbl.Cells(0, 1).Style.FontSize = 8
        tbl.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 1).Style.BackColor = Color.LightGray
        tbl.Cells(0, 2).Text = "Mechanic"
        tbl.Cells(0, 2).Style.FontSize = 8
        tbl.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 2).Style.BackColor = Color.LightGray
        tbl.Cells(0, 2).SpanCols = 5

        Dim strName, strHrsNeed As String
        Dim intX As Integer = 0
        Dim HourCost As Double = 0.0
        Dim TotalCost As Double = 0.0

        Try
            If rdr.HasRows Then
                While rdr.Read
                    strName = ""
                    strHrsNeed = ""
                    HourCost = 0.0
                    TotalCost = 0.0
                    ' EmployeeNamePay fills in the employee's name and hourly cost for the row's
                    ' LaborID. Both are reset for each row first.
                    EmployeeNamePay(rdr.Item("LaborID"), strName, HourCost)
                    intX = intX + 1
                    If Not IsDBNull(rdr.Item("HoursNeed")) Then
                        strHrsNeed = FormatNumber(rdr.Item("HoursNeed"), 1)
                        ' Cost is hours needed times the hourly rate, and only a positive rate is
                        ' used. For example, 2.5 hours at 40 gives 100.00. A null HoursNeed leaves
                        ' the cost at 0.
                        If HourCost > 0 Then TotalCost = rdr.Item("HoursNeed") * HourCost
                    End If
                    TotalLabor = TotalLabor + TotalCost
                    ' A non-null Mechanic field replaces the name that EmployeeNamePay returned.
                    If Not IsDBNull(rdr.Item("Mechanic")) Then strName = rdr.Item("Mechanic")

                    tbl.Cells(intX, 0).Text = strHrsNeed
                    tbl.Cells(intX, 0).Style.FontSize = 8
                    tbl.Cells(intX, 0).Style.TextAlignHorz = AlignHorzEnum.Center
                    tbl.Cells(intX, 1).Text = FormatNumber(TotalCost, 2)
                    tbl.Cells(intX, 1).Style.FontSize = 8
                    tbl.Cells(intX, 1).Style.TextAlignHorz = AlignHorzEnum.Center
                    tbl.Cells(intX, 2).Text = strName
                    tbl.Cells(intX, 2).Style.FontSize = 8
                    tbl.Cells(intX, 2).Style.TextAlignHorz = AlignHorzEnum.Center
                    tbl.Cells(intX, 2).SpanCols = 5

                End While
            End If

            ra.Children.Add(tbl)

            doc.Body.Children.Add(ra)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print PM Labor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close()

    End Sub

    ''' <summary>
    ''' Builds and previews the estimated-costs report. The labor and parts sections add up their
    ''' estimates, and the final cost table uses those sums.
    ''' </summary>
    Public Sub rptWOEstimatedCosts(ByVal TaskGuid As Integer)

        If TaskGuid = 0 Then Exit Sub

        Dim Sql As String = "SELECT * FROM WorkOrders WHERE UniqueID = " & TaskGuid.ToString

        Dim rdr As OdbcDataReader
        Try
            rdr = rptOpenReportReader(Sql, False)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        Dim doc As New C1PrintDocument
        doc.Clear()
        ' ManCost and PartCost are passed ByRef to the two estimate sections, which fill them in.
        ' They must therefore start at 0.
        Dim ManCost, PartCost As Double
        ManCost = 0.0
        PartCost = 0.0
        doc.StartDoc()

        doc.PageLayout.PageFooter = New RenderText("Page [PageNo] of [PageCount]")
        doc.PageLayout.PageFooter.Style.TextAlignHorz = AlignHorzEnum.Right
        doc.PageLayout.PageFooter.Style.Spacing.Top = "0.5cm"
        doc.PageLayout.PageFooter.Style.Borders.Top = LineDef.Default

        Try
            rdr.Read()

            WODetailsHeader(doc, rdr, False)
            WorkOrderScheduling(doc, rdr)
            ' The labor and parts sections must run before WorkOrderEstimatedCosts, because its
            ' Materials, Labor and Total values come from the sums they produce.
            WorkOrderEstimatedLabor(doc, TaskGuid, ManCost, False)
            WorkOrderEstimatedMaterials(doc, TaskGuid, PartCost, False)
            WorkOrderEstimatedCosts(doc, rdr, ManCost, PartCost)

            doc.EndDoc()
            doc.Reflow()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Work Order Details", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close() 'Need to close this reader or it will not let us open a new one
        Dim obj As New SSTPreview.sstPreview
        Dim rslts As Boolean = obj.ShowDocument(doc, SSTPreview.sstPreview.pntAction.preview, "")

    End Sub

    ''' <summary>
    ''' Lists the parts with needed quantity, estimated cost and description, and adds each line's
    ''' cost onto TotalParts.
    ''' </summary>
    Private Sub WorkOrderEstimatedMaterials(ByVal doc As C1PrintDocument, ByVal TaskGuid As Integer,
    ByRef TotalParts As Double, Optional ByVal HideBorder As Boolean = False)

        ' TotalParts is not reset here. The method adds to the caller's starting value, which
        ' rptWOEstimatedCosts sets to 0.
        If TaskGuid = 0 Then Exit Sub

        Dim Sql As String = "SELECT * FROM WOParts WHERE WorkID = " & TaskGuid.ToString

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        Dim rdr As OdbcDataReader
        Try
            rdr = rptOpenReportReader(Sql, True)   'open the datareader
            If Not rdr.HasRows Then
                rdr.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        SectionHeader(doc, "ESTIMATED MATERIALS")

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page

        tbl.Cells(0, 0).Text = "Qty Need"
        tbl.Cells(0, 0).Style.FontSize = 8
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Style.BackColor = Color.LightGray
        tbl.Cells(0, 1).Text = "Estimated"
        tbl.Cells(0, 1).Style.FontSize = 8
        tbl.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 1).Style.BackColor = Color.LightGray
        tbl.Cells(0, 2).Text = "Part Description"
        tbl.Cells(0, 2).Style.FontSize = 8
        tbl.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 2).Style.BackColor = Color.LightGray
        tbl.Cells(0, 2).SpanCols = 5

        Dim strName, strQty As String
        Dim intX As Integer = 0
        Dim UnitCost As Double = 0.0
        Dim TotalCost As Double = 0.0

        Try

            While rdr.Read
                intX = intX + 1
                strQty = ""
                UnitCost = 0.0
                TotalCost = 0.0
                If Not IsDBNull(rdr.Item("QtyNeed")) Then
                    strQty = rdr.Item("QtyNeed")
                    UnitCost = PartUnitPrice(rdr.Item("PartID"))
                    ' A line's cost is needed quantity times PartUnitPrice. For example, 4 at
                    ' 12.50 gives 50.00. A null quantity, or a unit price of 0, gives 0.00.
                    If UnitCost <> 0 Then TotalCost = rdr.Item("QtyNeed") * UnitCost
                End If
                TotalParts = TotalParts + TotalCost
                strName = ""
                If Not IsDBNull(rdr.Item("Description")) Then strName = rdr.Item("Description")

                tbl.Cells(intX, 0).Text = strQty
                tbl.Cells(intX, 0).Style.FontSize = 8
                tbl.Cells(intX, 0).Style.TextAlignHorz = AlignHorzEnum.Center
                tbl.Cells(intX, 1).Text = FormatNumber(TotalCost, 2)
                tbl.Cells(intX, 1).Style.FontSize = 8
                tbl.Cells(intX, 1).Style.TextAlignHorz = AlignHorzEnum.Center
                tbl.Cells(intX, 2).Text = strName
                tbl.Cells(intX, 2).Style.FontSize = 8
                tbl.Cells(intX, 2).Style.TextAlignHorz = AlignHorzEnum.Center
                tbl.Cells(intX, 2).SpanCols = 5

            End While

            ra.Children.Add(tbl)

            doc.Body.Children.Add(ra)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Parts Estimated Costs", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        rdr.Close()

    End Sub

    ''' <summary>
    ''' Shows the estimated cost summary. Materials and labor come from the passed sums, and
    ''' contractor, taxes and other come from the order row. The total is calculated here, not read
    ''' from the order.
    ''' </summary>
    Private Sub WorkOrderEstimatedCosts(ByVal doc As C1PrintDocument, ByVal rdr As OdbcDataReader,
    ByVal TotalLabor As Double, ByVal TotalParts As Double)

        Dim ra As New RenderArea
        Dim tbl As New RenderTable

        SectionHeader(doc, "ESTIMATED COSTS")

        tbl.Rows.Insert(0, 1)
        tbl.RowGroups(0, 1).PageHeader = True  ' inserts the header in every page

        tbl.Cells(0, 0).Text = "Materials"
        tbl.Cells(0, 1).Text = "Labor"
        tbl.Cells(0, 2).Text = "Contractors"
        tbl.Cells(0, 3).Text = "Taxes"
        tbl.Cells(0, 4).Text = "Others"
        tbl.Cells(0, 5).Text = "Total"
        Dim intX As Integer
        For intX = 0 To 5
            tbl.Cells(0, intX).Style.FontSize = 8
            tbl.Cells(0, intX).Style.TextAlignHorz = AlignHorzEnum.Center
            tbl.Cells(0, intX).Style.BackColor = Color.LightGray
        Next

        Dim TotalCost As Double = 0.0

        tbl.Cells(1, 0).Text = FormatNumber(TotalParts, 2)
        ' The total starts with parts plus labor, and each non-null stored cost is then added. For
        ' example, 50 + 100 + null + 8 + null gives 158.00.
        TotalCost += TotalParts + TotalLabor

        tbl.Cells(1, 1).Text = FormatNumber(TotalLabor, 2)
        If Not IsDBNull(rdr.Item("CostContractor")) Then
            tbl.Cells(1, 2).Text = FormatNumber(rdr.Item("CostContractor"), 2)
            TotalCost = TotalCost + rdr.Item("CostContractor")
        End If

        If Not IsDBNull(rdr.Item("CostTaxes")) Then
            tbl.Cells(1, 3).Text = FormatNumber(rdr.Item("CostTaxes"), 2)
            TotalCost = TotalCost + rdr.Item("CostTaxes")
        End If

        If Not IsDBNull(rdr.Item("CostOther")) Then
            tbl.Cells(1, 4).Text = FormatNumber(rdr.Item("CostOther"), 2)
            TotalCost = TotalCost + rdr.Item("CostOther")
        End If

        tbl.Cells(1, 5).Text = FormatNumber(TotalCost, 2)

        For intX = 0 To 5
            tbl.Cells(1, intX).Style.FontSize = 8
            tbl.Cells(1, intX).Style.TextAlignHorz = AlignHorzEnum.Center
        Next

        ra.Children.Add(tbl)

        doc.Body.Children.Add(ra)

    End Sub

    ''' <summary>
    ''' Converts a number of minutes into days, hours and minutes. For example, 45 gives "0 hrs 45
    ''' mins", and 1500 gives 1 day with 60 minutes left, which is "1 days 1 hrs 0 mins". Days
    ''' appear only from 1440 minutes up.
    ''' </summary>
    Public Function TimeToString(ByVal intTime As Integer) As String

        ' function to convert a value in minutes and return a string showing number of
        ' days, hours and minutes: returns empty string if parameter is less than 1

        Dim strDownTime As String = ""
        If intTime < 1 Then Return strDownTime

        Dim intRemains, intDays, intHrs, intMins As Integer
        intHrs = 0
        intMins = 0

        intRemains = intTime
        If intTime >= 1440 Then
            ' Fix keeps only the whole part of the division, so 2900 minutes give 2 days, leaving
            ' 20 minutes.
            intDays = Fix(intTime / 1440)
            intRemains = intTime - (intDays * 1440)
        End If

        If intRemains > 59 Then
            intHrs = Fix(intRemains / 60)
            intMins = intRemains Mod 60
        Else
            intMins = intRemains
        End If

        ' The shorter format is used when the total is under a day. intDays is read only in the
        ' other branch, where it has been set.
        If intTime < 1440 Then
            strDownTime = Trim(Str(intHrs)) & " hrs " & Trim(Str(intMins)) & " mins"
        Else
            strDownTime = Trim(Str(intDays)) & " days " & Trim(Str(intHrs)) & " hrs " & Trim(Str(intMins)) & " mins"
        End If

        Return strDownTime

    End Function

#End Region

End Module
