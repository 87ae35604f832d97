' Stands in for DevExpress.XtraTab of the DevExpress WinForms suite: a TabControl whose pages can be hidden
' (PageVisible), with SelectedTabPage/SelectedTabPageIndex and the SelectedPageChanging/Changed events.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraTab

    ''' <summary>
    ''' XtraTabPage is a WinForms TabPage here so the base TabControl can show it, whereas in
    ''' DevExpress an XtraTabPage is not a WinForms TabPage. Setting PageVisible to False takes the
    ''' page out of the base control's own page list, which SyncPages rebuilds in order. The page
    ''' stays in TabPages and keeps its index there.
    ''' </summary>
    Public Class XtraTabPage
        Inherits TabPage

        Private _pageVisible As Boolean = True

        Friend Event VisibleChangedByCode As EventHandler

        Public Property PageVisible As Boolean
            Get
                Return _pageVisible
            End Get
            Set(value As Boolean)
                If _pageVisible = value Then Return
                _pageVisible = value
                RaiseEvent VisibleChangedByCode(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    ''' <summary>All pages of the control, shown or hidden, in order.</summary>
    Public Class XtraTabPageCollection
        Inherits Collection(Of XtraTabPage)

        Friend Event Changed As EventHandler

        Public Sub AddRange(ByVal pages As XtraTabPage())
            For Each p In pages
                MyBase.Add(p)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As XtraTabPage)
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal prevPage As XtraTabPage, ByVal page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub

        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Class TabPageChangingEventArgs
        Inherits TabPageChangedEventArgs

        Public Sub New(ByVal prevPage As XtraTabPage, ByVal page As XtraTabPage)
            MyBase.New(prevPage, page)
        End Sub

        Public Property Cancel As Boolean
    End Class

    Public Delegate Sub TabPageChangedEventHandler(ByVal sender As Object, ByVal e As TabPageChangedEventArgs)
    Public Delegate Sub TabPageChangingEventHandler(ByVal sender As Object, ByVal e As TabPageChangingEventArgs)

    ''' <summary>A TabControl showing the visible pages of TabPages.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private ReadOnly _pages As New XtraTabPageCollection
        Private _syncing As Boolean
        Private _selected As XtraTabPage
        Private _pending As XtraTabPage

        Public Event SelectedPageChanging As TabPageChangingEventHandler
        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Sub New()
            AddHandler _pages.Changed, Sub() SyncPages()
        End Sub

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return _selected
            End Get
            Set(value As XtraTabPage)
                If value Is Nothing Then Return
                If Not MyBase.TabPages.Contains(value) Then
                    ' Not shown yet (the designer selects before it adds the pages).
                    _pending = value
                    Return
                End If
                SelectedTab = value
            End Set
        End Property

        ''' <summary>The selected page's index in TabPages (hidden pages count).</summary>
        Public Property SelectedTabPageIndex As Integer
            Get
                Return _pages.IndexOf(_selected)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < _pages.Count Then SelectedTabPage = _pages(value)
            End Set
        End Property

        ''' <summary>Puts the visible pages into the WinForms control.</summary>
        Private Sub SyncPages()
            Dim before = _selected
            _syncing = True
            Try
                For Each p In _pages
                    RemoveHandler p.VisibleChangedByCode, AddressOf OnPageVisibleChanged
                    AddHandler p.VisibleChangedByCode, AddressOf OnPageVisibleChanged
                Next
                Dim wanted = _pages.Where(Function(p) p.PageVisible).ToList()
                Dim shown = MyBase.TabPages.Cast(Of TabPage)().ToList()
                If Not wanted.Cast(Of TabPage)().SequenceEqual(shown) Then
                    SuspendLayout()
                    MyBase.TabPages.Clear()
                    For Each p In wanted
                        MyBase.TabPages.Add(p)
                    Next
                    If before IsNot Nothing AndAlso wanted.Contains(before) Then SelectedTab = before
                    ResumeLayout()
                End If
                If _pending IsNot Nothing AndAlso wanted.Contains(_pending) Then
                    SelectedTab = _pending
                    _pending = Nothing
                End If
                _selected = TryCast(SelectedTab, XtraTabPage)
            Finally
                _syncing = False
            End Try
            If _selected IsNot before AndAlso before IsNot Nothing Then
                RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(before, _selected))
            End If
        End Sub

        Private Sub OnPageVisibleChanged(sender As Object, e As EventArgs)
            SyncPages()
        End Sub

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If _syncing OrElse e.Cancel Then Return
            Dim page = TryCast(e.TabPage, XtraTabPage)
            If page Is _selected Then Return
            Dim args As New TabPageChangingEventArgs(_selected, page)
            RaiseEvent SelectedPageChanging(Me, args)
            e.Cancel = args.Cancel
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If _syncing Then Return
            Dim before = _selected
            _selected = TryCast(SelectedTab, XtraTabPage)
            If _selected IsNot before Then RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(before, _selected))
        End Sub
    End Class

End Namespace
