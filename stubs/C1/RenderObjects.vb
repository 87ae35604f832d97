' Stands in for the render objects of ComponentOne's C1Preview report library (text, paragraph, rich text, image,
' area), without a renderer: each keeps what the code gives it and adds its text lines to the document's text; an
' image adds the line [image] and notes the image with that line.
Namespace C1.C1Preview

    Public MustInherit Class RenderObject
        ''' <summary>
        ''' This stub never reads Style when it builds the text, unlike the library, where the style
        ''' sets the fonts, colours, borders and spacing of the rendered object.
        ''' </summary>
        Public ReadOnly Property Style As New Style

        ''' <summary>Adds this object's text, in reading order, to lines.</summary>
        Friend MustOverride Sub AddLines(lines As List(Of String))

        Friend Shared Sub AddText(lines As List(Of String), text As String)
            lines.AddRange(If(text, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10)))
        End Sub

        ''' <summary>Notes image (if any) as standing on the last line added.</summary>
        Friend Shared Sub AddPicture(lines As List(Of String), image As Image)
            If image IsNot Nothing Then CType(lines, PictureLines).Pictures.Add(New KeyValuePair(Of Integer, Image)(lines.Count - 1, image))
        End Sub
    End Class

    ''' <summary>The document's text lines, with the images met and the index of the line each stands on.</summary>
    Friend Class PictureLines
        Inherits List(Of String)
        Public ReadOnly Pictures As New List(Of KeyValuePair(Of Integer, Image))
    End Class

    Public Class RenderArea
        Inherits RenderObject
        Public ReadOnly Property Children As New RenderObjectCollection

        Friend Overrides Sub AddLines(lines As List(Of String))
            For Each child As RenderObject In Children
                child.AddLines(lines)
            Next
        End Sub
    End Class

    ''' <summary>An object has one place in the document: adding it where it already is leaves it there.</summary>
    Public Class RenderObjectCollection
        Inherits ObjectModel.Collection(Of RenderObject)

        Protected Overrides Sub InsertItem(index As Integer, item As RenderObject)
            If Not Contains(item) Then MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class RenderText
        Inherits RenderObject
        Public Property Text As String = ""

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Friend Overrides Sub AddLines(lines As List(Of String))
            AddText(lines, Text)
        End Sub
    End Class

    Public Class RenderParagraph
        Inherits RenderObject
        Public ReadOnly Property Content As New ParagraphContent

        Friend Overrides Sub AddLines(lines As List(Of String))
            ' Only the runs' text is used: each run's Font and TextColor is kept but ignored,
            ' unlike the library, which draws each run in its own font and colour.
            AddText(lines, String.Concat(Content.Runs.Select(Function(r) r.Text)))
        End Sub

        ''' <summary>The paragraph's text runs, each with its font and colour.</summary>
        Public Class ParagraphContent
            Friend ReadOnly Runs As New List(Of TextRun)

            Public Sub AddText(text As String)
                Runs.Add(New TextRun With {.Text = text})
            End Sub

            Public Sub AddText(text As String, font As Font)
                Runs.Add(New TextRun With {.Text = text, .Font = font})
            End Sub

            Public Sub AddText(text As String, font As Font, textColor As Color)
                Runs.Add(New TextRun With {.Text = text, .Font = font, .TextColor = textColor})
            End Sub
        End Class

        Friend Class TextRun
            Public Text As String
            Public Font As Font
            Public TextColor As Color
        End Class
    End Class

    Public Class RenderRichText
        Inherits RenderObject
        Public Property Rtf As String = ""

        Public Sub New()
        End Sub

        Public Sub New(rtf As String)
            Me.Rtf = rtf
        End Sub

        Friend Overrides Sub AddLines(lines As List(Of String))
            AddText(lines, RtfToText(Rtf))
        End Sub

        ''' <summary>The plain text of an RTF string (text that is not RTF is returned as it is).</summary>
        Friend Shared Function RtfToText(rtf As String) As String
            If rtf Is Nothing OrElse Not rtf.TrimStart().StartsWith("{\rtf") Then Return If(rtf, "")
            Dim skipWords() As String = {"fonttbl", "colortbl", "stylesheet", "info", "pict", "header", "footer",
                "headerl", "headerr", "footerl", "footerr", "listtable", "listoverridetable", "rsidtbl", "object"}
            Dim sb As New Text.StringBuilder
            Dim skipStack As New Stack(Of Boolean)
            Dim skip As Boolean = False
            Dim dropNext As Integer = 0   ' characters to drop after \uN (its ANSI stand-in)
            Dim i As Integer = 0
            While i < rtf.Length
                Dim ch As Char = rtf(i)
                i += 1
                Select Case ch
                    Case "{"c
                        skipStack.Push(skip)
                    Case "}"c
                        If skipStack.Count > 0 Then skip = skipStack.Pop()
                    Case vbCr, vbLf
                    Case "\"c
                        If i >= rtf.Length Then Exit While
                        Dim c2 As Char = rtf(i)
                        If Char.IsLetter(c2) Then
                            Dim w As Integer = i
                            While i < rtf.Length AndAlso Char.IsLetter(rtf(i))
                                i += 1
                            End While
                            Dim word As String = rtf.Substring(w, i - w)
                            Dim p As Integer = i
                            If i < rtf.Length AndAlso rtf(i) = "-"c Then i += 1
                            While i < rtf.Length AndAlso Char.IsDigit(rtf(i))
                                i += 1
                            End While
                            Dim param As String = rtf.Substring(p, i - p)
                            If i < rtf.Length AndAlso rtf(i) = " "c Then i += 1
                            If skipWords.Contains(word) Then skip = True
                            If Not skip Then
                                Select Case word
                                    Case "par", "line", "row" : sb.Append(vbCrLf)
                                    Case "tab", "cell" : sb.Append(vbTab)
                                    Case "u"
                                        Dim code As Integer = CInt(Val(param))
                                        sb.Append(ChrW(If(code < 0, code + 65536, code)))
                                        dropNext = 1
                                        Continue While
                                End Select
                            End If
                        Else
                            i += 1
                            Select Case c2
                                Case "*"c : skip = True
                                Case "'"c
                                    Dim hex As String = rtf.Substring(i, Math.Min(2, rtf.Length - i))
                                    i += hex.Length
                                    If dropNext > 0 Then
                                        dropNext -= 1
                                    ElseIf Not skip Then
                                        sb.Append(ChrW(Convert.ToInt32(hex, 16)))
                                    End If
                                    Continue While
                                Case "~"c : If Not skip Then sb.Append(" "c)
                                Case "\"c, "{"c, "}"c : If Not skip Then sb.Append(c2)
                            End Select
                        End If
                        dropNext = 0
                    Case Else
                        If dropNext > 0 Then
                            dropNext -= 1
                        ElseIf Not skip Then
                            sb.Append(ch)
                        End If
                End Select
            End While
            Return sb.ToString().TrimEnd(ChrW(13), ChrW(10), " "c)
        End Function
    End Class

    Public Class RenderImage
        Inherits RenderObject
        Public Property Image As Image
        Public Property ImageAlign As ImageAlign

        Public Sub New()
        End Sub

        Public Sub New(image As Image, imageAlign As ImageAlign)
            Me.Image = image
            Me.ImageAlign = imageAlign
        End Sub

        Friend Overrides Sub AddLines(lines As List(Of String))
            ' ImageAlign is ignored and the picture takes one text line, unlike the library, which
            ' sizes and places the image on the page by its alignment.
            If Image IsNot Nothing Then lines.Add("[image]")
            AddPicture(lines, Image)
        End Sub
    End Class

    Public Class ImageAlign
        Public Property KeepAspectRatio As Boolean
        Public Property StretchHorz As Boolean
        Public Property StretchVert As Boolean
    End Class

End Namespace
