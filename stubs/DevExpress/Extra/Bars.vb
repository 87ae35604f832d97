' Stands in for DevExpress.XtraBars (bar items, item links, popup menus) of the DevExpress WinForms suite: items keep
' their settings and raise ItemClick when clicked on screen, by their shortcut or by PerformClick.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
        CheckDropDown
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    ''' <summary>The key combination that clicks an item.</summary>
    Public Class BarShortcut
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys

        Public Overrides Function ToString() As String
            Return New KeysConverter().ConvertToString(Key)
        End Function
    End Class

    Public Class BarManagerCategory
        Public Sub New(ByVal name As String, ByVal guid As Guid)
            Me.Name = name
            Me.Guid = guid
        End Sub

        Public Property Name As String
        Public Property Guid As Guid
    End Class

    Public Class BarManagerCategoryCollection
        Inherits Collection(Of BarManagerCategory)

        Public Sub AddRange(ByVal categories As BarManagerCategory())
            For Each c In categories
                Add(c)
            Next
        End Sub
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As BarItem, ByVal link As BarItemLink)
            Me.Item = item
            Me.Link = link
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    ''' <summary>A command shown by ribbons, menus and status bars through its links.</summary>
    Public Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility = BarItemVisibility.Always

        Public Event ItemClick As ItemClickEventHandler

        ''' <summary>Raised with the name of a setting that changed, so the controls that show the item follow.</summary>
        Friend Event StateChanged As PropertyChangedEventHandler

        ''' <summary>The ribbon whose ItemClick also fires for this item.</summary>
        Friend Property Ribbon As DevExpress.XtraBars.Ribbon.RibbonControl

        ''' <summary>What a built-in command item acts on (set by the controller that owns it).</summary>
        Friend Property CommandTarget As Object

        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property ImageIndex As Integer = -1
        Public Property LargeImageIndex As Integer = -1
        Public Property Description As String = ""
        Public Property Hint As String = ""
        Public Property SuperTip As DevExpress.Utils.SuperToolTip
        Public Property CategoryGuid As Guid
        Public Property ItemShortcut As BarShortcut
        Public Property ShortcutKeyDisplayString As String = ""
        Public Property Alignment As BarItemLinkAlignment = BarItemLinkAlignment.Default

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                OnStateChanged("Caption")
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                OnStateChanged("Enabled")
            End Set
        End Property

        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                OnStateChanged("Visibility")
            End Set
        End Property

        ''' <summary>True when the item is shown at run time.</summary>
        Friend ReadOnly Property IsShown As Boolean
            Get
                Return _visibility = BarItemVisibility.Always OrElse _visibility = BarItemVisibility.OnlyInRuntime
            End Get
        End Property

        ''' <summary>The text of the tool tip shown over the item.</summary>
        Friend Function TipText() As String
            If SuperTip IsNot Nothing AndAlso SuperTip.ToString() <> "" Then Return SuperTip.ToString()
            If Hint <> "" Then Return Hint
            Return Description
        End Function

        Protected Sub OnStateChanged(ByVal propertyName As String)
            RaiseEvent StateChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub

        ''' <summary>Clicks the item as a user would, whatever its Enabled state.</summary>
        Public Sub PerformClick()
            DoClick(Nothing)
        End Sub

        ''' <summary>A click on screen or by shortcut: only an enabled, shown item reacts.</summary>
        Friend Sub ClickFromUI(ByVal link As BarItemLink)
            If Not _enabled OrElse Not IsShown Then Return
            DoClick(link)
        End Sub

        Private Sub DoClick(ByVal link As BarItemLink)
            OnClickToggle()
            Dim e As New ItemClickEventArgs(Me, link)
            OnItemClick(e)
            RaiseEvent ItemClick(Me, e)
            If Ribbon IsNot Nothing Then Ribbon.RaiseItemClick(e)
        End Sub

        ''' <summary>Check-style items change their state before ItemClick is raised.</summary>
        Protected Overridable Sub OnClickToggle()
        End Sub

        ''' <summary>Built-in command items do their work here.</summary>
        Protected Overridable Sub OnItemClick(ByVal e As ItemClickEventArgs)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Private _down As Boolean

        Public Property ButtonStyle As BarButtonStyle = BarButtonStyle.Default

        ''' <summary>The pressed state of a Check-style button.</summary>
        Public Property Down As Boolean
            Get
                Return _down
            End Get
            Set(value As Boolean)
                _down = value
                OnStateChanged("Down")
            End Set
        End Property

        Protected Overrides Sub OnClickToggle()
            If ButtonStyle = BarButtonStyle.Check OrElse ButtonStyle = BarButtonStyle.CheckDropDown Then Down = Not Down
        End Sub
    End Class

    Public Class BarCheckItem
        Inherits BarItem

        Private _checked As Boolean

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                OnStateChanged("Checked")
            End Set
        End Property

        Protected Overrides Sub OnClickToggle()
            Checked = Not Checked
        End Sub
    End Class

    ''' <summary>A caption shown as plain text (status bars).</summary>
    Public Class BarStaticItem
        Inherits BarItem

        ''' <summary>
        ''' CreateControl never reads TextAlignment, so the caption keeps the label's default
        ''' alignment. DevExpress aligns the caption within the item by this setting.
        ''' </summary>
        Public Property TextAlignment As StringAlignment = StringAlignment.Near
    End Class

    ''' <summary>An item that opens a menu of its links.</summary>
    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Property MenuCaption As String = ""
    End Class

    ''' <summary>An item that holds an editor (its settings in Edit) and a value.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private _value As Object

        Public Property Edit As DevExpress.XtraEditors.Repository.RepositoryItem

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                OnStateChanged("EditValue")
            End Set
        End Property
    End Class

    ''' <summary>How the designer stores one link of a sub item's menu.</summary>
    Public Class LinkPersistInfo
        Public Sub New(ByVal item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
    End Class

    Public Class LinksInfo
        Inherits Collection(Of LinkPersistInfo)

        Public Sub AddRange(ByVal links As LinkPersistInfo())
            For Each l In links
                Add(l)
            Next
        End Sub
    End Class

    ''' <summary>One place where an item is shown; BeginGroup puts a separator before it.</summary>
    Public Class BarItemLink
        Friend Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
    End Class

    Public Class BarItemLinkCollection
        Implements IEnumerable(Of BarItemLink)

        Private ReadOnly _links As New List(Of BarItemLink)

        Friend Event Changed As EventHandler

        Public Function Add(ByVal item As BarItem) As BarItemLink
            Return Add(item, False)
        End Function

        Public Function Add(ByVal item As BarItem, ByVal beginGroup As Boolean) As BarItemLink
            Dim link As New BarItemLink(item, beginGroup)
            _links.Add(link)
            RaiseEvent Changed(Me, EventArgs.Empty)
            Return link
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _links.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As BarItemLink
            Get
                Return _links(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of BarItemLink) Implements IEnumerable(Of BarItemLink).GetEnumerator
            Return _links.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _links.GetEnumerator()
        End Function
    End Class

    ''' <summary>A context menu of item links, shown at a screen point.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private _menu As ContextMenuStrip

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Ribbon As DevExpress.XtraBars.Ribbon.RibbonControl

        Public Sub ShowPopup(ByVal screenPoint As Point)
            If _menu Is Nothing Then _menu = New ContextMenuStrip
            BarMenus.Fill(_menu.Items, ItemLinks.Select(Function(l) Tuple.Create(l.Item, l.BeginGroup, l)), Ribbon)
            _menu.Show(screenPoint)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _menu IsNot Nothing Then _menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>Builds menus and on-screen controls for item links; shared by ribbons, menus and status bars.</summary>
    Friend Module BarMenus

        ''' <summary>Fills a menu with the shown items; sub items become sub menus.</summary>
        Friend Sub Fill(ByVal target As ToolStripItemCollection, ByVal links As IEnumerable(Of Tuple(Of BarItem, Boolean, BarItemLink)), ByVal ribbon As DevExpress.XtraBars.Ribbon.RibbonControl)
            target.Clear()
            For Each l In links
                Dim item = l.Item1
                If item Is Nothing OrElse Not item.IsShown Then Continue For
                If item.Ribbon Is Nothing Then item.Ribbon = ribbon
                If l.Item2 AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                ' Only the caption, the enabled state and the tip are copied to the menu entry.
                ' ImageIndex and LargeImageIndex are not used, so entries show no image, whereas
                ' DevExpress draws the item's glyph in the menu.
                Dim mi As New ToolStripMenuItem(item.Caption) With {.Enabled = item.Enabled, .ToolTipText = item.TipText()}
                If item.ItemShortcut IsNot Nothing Then mi.ShortcutKeyDisplayString = item.ItemShortcut.ToString()
                If item.ShortcutKeyDisplayString <> "" Then mi.ShortcutKeyDisplayString = item.ShortcutKeyDisplayString
                If TypeOf item Is BarCheckItem Then mi.Checked = DirectCast(item, BarCheckItem).Checked
                If TypeOf item Is BarButtonItem Then mi.Checked = DirectCast(item, BarButtonItem).Down
                Dim sub1 = TryCast(item, BarSubItem)
                If sub1 IsNot Nothing Then
                    Fill(mi.DropDownItems, sub1.LinksPersistInfo.Select(Function(p) Tuple.Create(p.Item, p.BeginGroup, CType(Nothing, BarItemLink))), ribbon)
                Else
                    Dim link = l.Item3
                    AddHandler mi.Click, Sub() item.ClickFromUI(link)
                End If
                target.Add(mi)
            Next
        End Sub

        ''' <summary>The control that shows one link on a ribbon or status bar.</summary>
        Friend Function CreateControl(ByVal link As BarItemLink, ByVal ribbon As DevExpress.XtraBars.Ribbon.RibbonControl, ByVal tips As ToolTip) As Control
            Dim item = link.Item
            If item.Ribbon Is Nothing Then item.Ribbon = ribbon
            Dim c As Control
            ' Static and edit items both become plain labels. An edit item shows its EditValue as
            ' text after the caption and cannot be edited, whereas DevExpress hosts an editor
            ' built from the item's Edit repository item in the link.
            If TypeOf item Is BarStaticItem OrElse TypeOf item Is BarEditItem Then
                c = New Label With {.AutoSize = True, .Padding = New Padding(2, 4, 2, 2)}
            ElseIf TypeOf item Is BarCheckItem OrElse (TypeOf item Is BarButtonItem AndAlso DirectCast(item, BarButtonItem).ButtonStyle = BarButtonStyle.Check) Then
                c = New CheckBox With {.Appearance = System.Windows.Forms.Appearance.Button, .AutoCheck = False, .AutoSize = True}
                AddHandler c.Click, Sub() item.ClickFromUI(link)
            Else
                ' DropDown and CheckDropDown buttons are drawn here as plain buttons without a
                ' drop-down part. A CheckDropDown button's Down state is toggled on click but is
                ' not shown, since only the Check style gets a CheckBox. In DevExpress these
                ' styles add an arrow that opens the button's drop-down.
                c = New Button With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
                Dim sub1 = TryCast(item, BarSubItem)
                If sub1 IsNot Nothing Then
                    Dim menu As New ContextMenuStrip
                    AddHandler c.Click, Sub()
                                            Fill(menu.Items, sub1.LinksPersistInfo.Select(Function(p) Tuple.Create(p.Item, p.BeginGroup, CType(Nothing, BarItemLink))), ribbon)
                                            menu.Show(c, New Point(0, c.Height))
                                        End Sub
                    AddHandler c.Disposed, Sub() menu.Dispose()
                Else
                    AddHandler c.Click, Sub() item.ClickFromUI(link)
                End If
            End If
            c.Margin = New Padding(1)
            c.Tag = link
            ' The tip is read once, when the control is built. Hint, Description and SuperTip
            ' raise no StateChanged, and UpdateControl does not touch the tip, so a later change
            ' shows only after a rebuild. DevExpress reads the item's current hint each time the
            ' tip appears.
            If tips IsNot Nothing Then tips.SetToolTip(c, item.TipText())
            UpdateControl(c)
            Return c
        End Function

        ''' <summary>Shows the item's current caption, state and check mark.</summary>
        Friend Sub UpdateControl(ByVal c As Control)
            Dim item = DirectCast(c.Tag, BarItemLink).Item
            Dim text = item.Caption
            If TypeOf item Is BarSubItem Then text &= " " & ChrW(&H25BE)
            If TypeOf item Is BarEditItem AndAlso DirectCast(item, BarEditItem).EditValue IsNot Nothing Then text &= ": " & DirectCast(item, BarEditItem).EditValue.ToString()
            c.Text = text
            c.Enabled = item.Enabled
            Dim cb = TryCast(c, CheckBox)
            If cb IsNot Nothing Then
                If TypeOf item Is BarCheckItem Then cb.Checked = DirectCast(item, BarCheckItem).Checked
                If TypeOf item Is BarButtonItem Then cb.Checked = DirectCast(item, BarButtonItem).Down
            End If
        End Sub
    End Module

    ''' <summary>Keeps the controls that show item links in step with their items; a change of visibility asks the host to rebuild.</summary>
    Friend Class LinkControlTracker
        Private ReadOnly _controls As New Dictionary(Of BarItem, List(Of Control))
        Private ReadOnly _rebuild As Action

        Friend Sub New(ByVal rebuild As Action)
            _rebuild = rebuild
        End Sub

        Friend Sub Track(ByVal c As Control)
            Dim item = DirectCast(c.Tag, BarItemLink).Item
            Dim list As List(Of Control) = Nothing
            If Not _controls.TryGetValue(item, list) Then
                list = New List(Of Control)
                _controls.Add(item, list)
                AddHandler item.StateChanged, AddressOf OnItemChanged
            End If
            list.Add(c)
        End Sub

        ''' <summary>Forgets the controls (they are being replaced); the items stay watched.</summary>
        Friend Sub Reset()
            For Each list In _controls.Values
                list.Clear()
            Next
        End Sub

        Friend Sub Release()
            For Each item In _controls.Keys
                RemoveHandler item.StateChanged, AddressOf OnItemChanged
            Next
            _controls.Clear()
        End Sub

        Private Sub OnItemChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
            If e.PropertyName = "Visibility" Then
                _rebuild()
                Return
            End If
            For Each c In _controls(DirectCast(sender, BarItem))
                If Not c.IsDisposed Then UpdateControl(c)
            Next
        End Sub
    End Class

End Namespace
