' Stands in for DevExpress.XtraGauges of the DevExpress WinForms suite: the gauge control shows the text of its digital
' gauges in their colours; the background layers are kept and not drawn.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraGauges.Base

    Public Interface IGauge
    End Interface

End Namespace

Namespace DevExpress.XtraGauges.Core.Base

    Public Structure PointF2D
        Public Sub New(ByVal x As Single, ByVal y As Single)
            Me.X = x
            Me.Y = y
        End Sub

        Public Property X As Single
        Public Property Y As Single
    End Structure

    Public Structure TextSpacing
        Public Sub New(ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub

        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
    End Structure

End Namespace

Namespace DevExpress.XtraGauges.Core.Drawing

    Public Class BrushObject
    End Class

    ''' <summary>A solid brush given as "Color:#RRGGBB".</summary>
    Public Class SolidBrushObject
        Inherits BrushObject

        Public Sub New(ByVal definition As String)
            Dim s = If(definition, "")
            If s.StartsWith("Color:") Then s = s.Substring(6)
            Try
                Color = ColorTranslator.FromHtml(s)
            Catch ex As Exception
                Color = Color.Black
            End Try
        End Sub

        Public ReadOnly Property Color As Color
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Core.Model

    Public Enum DigitalBackgroundShapeSetType
        [Default]
        GlassHorizontalCapsule
    End Enum

End Namespace

Namespace DevExpress.XtraGauges.Win

    Public Class GaugeCollection
        Inherits Collection(Of DevExpress.XtraGauges.Base.IGauge)

        Private ReadOnly _owner As GaugeControl

        Friend Sub New(ByVal owner As GaugeControl)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal gauges As DevExpress.XtraGauges.Base.IGauge())
            For Each g In gauges
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As DevExpress.XtraGauges.Base.IGauge)
            MyBase.InsertItem(index, item)
            Dim d = TryCast(item, Global.DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge)
            If d IsNot Nothing Then d.Owner = _owner
            _owner.ShowText()
        End Sub
    End Class

    ''' <summary>Shows the text of its digital gauges, in the "on" colour of the first one.</summary>
    Public Class GaugeControl
        Inherits Control

        Private ReadOnly _label As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .BackColor = Color.Black, .ForeColor = Color.LightGreen, .Font = New Font(FontFamily.GenericMonospace, 16, FontStyle.Bold)}

        Public Sub New()
            Gauges = New GaugeCollection(Me)
            Controls.Add(_label)
        End Sub

        Public ReadOnly Property Gauges As GaugeCollection
        ''' <summary>
        ''' AutoLayout is kept and not used: the one label fills the control whatever its value.
        ''' </summary>
        Public Property AutoLayout As Boolean = True

        Friend Sub ShowText()
            Dim digital = Gauges.OfType(Of Global.DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge).ToList()
            _label.Text = String.Join(" ", digital.Select(Function(g) g.Text))
            If digital.Count = 0 Then Return
            Dim onBrush = TryCast(digital(0).AppearanceOn.ContentBrush, Global.DevExpress.XtraGauges.Core.Drawing.SolidBrushObject)
            Dim offBrush = TryCast(digital(0).AppearanceOff.ContentBrush, Global.DevExpress.XtraGauges.Core.Drawing.SolidBrushObject)
            If onBrush IsNot Nothing Then _label.ForeColor = onBrush.Color
            ' AppearanceOff colours the label's background here, while in DevExpress it colours
            ' the unlit segments of the digits; the colours are read when a gauge is added or its
            ' Text is set, so a brush changed after that shows after the next Text change.
            If offBrush IsNot Nothing Then _label.BackColor = offBrush.Color
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.Digital

    Public Class DigitalAppearance
        Public Property ContentBrush As DevExpress.XtraGauges.Core.Drawing.BrushObject
    End Class

    Public Class DigitalBackgroundLayerComponent
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property TopLeft As DevExpress.XtraGauges.Core.Base.PointF2D
        Public Property BottomRight As DevExpress.XtraGauges.Core.Base.PointF2D
        Public Property ShapeType As DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType
        Public Property ZOrder As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class DigitalBackgroundLayerComponentCollection
        Inherits Collection(Of DigitalBackgroundLayerComponent)

        Public Sub AddRange(ByVal layers As DigitalBackgroundLayerComponent())
            For Each l In layers
                Add(l)
            Next
        End Sub
    End Class

    ''' <summary>A digital read-out: its Text is shown by the gauge control that holds it.</summary>
    Public Class DigitalGauge
        Inherits Component
        Implements DevExpress.XtraGauges.Base.IGauge, ISupportInitialize

        Private _text As String = ""

        Friend Property Owner As GaugeControl

        Public Property Name As String = ""
        Public ReadOnly Property AppearanceOff As New DigitalAppearance
        Public ReadOnly Property AppearanceOn As New DigitalAppearance
        Public ReadOnly Property BackgroundLayers As New DigitalBackgroundLayerComponentCollection
        Public Property Bounds As Rectangle
        ''' <summary>
        ''' DigitCount, Bounds and Padding are kept and not used, since the whole Text fills the
        ''' control's label, unlike DevExpress, which lays the text out in DigitCount digit cells
        ''' within Bounds.
        ''' </summary>
        Public Property DigitCount As Integer
        Public Property Padding As DevExpress.XtraGauges.Core.Base.TextSpacing

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If Owner IsNot Nothing Then Owner.ShowText()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
