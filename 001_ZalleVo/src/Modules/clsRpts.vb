Imports System.IO
Imports DevExpress.Spreadsheet

Namespace Global.smcSpreadrpts

    ''' <summary>
    ''' Builds a report as a spreadsheet: setSpread makes the workbook, the Do* calls write and
    ''' format its cells (rows and columns counted from 0), ShowSpread saves it as an .xlsx file in
    ''' the temp folder and shows it.
    ''' Colour codes of text and lines: 0 black, 1 blue, 2 red, 3 gray, 4 cadet blue, 5 dark cyan.
    ''' Background codes: 0 none, 1 light blue, 2 light gray, 3 light yellow, 4 light cyan, 5 honeydew.
    ''' Widths and heights are in document units (1/300 inch).
    ''' </summary>
    Public Class clsRpts

        Private book As Workbook
        Private rptTitle As String = ""
        Private shownRows As Integer = 0
        Private shownCols As Integer = 0

        ''' <summary>
        ''' Starts a new workbook for the report, writes the title into its first cell and returns
        ''' its sheet.
        ''' </summary>
        Public Function setSpread(ByVal strTitle As String) As Worksheet
            book = New Workbook
            rptTitle = strTitle
            Dim ws As Worksheet = book.Worksheets(0)
            Dim sheetName As String = strTitle
            For Each c As Char In "[]:*?/\"
                sheetName = sheetName.Replace(c, " "c)
            Next
            If Trim(sheetName) <> "" Then ws.Name = Left(Trim(sheetName), 31)
            DoCell(ws, 0, 0, strTitle, True, 14, 0, 1, 0, 0, 0)
            Return ws
        End Function

        ''' <summary>
        ''' Writes the text into a cell and formats it: bold, size, text colour, horizontal
        ''' alignment (0 general, 1 left, 2 center, 3 right), vertical alignment (0 as it is, 1 top,
        ''' 2 center, 3 bottom), the number of further columns to its right merged with it, and
        ''' wrapping (1 = wrap).
        ''' </summary>
        Public Sub DoCell(ByVal ws As Worksheet, ByVal iRow As Integer, ByVal iCol As Integer, ByVal strText As String, ByVal isBold As Boolean,
                          ByVal iSize As Integer, ByVal iColor As Integer, ByVal iAlign As Integer, ByVal iVAlign As Integer,
                          ByVal iMerge As Integer, ByVal iWrap As Integer)
            Dim rng As Range = ws.Range.FromLTRB(iCol, iRow, iCol + Math.Max(iMerge, 0), iRow)
            If iMerge > 0 Then rng.Merge()
            ws.Cells(iRow, iCol).Value = strText
            rng.Font.Bold = isBold
            If iSize > 0 Then rng.Font.Size = iSize
            rng.Font.Color = LineColor(iColor)
            If iAlign >= 0 AndAlso iAlign <= 3 Then rng.Alignment.Horizontal = CType(iAlign, SpreadsheetHorizontalAlignment)
            If iVAlign >= 1 AndAlso iVAlign <= 3 Then rng.Alignment.Vertical = CType(iVAlign - 1, SpreadsheetVerticalAlignment)
            rng.Alignment.WrapText = (iWrap = 1)
        End Sub

        ''' <summary>
        ''' Background and borders of a block of cells: background code, line style (0 none, 1 thin,
        ''' 2 medium, 3 dashed, 4 dotted, 5 thick, 6 double), line colour code, and which lines
        ''' (0 around and between all cells, any other value only around the block).
        ''' </summary>
        Public Sub DoRangeBorderBG(ByVal ws As Worksheet, ByVal iRow1 As Integer, ByVal iCol1 As Integer, ByVal iRow2 As Integer, ByVal iCol2 As Integer,
                                   ByVal iBack As Integer, ByVal iLine As Integer, ByVal iLineColor As Integer, ByVal iOutline As Integer)
            Dim rng As Range = ws.Range.FromLTRB(iCol1, iRow1, iCol2, iRow2)
            If iBack > 0 Then rng.Fill.BackgroundColor = BackColor(iBack)
            If iLine > 0 Then
                If iOutline = 0 Then
                    rng.Borders.SetAllBorders(LineColor(iLineColor), CType(iLine, BorderLineStyle))
                Else
                    rng.Borders.SetOutsideBorders(LineColor(iLineColor), CType(iLine, BorderLineStyle))
                End If
            End If
        End Sub

        ''' <summary>
        ''' DoRangeBorderBG for one cell.
        ''' </summary>
        Public Sub DoBorderBG(ByVal ws As Worksheet, ByVal iRow As Integer, ByVal iCol As Integer,
                              ByVal iBack As Integer, ByVal iLine As Integer, ByVal iLineColor As Integer, ByVal iOutline As Integer)
            DoRangeBorderBG(ws, iRow, iCol, iRow, iCol, iBack, iLine, iLineColor, iOutline)
        End Sub

        ''' <summary>
        ''' Sets the width of the block's columns and/or the height of its rows (0 or left out =
        ''' unchanged).
        ''' </summary>
        Public Sub DoHeightWidth(ByVal ws As Worksheet, ByVal iRow1 As Integer, ByVal iCol1 As Integer, ByVal iRow2 As Integer, ByVal iCol2 As Integer,
                                 Optional ByVal iWidth As Integer = 0, Optional ByVal iHeight As Integer = 0)
            Dim rng As Range = ws.Range.FromLTRB(iCol1, iRow1, iCol2, iRow2)
            If iWidth > 0 Then rng.ColumnWidth = iWidth
            If iHeight > 0 Then rng.RowHeight = iHeight
        End Sub

        ''' <summary>
        ''' How many rows and columns of the sheet ShowSpread shows.
        ''' </summary>
        Public Sub DoRowColumnCount(ByVal ws As Worksheet, ByVal iRows As Integer, ByVal iCols As Integer)
            shownRows = iRows
            shownCols = iCols
        End Sub

        ''' <summary>
        ''' A bold heading merged across columns iCol1 to iCol2 of the row, on a background.
        ''' </summary>
        Public Sub DoGroupHeader(ByVal ws As Worksheet, ByVal strTitle As String, ByVal iRow As Integer, ByVal iCol1 As Integer, ByVal iCol2 As Integer, ByVal iBack As Integer)
            DoCell(ws, iRow, iCol1, strTitle, True, 11, 0, 1, 2, iCol2 - iCol1, 0)
            DoRangeBorderBG(ws, iRow, iCol1, iRow, iCol2, iBack, 1, 3, 1)
        End Sub

        ''' <summary>
        ''' Saves the report as an .xlsx file in the temp folder and shows its cells in a window,
        ''' from which the file can be opened in the spreadsheet program.
        ''' </summary>
        Public Sub ShowSpread()
            If book Is Nothing Then Exit Sub
            Dim ws As Worksheet = book.Worksheets(0)
            Dim fileName As String = Path.Combine(TempFolderPath(), ws.Name & ".xlsx")
            Try
                book.SaveDocument(fileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbCrLf & vbCrLf & fileName, rptTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            Dim used As Range = ws.GetUsedRange()
            Dim nRows As Integer = If(shownRows > 0, shownRows, used.BottomRowIndex + 1)
            Dim nCols As Integer = If(shownCols > 0, shownCols, used.RightColumnIndex + 1)
            Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                               .AllowUserToDeleteRows = False, .RowHeadersVisible = False}
            For c As Integer = 0 To nCols - 1
                grid.Columns.Add("col" & c.ToString, "")
            Next
            For r As Integer = 0 To nRows - 1
                Dim values(nCols - 1) As Object
                For c As Integer = 0 To nCols - 1
                    values(c) = ws.Cells(r, c).DisplayText
                Next
                grid.Rows.Add(values)
            Next

            Dim frm As New Form With {.Text = rptTitle & " - " & fileName, .Size = New Size(900, 600), .StartPosition = FormStartPosition.CenterScreen}
            Dim btnOpen As New Button With {.Text = "Open in spreadsheet program", .Dock = DockStyle.Bottom, .Height = 30}
            AddHandler btnOpen.Click, Sub() LaunchApp(fileName)
            frm.Controls.Add(grid)
            frm.Controls.Add(btnOpen)
            Dim shownBook As Workbook = book
            AddHandler frm.FormClosed, Sub() shownBook.Dispose()
            book = Nothing
            frm.Show()
        End Sub

        Private Shared Function LineColor(ByVal iColor As Integer) As Color
            Select Case iColor
                Case 1 : Return Color.Blue
                Case 2 : Return Color.Red
                Case 3 : Return Color.Gray
                Case 4 : Return Color.CadetBlue
                Case 5 : Return Color.DarkCyan
                Case Else : Return Color.Black
            End Select
        End Function

        Private Shared Function BackColor(ByVal iBack As Integer) As Color
            Select Case iBack
                Case 1 : Return Color.AliceBlue
                Case 2 : Return Color.Gainsboro
                Case 3 : Return Color.LightYellow
                Case 4 : Return Color.LightCyan
                Case 5 : Return Color.Honeydew
                Case Else : Return Color.White
            End Select
        End Function

    End Class

End Namespace
