' Stands in for the style, line and unit types of ComponentOne's C1Preview report library. Without a renderer
' the values are only kept; the text rendering does not use them.
Namespace C1.C1Preview

    Public Class Style
        Private _font As Font
        Public Property TextAlignHorz As AlignHorzEnum
        Public Property TextAlignVert As AlignVertEnum
        Public Property FontSize As Single = 10
        Public Property FontBold As Boolean
        Public Property FontUnderline As Boolean
        Public Property TextColor As Color = Color.Black
        Public Property BackColor As Color = Color.Transparent
        Public ReadOnly Property Spacing As New Sides
        Public ReadOnly Property Borders As New Lines
        Public ReadOnly Property GridLines As New Lines

        Public Property Font As Font
            Get
                ' The font is built once, on first read, from FontSize alone and then kept, so
                ' later FontSize, FontBold or FontUnderline changes never reach Font; in C1Preview
                ' these settings and Font describe one font.
                If _font Is Nothing Then _font = New Font(FontFamily.GenericSansSerif, FontSize)
                Return _font
            End Get
            Set(value As Font)
                _font = value
            End Set
        End Property

        Public Class Sides
            Public Property Top As Unit
            Public Property Bottom As Unit
        End Class

        Public Class Lines
            Public Property Top As LineDef
            Public Property Bottom As LineDef
            Public Property Left As LineDef
            Public Property Right As LineDef

            Public WriteOnly Property All As LineDef
                Set(value As LineDef)
                    Top = value : Bottom = value : Left = value : Right = value
                End Set
            End Property
        End Class
    End Class

    Public Class LineDef
        Public Shared ReadOnly Property [Default] As New LineDef("1pt", Color.Black)
        Public ReadOnly Property Width As Unit
        Public ReadOnly Property Color As Color

        Public Sub New(width As Unit, color As Color)
            Me.Width = width
            Me.Color = color
        End Sub
    End Class

    ''' <summary>A length as written, e.g. "0.5cm" or "1pt".</summary>
    Public Structure Unit
        ''' <summary>
        ''' Only the text is kept; unlike C1Preview's Unit, nothing is parsed or checked, so "1pt"
        ''' and any other string are taken alike.
        ''' </summary>
        Private ReadOnly text As String

        Public Sub New(text As String)
            Me.text = text
        End Sub

        Public Shared Widening Operator CType(text As String) As Unit
            Return New Unit(text)
        End Operator

        Public Overrides Function ToString() As String
            Return text
        End Function
    End Structure

    Public Enum AlignHorzEnum
        Left
        Center
        Right
        Justify
    End Enum

    Public Enum AlignVertEnum
        Top
        Center
    End Enum

End Namespace
