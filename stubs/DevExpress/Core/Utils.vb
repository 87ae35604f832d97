' Stands in for DevExpress.Utils (appearance, tool tips, image lists, shared enums) of the DevExpress WinForms suite.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum Locations
        [Default]
        Top
        Left
        Bottom
        Right
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Class FormatInfo
        Public Property FormatType As FormatType = FormatType.None
        Public Property FormatString As String = ""

        Friend Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            ' FormatType is never read, so FormatString is applied to any IFormattable value even
            ' while FormatType is None. DevExpress applies FormatString only when FormatType is
            ' Numeric, DateTime or Custom. A string containing "{" is used as a composite format:
            ' "{0:N2}" with 3.5 gives "3.50".
            If FormatString <> "" AndAlso TypeOf value Is IFormattable Then
                Dim f As String = FormatString
                If f.Contains("{") Then Return String.Format(f, value)
                Return CType(value, IFormattable).ToString(f, Nothing)
            End If
            Return value.ToString()
        End Function
    End Class

    Public Class KeyShortcut
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As Keys
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment = HorzAlignment.Default
        Public Property WordWrap As WordWrap = WordWrap.Default

        ''' <summary>The alignment as WinForms content alignment (Near when not set).</summary>
        Friend Function ToContentAlignment() As ContentAlignment
            Select Case HAlignment
                Case HorzAlignment.Center : Return ContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return ContentAlignment.MiddleRight
                Case Else : Return ContentAlignment.MiddleLeft
            End Select
        End Function

        Friend Function ToHorizontalAlignment() As HorizontalAlignment
            Select Case HAlignment
                Case HorzAlignment.Center : Return HorizontalAlignment.Center
                Case HorzAlignment.Far : Return HorizontalAlignment.Right
                Case Else : Return HorizontalAlignment.Left
            End Select
        End Function
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    ''' <summary>Colours, font and text options of an element; a control applies them when it is shown.</summary>
    Public Class AppearanceObject
        Private _font As Font
        Private _backColor As Color = Color.Empty

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        ''' <summary>Raised when a colour or the font is set, so the owner can show it.</summary>
        Public Event Changed As EventHandler

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                Options.UseFont = value IsNot Nothing
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                Options.UseBackColor = Not value.IsEmpty
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The second colour of a gradient background; kept, backgrounds are plain.</summary>
        Public Property BackColor2 As Color = Color.Empty

        ''' <summary>Puts the font and colours that are set on the given control.</summary>
        Friend Sub ApplyTo(ByVal c As Control)
            If c Is Nothing Then Return
            If _font IsNot Nothing Then c.Font = _font
            If Not _backColor.IsEmpty Then c.BackColor = _backColor
        End Sub
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    Public MustInherit Class BaseToolTipItem
        Public Property Text As String = ""
        Public Property LeftIndent As Integer
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipTitleItem
        Inherits ToolTipItem
    End Class

    Public Class ToolTipSeparatorItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipItemCollection
        Inherits List(Of BaseToolTipItem)
    End Class

    ''' <summary>A tool tip made of items; its text is the items' texts, one a line.</summary>
    Public Class SuperToolTip
        Public ReadOnly Property Items As New ToolTipItemCollection

        Public Overrides Function ToString() As String
            ' The tip becomes plain text, one line per item. Separators add no line, since their
            ' Text is empty unless set, and titles look like any other line. DevExpress draws a
            ' separator as a line and shows the title in bold.
            Return String.Join(vbNewLine, Items.Where(Function(i) Not String.IsNullOrEmpty(i.Text)).Select(Function(i) i.Text))
        End Function
    End Class

    ''' <summary>Shows the super tips set for controls through a WinForms ToolTip.</summary>
    Public Class ToolTipController
        Inherits Component

        Private ReadOnly _tip As New ToolTip

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub SetSuperTip(ByVal c As Control, ByVal tip As SuperToolTip)
            _tip.SetToolTip(c, If(tip Is Nothing, "", tip.ToString()))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A list of images.</summary>
    Public Class ImageCollection
        Inherits Component

        Private ReadOnly _list As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit}

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Images As ImageList.ImageCollection
            Get
                Return _list.Images
            End Get
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _list.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
