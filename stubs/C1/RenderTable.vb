' Stands in for the RenderTable of ComponentOne's C1Preview report library, without a renderer: it keeps its cells
' (text, image, spans, styles), inserted rows and row groups, and renders as one text line per row with the cells
' in column order separated by " | "; the cells' images are noted with their row's line.
Namespace C1.C1Preview

    Public Class RenderTable
        Inherits RenderObject

        Private ReadOnly rowList As New List(Of SortedDictionary(Of Integer, TableCell))

        Public ReadOnly Property Cells As New CellCollection(Me)
        Public ReadOnly Property Rows As New RowCollection(Me)
        Public ReadOnly Property RowGroups As New RowGroupCollection

        Private Function GetCell(row As Integer, col As Integer) As TableCell
            While rowList.Count <= row
                rowList.Add(New SortedDictionary(Of Integer, TableCell))
            End While
            Dim cell As TableCell = Nothing
            If Not rowList(row).TryGetValue(col, cell) Then
                cell = New TableCell
                rowList(row).Add(col, cell)
            End If
            Return cell
        End Function

        Friend Overrides Sub AddLines(lines As List(Of String))
            ' Rows covered by a row span count too, so a tall blank cell still takes its lines.
            Dim rowCount As Integer = rowList.Count
            Dim covered As New HashSet(Of Long)
            For r As Integer = 0 To rowList.Count - 1
                For Each kv In rowList(r)
                    Dim sr As Integer = Math.Max(1, kv.Value.SpanRows), sc As Integer = Math.Max(1, kv.Value.SpanCols)
                    rowCount = Math.Max(rowCount, r + sr)
                    For rr As Integer = r To r + sr - 1
                        For cc As Integer = kv.Key To kv.Key + sc - 1
                            If rr <> r OrElse cc <> kv.Key Then covered.Add(CLng(rr) << 32 Or cc)
                        Next
                    Next
                Next
            Next
            For r As Integer = 0 To rowCount - 1
                Dim texts As New List(Of String)
                If r < rowList.Count AndAlso rowList(r).Count > 0 Then
                    For c As Integer = 0 To rowList(r).Keys.Max()
                        Dim cell As TableCell = Nothing
                        rowList(r).TryGetValue(c, cell)
                        Dim t As String = If(cell Is Nothing, "", cell.PlainText())
                        ' A covered cell is left out unless the code put text of its own into it.
                        If t = "" AndAlso covered.Contains(CLng(r) << 32 Or c) Then Continue For
                        texts.Add(t)
                    Next
                End If
                While texts.Count > 0 AndAlso texts(texts.Count - 1) = ""
                    texts.RemoveAt(texts.Count - 1)
                End While
                lines.Add(String.Join(" | ", texts))
                If r < rowList.Count Then
                    For Each cell As TableCell In rowList(r).Values
                        AddPicture(lines, cell.Image)
                    Next
                End If
            Next
        End Sub

        Public Class CellCollection
            Private ReadOnly owner As RenderTable

            Friend Sub New(owner As RenderTable)
                Me.owner = owner
            End Sub

            ''' <summary>The cell at row, col; it is created on first use.</summary>
            Default Public ReadOnly Property Item(row As Integer, col As Integer) As TableCell
                Get
                    Return owner.GetCell(row, col)
                End Get
            End Property
        End Class

        Public Class RowCollection
            Private ReadOnly owner As RenderTable

            Friend Sub New(owner As RenderTable)
                Me.owner = owner
            End Sub

            ''' <summary>Inserts count empty rows before row index; the rows below move down.</summary>
            Public Sub Insert(index As Integer, count As Integer)
                While owner.rowList.Count < index
                    owner.rowList.Add(New SortedDictionary(Of Integer, TableCell))
                End While
                For n As Integer = 1 To count
                    owner.rowList.Insert(index, New SortedDictionary(Of Integer, TableCell))
                Next
            End Sub
        End Class

        Public Class RowGroupCollection
            Private ReadOnly groups As New Dictionary(Of String, RowGroup)

            ''' <summary>The group of count rows starting at row first.</summary>
            Default Public ReadOnly Property Item(first As Integer, count As Integer) As RowGroup
                Get
                    Dim key As String = first & ":" & count
                    If Not groups.ContainsKey(key) Then groups(key) = New RowGroup
                    Return groups(key)
                End Get
            End Property
        End Class

        Public Class RowGroup
            ''' <summary>Repeat these rows at the top of each page (one page here).</summary>
            Public Property PageHeader As Boolean
        End Class

    End Class

    Public Class TableCell
        Public Property Text As String = ""
        Public Property Image As Image
        Public Property SpanCols As Integer = 1
        Public Property SpanRows As Integer = 1
        Public ReadOnly Property Style As New Style
        Public ReadOnly Property CellStyle As New Style

        ''' <summary>The cell's text on one line; an image without text shows as [image].</summary>
        Friend Function PlainText() As String
            Dim t As String = String.Join(" ", If(Text, "").Split({vbCrLf, vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim()).Where(Function(s) s <> "")).Trim()
            If t = "" AndAlso Image IsNot Nothing Then t = "[image]"
            Return t
        End Function
    End Class

End Namespace
