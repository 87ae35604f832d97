' Stands in for DevExpress.XtraBars.Ribbon of the DevExpress WinForms suite: the ribbon shows its pages as tabs and each
' group as a box of buttons, with the application menu and quick access toolbar in a strip above; its items are clicked
' there or by their shortcuts. The status bar shows its item links in a strip at the bottom.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraBars.Ribbon

    Public Enum RibbonControlStyle
        [Default]
        Office2007
        Office2010
        Office2013
    End Enum

    Public Enum RibbonQuickAccessToolbarLocation
        [Default]
        Above
        Below
        Hidden
    End Enum

    Public Class RibbonPageGroup
        Inherits Component

        Private _text As String = ""
        Private _visible As Boolean = True

        Public Sub New()
            AddHandler ItemLinks.Changed, Sub() NotifyChanged()
        End Sub

        Public Sub New(ByVal text As String)
            Me.New()
            _text = text
        End Sub

        Friend Property Page As RibbonPage

        Public Property Name As String = ""
        ''' <summary>
        ''' Only stored. The group box here never shows a caption button, while DevExpress draws one
        ''' in the group caption when this is True.
        ''' </summary>
        Public Property ShowCaptionButton As Boolean = True
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                NotifyChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                NotifyChanged()
            End Set
        End Property

        Private Sub NotifyChanged()
            If Page IsNot Nothing Then Page.NotifyChanged()
        End Sub
    End Class

    Public Class RibbonPageGroupCollection
        Inherits Collection(Of RibbonPageGroup)

        Private ReadOnly _page As RibbonPage

        Friend Sub New(ByVal page As RibbonPage)
            _page = page
        End Sub

        Public Sub AddRange(ByVal groups As RibbonPageGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPageGroup)
            MyBase.InsertItem(index, item)
            item.Page = _page
            _page.NotifyChanged()
        End Sub
    End Class

    Public Class RibbonPage
        Inherits Component

        Private _text As String = ""
        Private _visible As Boolean = True

        Public Sub New()
            Groups = New RibbonPageGroupCollection(Me)
        End Sub

        Public Sub New(ByVal text As String)
            Me.New()
            _text = text
        End Sub

        Friend Property Ribbon As RibbonControl

        Public Property Name As String = ""
        Public ReadOnly Property Groups As RibbonPageGroupCollection

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                NotifyChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                NotifyChanged()
            End Set
        End Property

        Friend Sub NotifyChanged()
            If Ribbon IsNot Nothing Then Ribbon.ScheduleRebuild()
        End Sub
    End Class

    Public Class RibbonPageCollection
        Inherits Collection(Of RibbonPage)

        Private ReadOnly _ribbon As RibbonControl

        Friend Sub New(ByVal ribbon As RibbonControl)
            _ribbon = ribbon
        End Sub

        Public Sub AddRange(ByVal pages As RibbonPage())
            For Each p In pages
                Add(p)
            Next
        End Sub

        ''' <summary>
        ''' Only adding a page rebuilds the tabs. Removing or replacing a page through this
        ''' collection schedules no rebuild here, unlike DevExpress, where the ribbon updates in
        ''' every case.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPage)
            MyBase.InsertItem(index, item)
            item.Ribbon = _ribbon
            _ribbon.ScheduleRebuild()
        End Sub
    End Class

    ''' <summary>All the items of a ribbon: their ItemClick also fires the ribbon's, and their shortcuts work on its form.</summary>
    Public Class RibbonBarItems
        Inherits Collection(Of BarItem)

        Private ReadOnly _ribbon As RibbonControl

        Friend Sub New(ByVal ribbon As RibbonControl)
            _ribbon = ribbon
        End Sub

        Public Sub AddRange(ByVal items As BarItem())
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.Ribbon = _ribbon
        End Sub
    End Class

    Public Class RibbonQuickAccessToolbar
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
    End Class

    Public Class RibbonMiniToolbar
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
    End Class

    Public Class RibbonMiniToolbarCollection
        Inherits Collection(Of RibbonMiniToolbar)
    End Class

    ''' <summary>The menu under the ribbon's application button.</summary>
    Public Class ApplicationMenu
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Ribbon As RibbonControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize, DevExpress.Utils.Menu.IDXMenuManager

        Private Const StripHeight As Integer = 28
        Private Const MinimizedHeight As Integer = 52
        Private Const ButtonHeight As Integer = 22
        ''' <summary>
        ''' Every shown item is laid out as a one-row button, three to a column, whatever size the
        ''' item asks for. DevExpress lets a large item take the whole height of its group.
        ''' </summary>
        Private Const RowsPerColumn As Integer = 3

        Private ReadOnly _strip As New Panel With {.Dock = DockStyle.Top, .Height = StripHeight}
        Private ReadOnly _left As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Private ReadOnly _right As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False}
        Private ReadOnly _tabs As New TabControl With {.Dock = DockStyle.Fill}
        Private ReadOnly _tips As New ToolTip
        Private ReadOnly _appMenu As New ContextMenuStrip
        Private ReadOnly _tracker As LinkControlTracker
        Private _initializing As Boolean
        Private _dirty As Boolean = True
        Private _rebuildPending As Boolean
        Private _minimized As Boolean
        Private _expandedHeight As Integer = 142
        Private _selectedPage As RibbonPage
        Private _form As Form

        Public Event ItemClick As ItemClickEventHandler
        Public Event MinimizedChanged As EventHandler

        Public Sub New()
            _tracker = New LinkControlTracker(AddressOf ScheduleRebuild)
            Pages = New RibbonPageCollection(Me)
            Items = New RibbonBarItems(Me)
            ExpandCollapseItem = New BarButtonItem With {.Caption = "Minimize the Ribbon"}
            ExpandCollapseItem.Ribbon = Me
            AddHandler ExpandCollapseItem.ItemClick, Sub() Minimized = Not Minimized
            AddHandler Toolbar.ItemLinks.Changed, Sub() ScheduleRebuild()
            AddHandler PageHeaderItemLinks.Changed, Sub() ScheduleRebuild()
            _strip.Controls.Add(_left)
            _strip.Controls.Add(_right)
            Controls.Add(_tabs)
            Controls.Add(_strip)
            AddHandler _tabs.SelectedIndexChanged, Sub()
                                                       If _tabs.SelectedTab IsNot Nothing Then _selectedPage = DirectCast(_tabs.SelectedTab.Tag, RibbonPage)
                                                   End Sub
            ' A double click on the page tabs folds the ribbon down to its tabs, or opens it again.
            AddHandler _tabs.MouseDoubleClick, Sub() Minimized = Not Minimized
            Dock = DockStyle.Top
            Height = _expandedHeight
        End Sub

        Public Property ApplicationButtonDropDownControl As Object
        Public Property ApplicationButtonText As String = ""
        Public Property ApplicationCaption As String = ""
        Public ReadOnly Property Categories As New BarManagerCategoryCollection
        Public ReadOnly Property ExpandCollapseItem As BarButtonItem
        Public Property Images As Object
        Public Property LargeImages As Object
        Public ReadOnly Property Items As RibbonBarItems
        Public Property MaxItemId As Integer
        ''' <summary>
        ''' Kept only: nothing here ever shows a mini toolbar, while DevExpress pops these up as
        ''' floating toolbars.
        ''' </summary>
        Public ReadOnly Property MiniToolbars As New RibbonMiniToolbarCollection
        Public ReadOnly Property PageHeaderItemLinks As New BarItemLinkCollection
        Public ReadOnly Property Pages As RibbonPageCollection
        Public ReadOnly Property RepositoryItems As New DevExpress.XtraEditors.Repository.RepositoryItemCollection
        ''' <summary>
        ''' Only stored. The ribbon looks the same for every style here, while DevExpress paints it
        ''' in the chosen Office look.
        ''' </summary>
        Public Property RibbonStyle As RibbonControlStyle = RibbonControlStyle.Default
        Public Property ShowExpandCollapseButton As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
        Public Property StatusBar As RibbonStatusBar
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        ''' <summary>
        ''' Only Hidden takes effect. Default, Above and Below all put the toolbar links in the top
        ''' strip, while DevExpress shows a Below toolbar under the ribbon's pages.
        ''' </summary>
        Public Property ToolbarLocation As RibbonQuickAccessToolbarLocation = RibbonQuickAccessToolbarLocation.Default

        ''' <summary>Folded down to its page tabs.</summary>
        Public Property Minimized As Boolean
            Get
                Return _minimized
            End Get
            Set(value As Boolean)
                If value = _minimized Then Return
                _minimized = value
                ExpandCollapseItem.Caption = If(value, "Expand the Ribbon", "Minimize the Ribbon")
                ' Folding only shrinks the control to the strip and tab headers. Clicking a tab
                ' while folded just selects it and its groups stay hidden, whereas DevExpress
                ' shows the page's groups in a popup.
                Height = If(value, MinimizedHeight, _expandedHeight)
                RaiseEvent MinimizedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SelectedPage As RibbonPage
            Get
                Return _selectedPage
            End Get
            Set(value As RibbonPage)
                _selectedPage = value
                For Each tp As TabPage In _tabs.TabPages
                    If tp.Tag Is value Then _tabs.SelectedTab = tp
                Next
            End Set
        End Property

        Friend Sub RaiseItemClick(ByVal e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub

        ''' <summary>Clicks the enabled, shown item whose shortcut is this key combination.</summary>
        Friend Function ProcessShortcut(ByVal keyData As Keys) As Boolean
            For Each item In Items
                If item IsNot Nothing AndAlso item.ItemShortcut IsNot Nothing AndAlso item.ItemShortcut.Key = keyData AndAlso item.Enabled AndAlso item.IsShown Then
                    DevExpress.XtraEditors.WriteFocused(_form)
                    item.ClickFromUI(Nothing)
                    Return True
                End If
            Next
            Return False
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Rebuild()
        End Sub

        ''' <summary>Rebuilds the tabs and buttons once the current changes are done.</summary>
        Friend Sub ScheduleRebuild()
            _dirty = True
            If _initializing OrElse _rebuildPending OrElse IsDisposed OrElse Not IsHandleCreated Then Return
            _rebuildPending = True
            BeginInvoke(New MethodInvoker(Sub()
                                              _rebuildPending = False
                                              If _dirty AndAlso Not IsDisposed Then Rebuild()
                                          End Sub))
        End Sub

        Private Sub Rebuild()
            _dirty = False
            SuspendLayout()
            _tracker.Reset()
            For Each c In _left.Controls.Cast(Of Control).Concat(_right.Controls.Cast(Of Control)).ToList()
                c.Dispose()
            Next
            If ApplicationButtonDropDownControl IsNot Nothing Then
                Dim b As New Button With {.Text = If(ApplicationButtonText <> "", ApplicationButtonText, "File"), .AutoSize = True, .Margin = New Padding(1)}
                AddHandler b.Click, Sub() ShowApplicationMenu(b)
                _left.Controls.Add(b)
            End If
            If ToolbarLocation <> RibbonQuickAccessToolbarLocation.Hidden Then
                For Each link In Toolbar.ItemLinks
                    AddLink(_left, link)
                Next
            End If
            For Each link In PageHeaderItemLinks
                AddLink(_right, link)
            Next
            If ShowExpandCollapseButton <> DevExpress.Utils.DefaultBoolean.False Then AddLink(_right, New BarItemLink(ExpandCollapseItem, False))

            Dim wanted = _selectedPage
            For Each tp In _tabs.TabPages.Cast(Of TabPage).ToList()
                tp.Dispose()
            Next
            For Each page In Pages
                If Not page.Visible Then Continue For
                Dim tp As New TabPage(page.Text) With {.Tag = page, .AutoScroll = True}
                Dim x = 2
                For Each g In page.Groups
                    If Not g.Visible Then Continue For
                    Dim box = BuildGroup(g)
                    box.Location = New Point(x, 0)
                    tp.Controls.Add(box)
                    x += box.Width + 2
                Next
                _tabs.TabPages.Add(tp)
                If page Is wanted Then _tabs.SelectedTab = tp
            Next
            If wanted IsNot Nothing Then _selectedPage = wanted
            ResumeLayout()
        End Sub

        Private Sub AddLink(ByVal target As Control, ByVal link As BarItemLink)
            If link.Item Is Nothing OrElse Not link.Item.IsShown Then Return
            Dim c = BarMenus.CreateControl(link, Me, _tips)
            _tracker.Track(c)
            target.Controls.Add(c)
        End Sub

        ''' <summary>A group box with the group's items in columns of three.</summary>
        Private Function BuildGroup(ByVal g As RibbonPageGroup) As GroupBox
            Dim box As New GroupBox With {.Text = g.Text}
            Dim x = 6, y = 16, colWidth = 0, row = 0
            For Each link In g.ItemLinks
                If link.Item Is Nothing OrElse Not link.Item.IsShown Then Continue For
                If row = RowsPerColumn OrElse (link.BeginGroup AndAlso row > 0) Then
                    x += colWidth + 4
                    y = 16
                    colWidth = 0
                    row = 0
                End If
                Dim c = BarMenus.CreateControl(link, Me, _tips)
                _tracker.Track(c)
                Dim w = Math.Max(c.GetPreferredSize(Size.Empty).Width, 40)
                c.AutoSize = False
                c.Bounds = New Rectangle(x, y, w, ButtonHeight)
                box.Controls.Add(c)
                y += ButtonHeight + 1
                row += 1
                colWidth = Math.Max(colWidth, w)
            Next
            Dim captionWidth = TextRenderer.MeasureText(g.Text, box.Font).Width + 16
            box.Size = New Size(Math.Max(x + colWidth + 6, captionWidth), 16 + RowsPerColumn * (ButtonHeight + 1) + 3)
            Return box
        End Function

        Private Sub ShowApplicationMenu(ByVal b As Button)
            Dim links As BarItemLinkCollection = Nothing
            If TypeOf ApplicationButtonDropDownControl Is ApplicationMenu Then links = DirectCast(ApplicationButtonDropDownControl, ApplicationMenu).ItemLinks
            If TypeOf ApplicationButtonDropDownControl Is PopupMenu Then links = DirectCast(ApplicationButtonDropDownControl, PopupMenu).ItemLinks
            If links Is Nothing Then Return
            BarMenus.Fill(_appMenu.Items, links.Select(Function(l) Tuple.Create(l.Item, l.BeginGroup, l)), Me)
            _appMenu.Show(b, New Point(0, b.Height))
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If Not _minimized Then _expandedHeight = Height
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _dirty Then ScheduleRebuild()
            HookForm()
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            HookForm()
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            HookForm()
        End Sub

        ''' <summary>
        ''' Watches the keys of the form the ribbon is on, for the items' shortcuts. A ribbon taken off its form
        ''' keeps the hook (FormKeyDown answers only on its form): Mono tells no ribbon when its container is put back.
        ''' </summary>
        Private Sub HookForm()
            Dim f = FindForm()
            If f Is Nothing OrElse f Is _form Then Return
            If _form IsNot Nothing Then RemoveHandler _form.KeyDown, AddressOf FormKeyDown
            _form = f
            f.KeyPreview = True
            AddHandler f.KeyDown, AddressOf FormKeyDown
        End Sub

        Private Sub FormKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If IsDisposed OrElse FindForm() IsNot sender OrElse Not Visible Then Return
            If ProcessShortcut(e.KeyData) Then
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                If _form IsNot Nothing Then RemoveHandler _form.KeyDown, AddressOf FormKeyDown
                _form = Nothing
                _tracker.Release()
                _tips.Dispose()
                _appMenu.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A strip at the bottom of the form that shows its item links (right-aligned ones on the right).</summary>
    Public Class RibbonStatusBar
        Inherits Control

        Private ReadOnly _left As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Private ReadOnly _right As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False}
        Private ReadOnly _tracker As LinkControlTracker

        Public Sub New()
            _tracker = New LinkControlTracker(AddressOf RebuildLater)
            AddHandler ItemLinks.Changed, Sub() Rebuild()
            Controls.Add(_left)
            Controls.Add(_right)
            Dock = DockStyle.Bottom
            Height = 27
        End Sub

        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Ribbon As RibbonControl

        Private Sub RebuildLater()
            If IsHandleCreated AndAlso Not IsDisposed Then
                BeginInvoke(New MethodInvoker(AddressOf Rebuild))
            Else
                Rebuild()
            End If
        End Sub

        Private Sub Rebuild()
            If IsDisposed Then Return
            _tracker.Reset()
            For Each c In _left.Controls.Cast(Of Control).Concat(_right.Controls.Cast(Of Control)).ToList()
                c.Dispose()
            Next
            For Each link In ItemLinks
                If link.Item Is Nothing OrElse Not link.Item.IsShown Then Continue For
                Dim c = BarMenus.CreateControl(link, Ribbon, Nothing)
                _tracker.Track(c)
                If link.Item.Alignment = BarItemLinkAlignment.Right Then _right.Controls.Add(c) Else _left.Controls.Add(c)
            Next
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tracker.Release()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
