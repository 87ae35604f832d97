' Stands in for DevExpress.Spreadsheet (the workbook API) of the DevExpress suite: the cells and their formatting are
' kept in a ClosedXML workbook and saved as .xlsx (or as .csv by that extension). Row and column indexes start at 0;
' widths and heights are in document units (1/300 inch).
Imports System.IO
Imports System.Text
Imports ClosedXML.Excel

Namespace DevExpress.Spreadsheet

    ''' <summary>
    ''' This stub has only these line styles, while DevExpress's BorderLineStyle also has others,
    ''' such as Hair, MediumDashed and DashDot.
    ''' </summary>
    Public Enum BorderLineStyle
        None
        Thin
        Medium
        Dashed
        Dotted
        Thick
        [Double]
    End Enum

    ''' <summary>
    ''' DevExpress's horizontal alignment also has CenterContinuous and Distributed, which are
    ''' missing here, so the getter reports a cell set to either of them as General.
    ''' </summary>
    Public Enum SpreadsheetHorizontalAlignment
        General
        Left
        Center
        Right
        Fill
        Justify
    End Enum

    ''' <summary>
    ''' DevExpress's vertical alignment also has Justify and Distributed, which are missing here, so
    ''' the getter reports a cell set to either of them as Bottom.
    ''' </summary>
    Public Enum SpreadsheetVerticalAlignment
        Top
        Center
        Bottom
    End Enum

    Public Class Workbook
        Implements IDisposable

        Friend ReadOnly XL As New XLWorkbook

        Public Sub New()
            Worksheets = New WorksheetCollection(Me)
            Worksheets.Add("Sheet1")
        End Sub

        Public ReadOnly Property Worksheets As WorksheetCollection

        ''' <summary>Saves the workbook as .xlsx, or the active sheet's cells as comma-separated text when the file ends in .csv.</summary>
        Public Sub SaveDocument(ByVal fileName As String)
            If Path.GetExtension(fileName).Equals(".csv", StringComparison.OrdinalIgnoreCase) Then
                File.WriteAllText(fileName, Worksheets.ActiveWorksheet.ToCsv(), Encoding.UTF8)
            Else
                XL.SaveAs(fileName)
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            XL.Dispose()
        End Sub
    End Class

    Public Class WorksheetCollection
        Implements IEnumerable(Of Worksheet)

        Private ReadOnly _book As Workbook
        Private ReadOnly _sheets As New List(Of Worksheet)
        Private _active As Worksheet

        Friend Sub New(ByVal book As Workbook)
            _book = book
        End Sub

        Public Function Add() As Worksheet
            Return Add("Sheet" & (_sheets.Count + 1).ToString())
        End Function

        Public Function Add(ByVal name As String) As Worksheet
            Dim ws As New Worksheet(_book, _book.XL.Worksheets.Add(name))
            _sheets.Add(ws)
            If _active Is Nothing Then _active = ws
            Return ws
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _sheets.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
            Get
                Return _sheets(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Worksheet
            Get
                Return _sheets.First(Function(s) s.Name.Equals(name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Property ActiveWorksheet As Worksheet
            Get
                Return _active
            End Get
            Set(value As Worksheet)
                _active = value
                value.XL.SetTabActive()
            End Set
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Worksheet) Implements IEnumerable(Of Worksheet).GetEnumerator
            Return _sheets.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _sheets.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly XL As IXLWorksheet

        Friend Sub New(ByVal book As Workbook, ByVal sheet As IXLWorksheet)
            Workbook = book
            XL = sheet
            Cells = New CellCollection(Me)
            Range = New RangeProvider(Me)
            Columns = New ColumnCollection(Me)
            Rows = New RowCollection(Me)
        End Sub

        Public ReadOnly Property Workbook As Workbook
        Public ReadOnly Property Cells As CellCollection
        Public ReadOnly Property Range As RangeProvider
        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property Rows As RowCollection

        Public Property Name As String
            Get
                Return XL.Name
            End Get
            Set(value As String)
                XL.Name = value
            End Set
        End Property

        Public Sub MergeCells(ByVal cells As Global.DevExpress.Spreadsheet.Range)
            cells.Merge()
        End Sub

        ''' <summary>The range from A1 to the last cell that holds a value or a format.</summary>
        Public Function GetUsedRange() As Global.DevExpress.Spreadsheet.Range
            ' In this stub the range always starts at A1, while in DevExpress it starts at the
            ' first used cell. Leading empty rows and columns are therefore included, and they
            ' also appear in the .csv output.
            Dim last = XL.LastCellUsed()
            If last Is Nothing Then Return New Global.DevExpress.Spreadsheet.Range(Me, XL.Range(1, 1, 1, 1))
            Return New Global.DevExpress.Spreadsheet.Range(Me, XL.Range(1, 1, last.Address.RowNumber, last.Address.ColumnNumber))
        End Function

        Friend Function ToCsv() As String
            Dim used = GetUsedRange()
            Dim sb As New StringBuilder
            For r = used.TopRowIndex To used.BottomRowIndex
                Dim fields As New List(Of String)
                For c = used.LeftColumnIndex To used.RightColumnIndex
                    Dim t = Cells(r, c).DisplayText
                    If t.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then t = """" & t.Replace("""", """""") & """"
                    fields.Add(t)
                Next
                sb.AppendLine(String.Join(",", fields))
            Next
            Return sb.ToString()
        End Function
    End Class

    ''' <summary>Cells(row, column), both counted from 0.</summary>
    Public Class CellCollection
        Private ReadOnly _sheet As Worksheet

        Friend Sub New(ByVal sheet As Worksheet)
            _sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(ByVal rowIndex As Integer, ByVal columnIndex As Integer) As Cell
            Get
                Return New Cell(_sheet, _sheet.XL.Range(rowIndex + 1, columnIndex + 1, rowIndex + 1, columnIndex + 1))
            End Get
        End Property

    End Class

    ''' <summary>Range("A1:C3"), or FromLTRB with indexes counted from 0.</summary>
    Public Class RangeProvider
        Private ReadOnly _sheet As Worksheet

        Friend Sub New(ByVal sheet As Worksheet)
            _sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(ByVal reference As String) As Range
            Get
                Return New Range(_sheet, _sheet.XL.Range(reference))
            End Get
        End Property

        Public Function FromLTRB(ByVal leftColumnIndex As Integer, ByVal topRowIndex As Integer, ByVal rightColumnIndex As Integer, ByVal bottomRowIndex As Integer) As Range
            Return New Range(_sheet, _sheet.XL.Range(topRowIndex + 1, leftColumnIndex + 1, bottomRowIndex + 1, rightColumnIndex + 1))
        End Function
    End Class

    ''' <summary>A block of cells: setting a value or a format sets it on every cell.</summary>
    Public Class Range
        Friend ReadOnly XL As IXLRange

        Friend Sub New(ByVal sheet As Worksheet, ByVal range As IXLRange)
            Worksheet = sheet
            XL = range
        End Sub

        Public ReadOnly Property Worksheet As Worksheet

        ''' <summary>The value of the first cell; a new value goes into every cell (Nothing or DBNull empties them).</summary>
        Public Property Value As Object
            Get
                Return XL.FirstCell().Value
            End Get
            Set(value As Object)
                For Each c In XL.Cells(False)
                    If value Is Nothing OrElse IsDBNull(value) Then
                        c.Clear(XLClearOptions.Contents)
                    ElseIf TypeOf value Is String Then
                        ' Text stays text (ClosedXML's Value would read "7:00 AM" as a date).
                        c.SetValue(CStr(value))
                    Else
                        c.Value = value
                    End If
                Next
            End Set
        End Property

        Public Property NumberFormat As String
            Get
                Return XL.Style.NumberFormat.Format
            End Get
            Set(value As String)
                XL.Style.NumberFormat.Format = value
            End Set
        End Property

        Public ReadOnly Property Font As SpreadsheetFont
            Get
                Return New SpreadsheetFont(XL)
            End Get
        End Property

        Public ReadOnly Property Fill As Fill
            Get
                Return New Fill(XL)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(XL)
            End Get
        End Property

        Public ReadOnly Property Alignment As Alignment
            Get
                Return New Alignment(XL)
            End Get
        End Property

        Public ReadOnly Property TopRowIndex As Integer
            Get
                Return XL.RangeAddress.FirstAddress.RowNumber - 1
            End Get
        End Property

        Public ReadOnly Property BottomRowIndex As Integer
            Get
                Return XL.RangeAddress.LastAddress.RowNumber - 1
            End Get
        End Property

        Public ReadOnly Property LeftColumnIndex As Integer
            Get
                Return XL.RangeAddress.FirstAddress.ColumnNumber - 1
            End Get
        End Property

        Public ReadOnly Property RightColumnIndex As Integer
            Get
                Return XL.RangeAddress.LastAddress.ColumnNumber - 1
            End Get
        End Property

        ''' <summary>The width of the range's columns, in document units (1/300 inch).</summary>
        Public Property ColumnWidth As Double
            Get
                Return Units.FromCharacters(XL.Worksheet.Column(LeftColumnIndex + 1).Width)
            End Get
            Set(value As Double)
                For c = LeftColumnIndex To RightColumnIndex
                    XL.Worksheet.Column(c + 1).Width = Units.ToCharacters(value)
                Next
            End Set
        End Property

        ''' <summary>The height of the range's rows, in document units (1/300 inch).</summary>
        Public Property RowHeight As Double
            Get
                Return Units.FromPoints(XL.Worksheet.Row(TopRowIndex + 1).Height)
            End Get
            Set(value As Double)
                For r = TopRowIndex To BottomRowIndex
                    XL.Worksheet.Row(r + 1).Height = Units.ToPoints(value)
                Next
            End Set
        End Property

        Public Sub Merge()
            XL.Merge()
        End Sub
    End Class

    Public Class Cell
        Inherits Range

        Friend Sub New(ByVal sheet As Worksheet, ByVal range As IXLRange)
            MyBase.New(sheet, range)
        End Sub

        ''' <summary>The value as the sheet shows it (with its number format).</summary>
        Public ReadOnly Property DisplayText As String
            Get
                Return XL.FirstCell().GetFormattedString()
            End Get
        End Property
    End Class

    Public Class SpreadsheetFont
        Private ReadOnly _range As IXLRange

        Friend Sub New(ByVal range As IXLRange)
            _range = range
        End Sub

        Public Property Bold As Boolean
            Get
                Return _range.Style.Font.Bold
            End Get
            Set(value As Boolean)
                _range.Style.Font.Bold = value
            End Set
        End Property

        Public Property Size As Double
            Get
                Return _range.Style.Font.FontSize
            End Get
            Set(value As Double)
                _range.Style.Font.FontSize = value
            End Set
        End Property

        Public Property Color As Color
            Get
                Return _range.Style.Font.FontColor.Color
            End Get
            Set(value As Color)
                _range.Style.Font.FontColor = XLColor.FromColor(value)
            End Set
        End Property
    End Class

    Public Class Fill
        Private ReadOnly _range As IXLRange

        Friend Sub New(ByVal range As IXLRange)
            _range = range
        End Sub

        Public Property BackgroundColor As Color
            Get
                Return _range.Style.Fill.BackgroundColor.Color
            End Get
            Set(value As Color)
                _range.Style.Fill.BackgroundColor = XLColor.FromColor(value)
            End Set
        End Property
    End Class

    Public Class Borders
        Private ReadOnly _range As IXLRange

        Friend Sub New(ByVal range As IXLRange)
            _range = range
        End Sub

        ''' <summary>Every side of every cell.</summary>
        Public Sub SetAllBorders(ByVal color As Color, ByVal style As BorderLineStyle)
            _range.Style.Border.OutsideBorder = ToXL(style)
            _range.Style.Border.InsideBorder = ToXL(style)
            _range.Style.Border.OutsideBorderColor = XLColor.FromColor(color)
            _range.Style.Border.InsideBorderColor = XLColor.FromColor(color)
        End Sub

        ''' <summary>The outline of the range.</summary>
        Public Sub SetOutsideBorders(ByVal color As Color, ByVal style As BorderLineStyle)
            _range.Style.Border.OutsideBorder = ToXL(style)
            _range.Style.Border.OutsideBorderColor = XLColor.FromColor(color)
        End Sub

        Private Shared Function ToXL(ByVal style As BorderLineStyle) As XLBorderStyleValues
            Select Case style
                Case BorderLineStyle.Thin : Return XLBorderStyleValues.Thin
                Case BorderLineStyle.Medium : Return XLBorderStyleValues.Medium
                Case BorderLineStyle.Dashed : Return XLBorderStyleValues.Dashed
                Case BorderLineStyle.Dotted : Return XLBorderStyleValues.Dotted
                Case BorderLineStyle.Thick : Return XLBorderStyleValues.Thick
                Case BorderLineStyle.Double : Return XLBorderStyleValues.Double
                Case Else : Return XLBorderStyleValues.None
            End Select
        End Function

    End Class

    Public Class Alignment
        Private ReadOnly _range As IXLRange

        Friend Sub New(ByVal range As IXLRange)
            _range = range
        End Sub

        Public Property Horizontal As SpreadsheetHorizontalAlignment
            Get
                Select Case _range.Style.Alignment.Horizontal
                    Case XLAlignmentHorizontalValues.Left : Return SpreadsheetHorizontalAlignment.Left
                    Case XLAlignmentHorizontalValues.Center : Return SpreadsheetHorizontalAlignment.Center
                    Case XLAlignmentHorizontalValues.Right : Return SpreadsheetHorizontalAlignment.Right
                    Case XLAlignmentHorizontalValues.Fill : Return SpreadsheetHorizontalAlignment.Fill
                    Case XLAlignmentHorizontalValues.Justify : Return SpreadsheetHorizontalAlignment.Justify
                    Case Else : Return SpreadsheetHorizontalAlignment.General
                End Select
            End Get
            Set(value As SpreadsheetHorizontalAlignment)
                Select Case value
                    Case SpreadsheetHorizontalAlignment.Left : _range.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Left
                    Case SpreadsheetHorizontalAlignment.Center : _range.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                    Case SpreadsheetHorizontalAlignment.Right : _range.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Right
                    Case SpreadsheetHorizontalAlignment.Fill : _range.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Fill
                    Case SpreadsheetHorizontalAlignment.Justify : _range.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Justify
                    Case Else : _range.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.General
                End Select
            End Set
        End Property

        Public Property Vertical As SpreadsheetVerticalAlignment
            Get
                Select Case _range.Style.Alignment.Vertical
                    Case XLAlignmentVerticalValues.Top : Return SpreadsheetVerticalAlignment.Top
                    Case XLAlignmentVerticalValues.Center : Return SpreadsheetVerticalAlignment.Center
                    Case Else : Return SpreadsheetVerticalAlignment.Bottom
                End Select
            End Get
            Set(value As SpreadsheetVerticalAlignment)
                Select Case value
                    Case SpreadsheetVerticalAlignment.Top : _range.Style.Alignment.Vertical = XLAlignmentVerticalValues.Top
                    Case SpreadsheetVerticalAlignment.Center : _range.Style.Alignment.Vertical = XLAlignmentVerticalValues.Center
                    Case Else : _range.Style.Alignment.Vertical = XLAlignmentVerticalValues.Bottom
                End Select
            End Set
        End Property

        Public Property WrapText As Boolean
            Get
                Return _range.Style.Alignment.WrapText
            End Get
            Set(value As Boolean)
                _range.Style.Alignment.WrapText = value
            End Set
        End Property
    End Class

    ''' <summary>Columns(index) counted from 0.</summary>
    Public Class ColumnCollection
        Private ReadOnly _sheet As Worksheet

        Friend Sub New(ByVal sheet As Worksheet)
            _sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return New Column(_sheet.XL.Column(index + 1))
            End Get
        End Property

    End Class

    Public Class Column
        Private ReadOnly _col As IXLColumn

        Friend Sub New(ByVal col As IXLColumn)
            _col = col
        End Sub

        ''' <summary>In document units (1/300 inch).</summary>
        Public Property Width As Double
            Get
                Return Units.FromCharacters(_col.Width)
            End Get
            Set(value As Double)
                _col.Width = Units.ToCharacters(value)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Not _col.IsHidden
            End Get
            Set(value As Boolean)
                If value Then _col.Unhide() Else _col.Hide()
            End Set
        End Property
    End Class

    ''' <summary>Rows(index) counted from 0.</summary>
    Public Class RowCollection
        Private ReadOnly _sheet As Worksheet

        Friend Sub New(ByVal sheet As Worksheet)
            _sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                Return New Row(_sheet.XL.Row(index + 1))
            End Get
        End Property
    End Class

    Public Class Row
        Private ReadOnly _row As IXLRow

        Friend Sub New(ByVal row As IXLRow)
            _row = row
        End Sub

        ''' <summary>In document units (1/300 inch).</summary>
        Public Property Height As Double
            Get
                Return Units.FromPoints(_row.Height)
            End Get
            Set(value As Double)
                _row.Height = Units.ToPoints(value)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Not _row.IsHidden
            End Get
            Set(value As Boolean)
                If value Then _row.Unhide() Else _row.Hide()
            End Set
        End Property
    End Class

    ''' <summary>Document units (1/300 inch) to and from a sheet's points (row heights) and characters (column widths, 7 pixels each at 96 dpi).</summary>
    Friend Module Units
        Friend Function ToPoints(ByVal units As Double) As Double
            Return units * 72 / 300
        End Function

        Friend Function FromPoints(ByVal points As Double) As Double
            Return points * 300 / 72
        End Function

        Friend Function ToCharacters(ByVal units As Double) As Double
            Return units * 96 / 300 / 7
        End Function

        Friend Function FromCharacters(ByVal chars As Double) As Double
            Return chars * 7 * 300 / 96
        End Function
    End Module

End Namespace
