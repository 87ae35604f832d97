' Stands in for DevExpress.XtraCharts of the DevExpress WinForms suite: the chart draws its series plainly, on screen
' and in ExportToImage alike. A pie series is a flat pie (Pie3D too) of each point's first value, its slices labelled
' "argument: value" (or listed in a legend when Legend.Visible) under the pie view's titles; bar series are bars side by
' side, one per point, scaled to the largest value, the argument under and the value above. Colours come from a fixed
' list (per point in a pie, per series in bars). A pie label's TextPattern, when set, gives the slice labels instead:
' {A} the argument, {VP:format} the point's share of the series total in that format. Appearance, palette and border
' are kept, not used.
Imports System.Collections.ObjectModel
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions

Namespace DevExpress.XtraCharts

    Public Enum ViewType
        Bar
        Pie
        Pie3D
    End Enum

    Public Enum ResolveOverlappingMode
        None
        [Default]
    End Enum

    Public Class SeriesPoint
        Public Sub New(ByVal argument As Object, ParamArray values As Double())
            Me.Argument = If(argument Is Nothing, "", argument.ToString())
            Me.Values = values
        End Sub

        Public ReadOnly Property Argument As String
        Public ReadOnly Property Values As Double()
    End Class

    Public Class SeriesPointCollection
        Inherits Collection(Of SeriesPoint)
    End Class

    Public Class SeriesLabelBase
    End Class

    Public Class PieSeriesLabel
        Inherits SeriesLabelBase

        Public Property TextPattern As String = ""
        Public Property ResolveOverlappingMode As ResolveOverlappingMode = ResolveOverlappingMode.None
    End Class

    Public Class SeriesTitle
        Public Property Text As String = ""
    End Class

    Public Class SeriesTitleCollection
        Inherits Collection(Of SeriesTitle)
    End Class

    Public Class SeriesViewBase
    End Class

    Public Class PieSeriesView
        Inherits SeriesViewBase

        Public ReadOnly Property Titles As New SeriesTitleCollection
    End Class

    ''' <summary>A named list of points; pie series get a pie view and label.</summary>
    Public Class Series
        Public Sub New()
            Me.New("", ViewType.Bar)
        End Sub

        Public Sub New(ByVal name As String, ByVal viewType As ViewType)
            Me.Name = name
            If viewType = ViewType.Pie OrElse viewType = ViewType.Pie3D Then
                View = New PieSeriesView
                Label = New PieSeriesLabel
            Else
                View = New SeriesViewBase
                Label = New SeriesLabelBase
            End If
        End Sub

        Public Property Name As String
        Public ReadOnly Property Points As New SeriesPointCollection
        Public ReadOnly Property Label As SeriesLabelBase
        Public ReadOnly Property View As SeriesViewBase
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
    End Class

    Public Class Legend
        Public Property Visible As Boolean = True
    End Class

    Public Class RectangularBorder
        Public Property Color As Color = Color.Black
    End Class

    Public Class ChartControl
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property BorderOptions As New RectangularBorder
        Public Property AppearanceName As String = ""
        Public Property PaletteName As String = ""
        Public Property PaletteBaseColorNumber As Integer

        ''' <summary>Writes the chart on white, at the chart's size, in the given format.</summary>
        Public Sub ExportToImage(ByVal fileName As String, ByVal format As ImageFormat)
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    DrawChart(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
                End Using
                bmp.Save(fileName, format)
                ' Under MONO_IOMAP the file system maps a backslash path while GDI+ takes it as
                ' written: the file is written both ways so Image.FromFile finds it.
                Using fs = IO.File.Create(fileName)
                    bmp.Save(fs, format)
                End Using
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            DrawChart(e.Graphics, ClientRectangle)
        End Sub

        Private Shared ReadOnly Colours As Color() = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod,
            Color.MediumPurple, Color.Chocolate, Color.CadetBlue, Color.OliveDrab}

        Private Shared Function Value(ByVal p As SeriesPoint) As Double
            Return If(p.Values IsNot Nothing AndAlso p.Values.Length > 0, p.Values(0), 0)
        End Function

        Private Shared Function Caption(ByVal p As SeriesPoint) As String
            Return p.Argument & ": " & Value(p).ToString("#,0.##")
        End Function

        ''' <summary>A slice's label: from the label's TextPattern when the code set one, else the caption.</summary>
        Private Shared Function SliceLabel(ByVal s As Series, ByVal p As SeriesPoint) As String
            Dim pattern = CType(s.Label, PieSeriesLabel).TextPattern
            If pattern = "" Then Return Caption(p)
            Dim total = s.Points.Sum(Function(q) Math.Max(Value(q), 0))
            Dim share = If(total > 0, Math.Max(Value(p), 0) / total, 0)
            Return Regex.Replace(pattern.Replace("{A}", p.Argument), "\{VP:([^}]*)\}", Function(m) share.ToString(m.Groups(1).Value))
        End Function

        ''' <summary>The one drawing of the chart: each pie series in a column of its own, the bar series together in the last.</summary>
        Private Sub DrawChart(ByVal g As Graphics, ByVal area As Rectangle)
            Dim pies = Series.Where(Function(s) TypeOf s.View Is PieSeriesView).ToList()
            Dim bars = Series.Where(Function(s) Not TypeOf s.View Is PieSeriesView).ToList()
            Dim columns = pies.Count + If(bars.Count > 0, 1, 0)
            If columns = 0 Then Return
            Dim w = area.Width \ columns
            For i = 0 To pies.Count - 1
                DrawPie(g, pies(i), New Rectangle(area.X + i * w, area.Y, w, area.Height))
            Next
            If bars.Count > 0 Then DrawBars(g, bars, New Rectangle(area.X + pies.Count * w, area.Y, w, area.Height))
        End Sub

        Private Sub DrawPie(ByVal g As Graphics, ByVal s As Series, ByVal r As Rectangle)
            Dim lineH = Font.Height
            Using text As New SolidBrush(ForeColor), centred As New StringFormat With {.Alignment = StringAlignment.Center}
                For Each t In CType(s.View, PieSeriesView).Titles
                    If t.Text = "" Then Continue For
                    g.DrawString(t.Text, Font, text, New RectangleF(r.X, r.Y, r.Width, lineH), centred)
                    r = New Rectangle(r.X, r.Y + lineH, r.Width, r.Height - lineH)
                Next
                ' The legend lists the points on the right; without it each label goes beside its slice, in
                ' the room (side) kept left and right of the pie.
                Dim side = s.Points.Select(Function(p) CInt(g.MeasureString(If(Legend.Visible, Caption(p), SliceLabel(s, p)), Font).Width)).DefaultIfEmpty(0).Max() + 6
                If Legend.Visible Then
                    For i = 0 To s.Points.Count - 1
                        Dim y = r.Y + (r.Height - s.Points.Count * lineH) \ 2 + i * lineH
                        Using b As New SolidBrush(Colours(i Mod Colours.Length))
                            g.FillRectangle(b, r.Right - side - lineH, y + 2, lineH - 4, lineH - 4)
                        End Using
                        g.DrawString(Caption(s.Points(i)), Font, text, r.Right - side - 2, y)
                    Next
                    r = New Rectangle(r.X, r.Y, r.Width - side - lineH, r.Height)
                    side = 4
                End If
                Dim d = Math.Max(Math.Min(r.Width - 2 * side, r.Height - 2 * lineH), 10)
                Dim pie As New Rectangle(r.X + (r.Width - d) \ 2, r.Y + (r.Height - d) \ 2, d, d)
                Dim total = s.Points.Sum(Function(p) Math.Max(Value(p), 0))
                Dim start As Single = -90
                Dim placed As New List(Of RectangleF)
                For i = 0 To s.Points.Count - 1
                    Dim sweep = If(total > 0, CSng(Math.Max(Value(s.Points(i)), 0) / total * 360), 0)
                    If sweep > 0 Then
                        Using b As New SolidBrush(Colours(i Mod Colours.Length))
                            g.FillPie(b, pie, start, sweep)
                        End Using
                        g.DrawPie(Pens.White, pie, start, sweep)
                    End If
                    If Not Legend.Visible Then
                        ' Beside the middle of the slice, moved off any label already placed.
                        Dim a = (start + sweep / 2) * Math.PI / 180
                        Dim size = g.MeasureString(SliceLabel(s, s.Points(i)), Font)
                        Dim x = pie.X + d / 2 + (d / 2 + 4) * Math.Cos(a)
                        Dim box As New RectangleF(CSng(If(Math.Cos(a) >= 0, x + 2, x - size.Width - 2)), CSng(pie.Y + d / 2 + (d / 2 + 4) * Math.Sin(a) - lineH / 2), size.Width, lineH)
                        Do While placed.Any(Function(q) q.IntersectsWith(box))
                            box.Y += If(Math.Sin(a) >= 0, lineH, -lineH)
                        Loop
                        placed.Add(box)
                        g.DrawString(SliceLabel(s, s.Points(i)), Font, text, box.Location)
                    End If
                    start += sweep
                Next
            End Using
        End Sub

        Private Sub DrawBars(ByVal g As Graphics, ByVal list As List(Of Series), ByVal r As Rectangle)
            Dim count = list.Max(Function(s) s.Points.Count)
            If count = 0 Then Return
            Dim longest = list.First(Function(s) s.Points.Count = count)
            Dim lineH = Font.Height
            Dim largest = list.SelectMany(Function(s) s.Points).Max(Function(p) Value(p))
            Dim slot = CSng(r.Width / count)
            Dim barW = slot * 0.8F / list.Count
            Dim top = r.Y + lineH + 2
            Dim baseY = r.Bottom - 2 * lineH - 2
            Using text As New SolidBrush(ForeColor), centred As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawLine(Pens.Gray, r.X, baseY, r.Right, baseY)
                For i = 0 To count - 1
                    For j = 0 To list.Count - 1
                        If i >= list(j).Points.Count Then Continue For
                        Dim p = list(j).Points(i)
                        Dim h = If(largest > 0, CSng(Math.Max(Value(p), 0) / largest * (baseY - top)), 0)
                        Dim x = r.X + i * slot + slot * 0.1F + j * barW
                        Using b As New SolidBrush(Colours(j Mod Colours.Length))
                            g.FillRectangle(b, x, baseY - h, barW, h)
                        End Using
                        g.DrawString(Value(p).ToString("#,0.##"), Font, text, New RectangleF(x + barW / 2 - slot / 2, baseY - h - lineH, slot, lineH), centred)
                    Next
                    g.DrawString(longest.Points(i).Argument, Font, text, New RectangleF(r.X + i * slot, baseY + 2, slot, 2 * lineH), centred)
                Next
            End Using
        End Sub
    End Class

End Namespace
