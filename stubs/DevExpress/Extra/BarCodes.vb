' Stands in for DevExpress.BarCodes (the non-visual bar code generator) of the DevExpress suite: draws Code 39 and
' Code 39 Extended bar codes (full ASCII through the standard two-character escapes).
Namespace DevExpress.BarCodes

    Public Enum Symbology
        Code39
        Code39Extended
    End Enum

    Public Class Code39Options
        Public Property CalcCheckSum As Boolean = True
        Public Property WideNarrowRatio As Single = 3
        Public Property ShowCodeText As Boolean = True
    End Class

    Public Class BarCodeOptions
        Public ReadOnly Property Code39 As New Code39Options
    End Class

    Public Class BarCode
        Implements IDisposable

        ' Code 39 patterns: nine elements (bar, space, bar, ... bar), 1 = wide, 0 = narrow.
        Private Const Chars As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. $/+%*"
        Private Shared ReadOnly Patterns As String() = {
            "000110100", "100100001", "001100001", "101100000", "000110001", "100110000", "001110000", "000100101", "100100100", "001100100",
            "100001001", "001001001", "101001000", "000011001", "100011000", "001011000", "000001101", "100001100", "001001100", "000011100",
            "100000011", "001000011", "101000010", "000010011", "100010010", "001010010", "000000111", "100000110", "001000110", "000010110",
            "110000001", "011000001", "111000000", "010010001", "110010000", "011010000", "010000101", "110000100", "011000100",
            "010101000", "010100010", "010001010", "000101010", "010010100"}

        Public Property CodeText As String = ""
        Public Property CodeBinaryData As Byte()
        Public Property Symbology As Symbology = Symbology.Code39
        Public ReadOnly Property Options As New BarCodeOptions
        Public Property AutoSize As Boolean = True
        Public Property BackColor As Color = Color.White
        Public Property ForeColor As Color = Color.Black
        Public Property DpiX As Single = 96
        Public Property DpiY As Single = 96

        ''' <summary>The Code 39 characters for the text: Extended writes each other ASCII character as a two-character escape.</summary>
        Private Function Encode() As String
            Dim text = If(CodeText, "")
            Dim sb As New System.Text.StringBuilder
            For Each ch In text
                Dim c = AscW(ch)
                If Symbology = Symbology.Code39 OrElse (Chars.IndexOf(ch) >= 0 AndAlso ch <> "*"c AndAlso ch <> "$"c AndAlso ch <> "/"c AndAlso ch <> "+"c AndAlso ch <> "%"c) Then
                    Dim u = Char.ToUpperInvariant(ch)
                    If Chars.IndexOf(u) < 0 OrElse u = "*"c Then Throw New ArgumentException("Character not valid in Code 39: " & ch)
                    sb.Append(u)
                ElseIf c >= AscW("a"c) AndAlso c <= AscW("z"c) Then
                    sb.Append("+"c).Append(ChrW(c - 32))
                ElseIf c >= 1 AndAlso c <= 26 Then
                    sb.Append("$"c).Append(ChrW(64 + c))
                ElseIf c = 0 Then
                    sb.Append("%U")
                ElseIf c >= 27 AndAlso c <= 31 Then
                    sb.Append("%"c).Append(ChrW(AscW("A"c) + c - 27))
                ElseIf c >= 33 AndAlso c <= 44 Then
                    sb.Append("/"c).Append(ChrW(AscW("A"c) + c - 33))
                ElseIf c = 47 Then
                    sb.Append("/O")
                ElseIf c = 58 Then
                    sb.Append("/Z")
                ElseIf c >= 59 AndAlso c <= 63 Then
                    sb.Append("%"c).Append(ChrW(AscW("F"c) + c - 59))
                ElseIf c = 64 Then
                    sb.Append("%V")
                ElseIf c >= 91 AndAlso c <= 95 Then
                    sb.Append("%"c).Append(ChrW(AscW("K"c) + c - 91))
                ElseIf c = 96 Then
                    sb.Append("%W")
                ElseIf c >= 123 AndAlso c <= 127 Then
                    sb.Append("%"c).Append(ChrW(AscW("P"c) + c - 123))
                Else
                    Throw New ArgumentException("Character not valid in Code 39 Extended: " & ch)
                End If
            Next
            If Options.Code39.CalcCheckSum Then
                Dim sum = 0
                For Each ch In sb.ToString()
                    sum += Chars.IndexOf(ch)
                Next
                sb.Append(Chars(sum Mod 43))
            End If
            Return "*" & sb.ToString() & "*"
        End Function

        ''' <summary>The bar code drawn at two pixels a narrow element, with the text under it when ShowCodeText is set.</summary>
        Public ReadOnly Property BarCodeImage As Image
            Get
                ' AutoSize is never read, so the image is always sized to fit the code. DevExpress
                ' does that only while AutoSize is True. DpiX and DpiY only set the bitmap's
                ' resolution; the drawn size stays fixed at two pixels per narrow element and a
                ' 50-pixel bar height.
                Dim code = Encode()
                Dim narrow = 2
                Dim wide = CInt(Math.Round(narrow * Options.Code39.WideNarrowRatio))
                Dim quiet = 10 * narrow
                Dim widths As New List(Of Integer)
                For Each ch In code
                    For Each e In Patterns(Chars.IndexOf(ch))
                        widths.Add(If(e = "1"c, wide, narrow))
                    Next
                    widths.Add(narrow)
                Next
                Dim barHeight = 50
                Dim textHeight = If(Options.Code39.ShowCodeText, 16, 0)
                Dim bmp As New Bitmap(quiet * 2 + widths.Sum(), barHeight + textHeight + 4)
                bmp.SetResolution(DpiX, DpiY)
                Using g = Graphics.FromImage(bmp), fore As New SolidBrush(ForeColor)
                    g.Clear(BackColor)
                    Dim x = quiet
                    For i = 0 To widths.Count - 1
                        If i Mod 10 Mod 2 = 0 AndAlso i Mod 10 <> 9 Then g.FillRectangle(fore, x, 2, widths(i), barHeight)
                        x += widths(i)
                    Next
                    If textHeight > 0 Then
                        Using f As New Font("Arial", 9)
                            TextRenderer.DrawText(g, CodeText, f, New Rectangle(0, barHeight + 2, bmp.Width, textHeight), ForeColor, TextFormatFlags.HorizontalCenter)
                        End Using
                    End If
                End Using
                Return bmp
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
