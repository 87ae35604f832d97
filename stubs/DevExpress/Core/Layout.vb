' Stands in for DevExpress.XtraLayout of the DevExpress WinForms suite. The controls stay where the designer puts
' them (no layout engine); the layout control draws the items' captions, the groups' frames and the tab headers of
' tabbed groups, shows only the selected tab's controls and passes a group's Enabled on to its controls.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraLayout

    Public Enum TextAlignModeItem
        UseParentOptions
        CustomSize
        AutoSize
    End Enum

    Public MustInherit Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Private _text As String = ""

        Public Property Name As String = ""
        Public Property CustomizationFormText As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextVisible As Boolean = True
        Public Property TextSize As Size
        Public Property TextLocation As DevExpress.Utils.Locations = DevExpress.Utils.Locations.Default
        Public Property TextToControlDistance As Integer = 5
        Public Property AllowHotTrack As Boolean = True

        ''' <summary>The group holding this item.</summary>
        Friend Property Parent As BaseLayoutItem

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Repaint()
            End Set
        End Property

        ''' <summary>The layout control above this item (through its groups).</summary>
        Friend Overridable ReadOnly Property Owner As LayoutControl
            Get
                Return If(Parent Is Nothing, Nothing, Parent.Owner)
            End Get
        End Property

        Friend Sub Repaint()
            Dim o = Owner
            If o IsNot Nothing Then o.Invalidate()
        End Sub

        ''' <summary>The controls of this item and of the items inside it.</summary>
        Friend Overridable Iterator Function AllControls() As IEnumerable(Of Control)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Repaint()
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Public Property Control As Control
        ''' <summary>
        ''' TextAlignMode is only stored and nothing here reads it, whereas in DevExpress it decides
        ''' how the caption width is sized; here CaptionBounds uses TextSize.Width when it is
        ''' positive and otherwise measures the text.
        ''' </summary>
        Public Property TextAlignMode As TextAlignModeItem = TextAlignModeItem.UseParentOptions

        Friend Overrides Iterator Function AllControls() As IEnumerable(Of Control)
            If Control IsNot Nothing Then Yield Control
        End Function
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class

    Public Class LayoutItemCollection
        Inherits Collection(Of BaseLayoutItem)

        Private ReadOnly _owner As BaseLayoutItem

        Friend Sub New(ByVal owner As BaseLayoutItem)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal items As BaseLayoutItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BaseLayoutItem)
            MyBase.InsertItem(index, item)
            item.Parent = _owner
            _owner.Repaint()
        End Sub
    End Class

    ''' <summary>A group of items; Enabled passes on to the controls inside.</summary>
    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Private _enabled As Boolean = True
        Private _bordersVisible As Boolean = True

        Public Sub New()
            Items = New LayoutItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As LayoutItemCollection
        ''' <summary>
        ''' EnableIndentsWithoutBorders is only stored, whereas in DevExpress it decides whether a
        ''' group with hidden borders keeps its indents; this stub never adds indents, so the
        ''' setting changes nothing.
        ''' </summary>
        Public Property EnableIndentsWithoutBorders As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default

        ''' <summary>Set on the root group by its layout control.</summary>
        Friend Property RootOf As LayoutControl

        Friend Overrides ReadOnly Property Owner As LayoutControl
            Get
                If RootOf IsNot Nothing Then Return RootOf
                Return MyBase.Owner
            End Get
        End Property

        Public Property GroupBordersVisible As Boolean
            Get
                Return _bordersVisible
            End Get
            Set(value As Boolean)
                _bordersVisible = value
                Repaint()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                For Each c In AllControls()
                    c.Enabled = value
                Next
                Repaint()
            End Set
        End Property

        Friend Overrides Iterator Function AllControls() As IEnumerable(Of Control)
            For Each i In Items
                For Each c In i.AllControls()
                    Yield c
                Next
            Next
        End Function
    End Class

    ''' <summary>Groups shown as tabs: only the selected page's controls are visible.</summary>
    Public Class TabbedControlGroup
        Inherits BaseLayoutItem

        Private _selected As LayoutControlGroup

        Public Sub New()
            TabPages = New LayoutItemCollection(Me)
        End Sub

        Public ReadOnly Property TabPages As LayoutItemCollection

        Public Property SelectedTabPage As LayoutControlGroup
            Get
                Return _selected
            End Get
            Set(value As LayoutControlGroup)
                _selected = value
                ShowSelectedPage()
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return TabPages.IndexOf(_selected)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < TabPages.Count Then SelectedTabPage = TryCast(TabPages(value), LayoutControlGroup)
            End Set
        End Property

        Friend Sub ShowSelectedPage()
            If _selected Is Nothing Then Return
            For Each p In TabPages
                For Each c In p.AllControls()
                    c.Visible = p Is _selected
                Next
            Next
            Repaint()
        End Sub

        Friend Overrides Iterator Function AllControls() As IEnumerable(Of Control)
            For Each p In TabPages
                For Each c In p.AllControls()
                    Yield c
                Next
            Next
        End Function
    End Class

    ''' <summary>A panel whose child controls keep their designer places; it draws the layout's captions and frames.</summary>
    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize, DevExpress.XtraEditors.IStyleController

        Private Const CaptionHeight As Integer = 19
        Private _root As LayoutControlGroup
        Private _scale As New SizeF(1, 1)
        Private ReadOnly _tabHeaders As New List(Of KeyValuePair(Of Rectangle, Action))

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Property Root As LayoutControlGroup
            Get
                Return _root
            End Get
            Set(value As LayoutControlGroup)
                _root = value
                If value IsNot Nothing Then value.RootOf = Me
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>The form's scaling moves the controls; the items' designer places are scaled when drawn.</summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            _scale = New SizeF(_scale.Width * factor.Width, _scale.Height * factor.Height)
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _root IsNot Nothing Then
                For Each t In Descendants(_root).OfType(Of TabbedControlGroup)()
                    If t.SelectedTabPage Is Nothing AndAlso t.TabPages.Count > 0 Then t.SelectedTabPageIndex = 0 Else t.ShowSelectedPage()
                Next
                For Each grp In Descendants(_root).OfType(Of LayoutControlGroup)().Where(Function(x) Not x.Enabled)
                    grp.Enabled = False
                Next
            End If
            Invalidate()
        End Sub

        Private Shared Iterator Function Descendants(ByVal item As BaseLayoutItem) As IEnumerable(Of BaseLayoutItem)
            Yield item
            Dim children As IEnumerable(Of BaseLayoutItem) = Nothing
            If TypeOf item Is LayoutControlGroup Then children = CType(item, LayoutControlGroup).Items
            If TypeOf item Is TabbedControlGroup Then children = CType(item, TabbedControlGroup).TabPages
            If children Is Nothing Then Return
            For Each c In children
                For Each d In Descendants(c)
                    Yield d
                Next
            Next
        End Function

        ''' <summary>Whether an item is on the selected page of each tabbed group above it.</summary>
        Private Shared Function OnSelectedPage(ByVal item As BaseLayoutItem) As Boolean
            If item.Parent Is Nothing Then Return True
            Dim tg = TryCast(item.Parent, TabbedControlGroup)
            Return (tg Is Nothing OrElse tg.SelectedTabPage Is item) AndAlso OnSelectedPage(item.Parent)
        End Function

        ''' <summary>Where an item's caption goes, beside its control.</summary>
        Private Function CaptionBounds(ByVal item As LayoutControlItem, ByVal g As Graphics) As Rectangle
            Dim c = item.Control
            Dim w = If(item.TextSize.Width > 0, item.TextSize.Width, CInt(Math.Ceiling(g.MeasureString(item.Text, Font).Width)))
            ' A TextToControlDistance below 2, including 0, still leaves a 2 px gap in this stub,
            ' unlike DevExpress, which uses the distance as set.
            Dim gap = Math.Max(item.TextToControlDistance, 2)
            Select Case item.TextLocation
                Case DevExpress.Utils.Locations.Top
                    Return New Rectangle(c.Left, c.Top - Font.Height - gap, Math.Max(w, c.Width), Font.Height)
                Case DevExpress.Utils.Locations.Right
                    Return New Rectangle(c.Right + gap, c.Top, w, c.Height)
                ' Bottom falls into this branch, so a caption set to Bottom is drawn on the left
                ' of the control in this stub, unlike DevExpress, which places it below the
                ' control.
                Case Else
                    Return New Rectangle(c.Left - w - gap, c.Top, w, c.Height)
            End Select
        End Function

        ''' <summary>What a group covers: its controls and their captions.</summary>
        Private Function ContentBounds(ByVal item As BaseLayoutItem, ByVal g As Graphics) As Rectangle
            Dim r = Rectangle.Empty
            For Each i In Descendants(item).OfType(Of LayoutControlItem)()
                If i.Control Is Nothing OrElse i.Control.Parent IsNot Me Then Continue For
                Dim b = i.Control.Bounds
                If i.TextVisible AndAlso i.Text <> "" Then b = Rectangle.Union(b, CaptionBounds(i, g))
                r = If(r.IsEmpty, b, Rectangle.Union(r, b))
            Next
            Return r
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            _tabHeaders.Clear()
            If _root Is Nothing Then Return
            Dim g = e.Graphics
            Dim fmt As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
            For Each item In Descendants(_root).Where(AddressOf OnSelectedPage)
                If TypeOf item Is LayoutControlItem Then
                    Dim li = CType(item, LayoutControlItem)
                    If li.Control Is Nothing OrElse Not li.Control.Visible OrElse Not li.TextVisible OrElse li.Text = "" Then Continue For
                    Dim color = If(li.Control.Enabled, ForeColor, SystemColors.GrayText)
                    Using b As New SolidBrush(color)
                        g.DrawString(li.Text, Font, b, CaptionBounds(li, g), fmt)
                    End Using
                ElseIf TypeOf item Is LayoutControlGroup AndAlso item IsNot _root AndAlso Not TypeOf item.Parent Is TabbedControlGroup Then
                    Dim grp = CType(item, LayoutControlGroup)
                    If Not grp.GroupBordersVisible Then Continue For
                    Dim r = ContentBounds(grp, g)
                    If r.IsEmpty Then Continue For
                    r.Inflate(6, 4)
                    r = Rectangle.FromLTRB(r.Left, r.Top - If(grp.TextVisible, CaptionHeight - 4, 0), r.Right, r.Bottom)
                    g.DrawRectangle(SystemPens.ControlDark, r)
                    If grp.TextVisible AndAlso grp.Text <> "" Then
                        Using f As New Font(Font, FontStyle.Bold)
                            g.DrawString(grp.Text, f, If(grp.Enabled, SystemBrushes.ControlText, SystemBrushes.GrayText), New Rectangle(r.Left + 4, r.Top + 1, r.Width - 8, CaptionHeight - 2), fmt)
                        End Using
                    End If
                ElseIf TypeOf item Is TabbedControlGroup Then
                    Dim tg = CType(item, TabbedControlGroup)
                    ' Where the designer puts it: the root's items start 12 px in (so the controls' places say).
                    Dim r As New Rectangle(CInt((tg.Location.X + 12) * _scale.Width) + AutoScrollPosition.X, CInt((tg.Location.Y + 12) * _scale.Height) + AutoScrollPosition.Y, CInt(tg.Size.Width * _scale.Width), CInt(tg.Size.Height * _scale.Height))
                    Dim x = r.Left
                    Dim top = r.Top
                    For Each p In tg.TabPages
                        Dim page = TryCast(p, LayoutControlGroup)
                        If page Is Nothing Then Continue For
                        Dim w = CInt(g.MeasureString(page.Text, Font).Width) + 16
                        Dim hr As New Rectangle(x, top, w, CaptionHeight)
                        If page Is tg.SelectedTabPage Then g.FillRectangle(SystemBrushes.Window, hr)
                        g.DrawRectangle(SystemPens.ControlDark, hr)
                        g.DrawString(page.Text, Font, SystemBrushes.ControlText, New Rectangle(hr.Left + 8, hr.Top, hr.Width - 8, hr.Height), fmt)
                        _tabHeaders.Add(New KeyValuePair(Of Rectangle, Action)(hr, Sub() tg.SelectedTabPage = page))
                        x += w
                    Next
                    g.DrawRectangle(SystemPens.ControlDark, Rectangle.FromLTRB(r.Left, top + CaptionHeight, r.Right, r.Bottom))
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each h In _tabHeaders.ToList()
                If h.Key.Contains(e.Location) Then h.Value.Invoke() : Exit For
            Next
        End Sub

        Protected Overrides Sub OnScroll(se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub
    End Class

End Namespace
