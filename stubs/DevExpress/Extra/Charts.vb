' Stands in for DevExpress.XtraCharts of the DevExpress WinForms suite: the chart keeps its series and their points and
' draws nothing; ExportToImage writes a blank picture of the chart's size.
Imports System.Collections.ObjectModel
Imports System.Drawing.Imaging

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
        End Sub

        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property BorderOptions As New RectangularBorder
        Public Property AppearanceName As String = ""
        Public Property PaletteName As String = ""
        Public Property PaletteBaseColorNumber As Integer

        ''' <summary>Writes a blank (white) picture of the chart's size in the given format.</summary>
        Public Sub ExportToImage(ByVal fileName As String, ByVal format As ImageFormat)
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                End Using
                bmp.Save(fileName, format)
                ' Under MONO_IOMAP the file system maps a backslash path while GDI+ takes it as
                ' written: the file is written both ways so Image.FromFile finds it.
                Using fs = IO.File.Create(fileName)
                    bmp.Save(fs, format)
                End Using
            End Using
        End Sub
    End Class

End Namespace
