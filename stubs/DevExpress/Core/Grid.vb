' Stands in for DevExpress.XtraGrid of the DevExpress WinForms suite: a GridControl shows the rows of its DataSource
' in a DataGridView, with the main view's visible columns (FieldName, Caption, VisibleIndex, Width) fitted to the grid's
' width in proportion to the widths the designer gives them, which the user can change (SaveLayoutToRegistry keeps the
' user's widths); it shows just the rows its list holds.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Text
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    ''' <summary>The grid: a DataGridView bound to DataSource (sharing its currency manager), laid out by MainView.</summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize, DevExpress.XtraPrinting.IPrintable

        Friend Const InvalidRowHandle As Integer = Integer.MinValue

        Friend ReadOnly Grid As New FillGrid
        Friend ReadOnly FindBox As New TextBox With {.Dock = DockStyle.Top, .Visible = False}
        Private _dataSource As Object
        Private _list As IBindingList
        Private _checking As Boolean
        Private _mainView As BaseView
        Private _initializing As Boolean

        Public Sub New()
            With Grid
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = True
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .RowHeadersWidth = 24
                .BackgroundColor = SystemColors.Window
            End With
            Controls.Add(Grid)
            Controls.Add(FindBox)
            AddHandler Grid.CellFormatting, AddressOf OnCellFormatting
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler Grid.Click, Sub(s, e) OnClick(e)
            AddHandler Grid.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler Grid.MouseClick, Sub(s, e) OnMouseClick(e)
            AddHandler Grid.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler Grid.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler FindBox.KeyDown, AddressOf OnFindKeyDown
            ' Typing in the find box only moves the current cell to the next row whose shown text
            ' contains the typed text, and every row stays shown. The DevExpress find panel, by
            ' default, filters the view down to the matching rows.
            AddHandler FindBox.TextChanged, Sub() FindNext(False)
        End Sub

        <AttributeProvider(GetType(IListSource))>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                If _list IsNot Nothing Then RemoveHandler _list.ListChanged, AddressOf OnListChanged
                _dataSource = value
                LayoutGrid()
                _list = TryCast(If(value Is Nothing, Nothing, ListBindingHelper.GetList(value)), IBindingList)
                If _list IsNot Nothing Then AddHandler _list.ListChanged, AddressOf OnListChanged
            End Set
        End Property

        ''' <summary>
        ''' Mono's DataGridView keeps rows its list no longer holds (after a filter, or a second ItemAdded
        ''' as a new row is committed); so once a change of the list is handled, a grid whose rows are
        ''' not the list's is bound anew.
        ''' </summary>
        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            If _checking OrElse Not IsHandleCreated Then Return
            _checking = True
            BeginInvoke(Sub()
                            _checking = False
                            If _list Is Nothing OrElse Grid.Rows.Count = _list.Count Then Return
                            Grid.DataSource = Nothing
                            Grid.DataSource = _dataSource
                        End Sub)
        End Sub

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                _mainView = value
                If value IsNot Nothing AndAlso value.GridControl IsNot Me Then value.GridControl = Me
                LayoutGrid()
            End Set
        End Property

        Public ReadOnly Property ViewCollection As New ViewRepositoryCollection
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public Property MenuManager As DevExpress.Utils.Menu.IDXMenuManager
        Public Property AllowRestoreSelectionAndFocusedRow As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default

        Public ReadOnly Property IsPrintingAvailable As Boolean
            Get
                ' This is always True here. DevExpress reports whether its printing library is
                ' available.
                Return True
            End Get
        End Property

        Public Sub ShowPrintPreview()
            ' This shows the grid's shown columns and rows as plain aligned text through
            ' TextOutput. It does not give the DevExpress print preview of the rendered grid.
            DevExpress.XtraPrinting.TextOutput.ShowPreview(If(Name = "", "Grid", Name), CType(Me, DevExpress.XtraPrinting.IPrintable).GetPrintText())
        End Sub

        ''' <summary>Rebuilds the columns from the main view and binds the rows.</summary>
        Friend Sub LayoutGrid()
            If _initializing Then Return
            Dim view = TryCast(_mainView, DevExpress.XtraGrid.Views.Grid.GridView)
            Grid.Columns.Clear()
            Grid.ReadOnly = view IsNot Nothing AndAlso Not view.OptionsBehavior.Editable
            If view Is Nothing OrElse view.Columns.Count = 0 Then
                ' Without columns every field shows.
                Grid.AutoGenerateColumns = True
                Grid.DataSource = Nothing
                Grid.DataSource = _dataSource
            Else
                Grid.AutoGenerateColumns = False
                If Grid.DataSource IsNot _dataSource Then Grid.DataSource = _dataSource
                Dim props = If(_dataSource Is Nothing, Nothing, ListBindingHelper.GetListItemProperties(_dataSource))
                For Each col In view.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
                    Dim p = If(props Is Nothing, Nothing, props.Find(col.FieldName, True))
                    Dim dgc As DataGridViewColumn
                    If p IsNot Nothing AndAlso p.PropertyType Is GetType(Boolean) AndAlso col.ColumnEdit Is Nothing Then
                        dgc = New DataGridViewCheckBoxColumn
                    Else
                        dgc = New DataGridViewTextBoxColumn
                    End If
                    dgc.DataPropertyName = col.FieldName
                    dgc.Name = col.FieldName
                    dgc.HeaderText = col.GetCaption()
                    ' As the view's columns fit its width (ColumnAutoWidth), each takes its share by its width.
                    dgc.FillWeight = If(col.Width > 0, col.Width, 75)
                    dgc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    ' A column with a ColumnEdit is made read-only, and its repository item only
                    ' formats the shown text. In DevExpress, the repository item is the in-place
                    ' editor that the cell is edited with.
                    dgc.ReadOnly = Not col.OptionsColumn.AllowEdit OrElse col.ColumnEdit IsNot Nothing
                    dgc.Tag = col
                    Grid.Columns.Add(dgc)
                Next
            End If
            FindBox.Visible = view IsNot Nothing AndAlso view.IsFindPanelVisible
        End Sub

        ''' <summary>Shows a cell through its column's editor or display format.</summary>
        Private Sub OnCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.ColumnIndex < 0 Then Return
            Dim col = TryCast(Grid.Columns(e.ColumnIndex).Tag, GridColumn)
            If col Is Nothing OrElse TypeOf Grid.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Return
            If col.ColumnEdit IsNot Nothing Then
                e.Value = col.ColumnEdit.GetDisplayText(e.Value)
                e.FormattingApplied = True
            ElseIf col.DisplayFormat.FormatString <> "" Then
                e.Value = col.DisplayFormat.GetDisplayText(e.Value)
                e.FormattingApplied = True
            End If
        End Sub

        ''' <summary>The value of a field in a row (row handle = row index in the grid).</summary>
        Friend Function GetRowValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            If rowHandle < 0 OrElse rowHandle >= Grid.Rows.Count Then Return Nothing
            Dim item = Grid.Rows(rowHandle).DataBoundItem
            If item Is Nothing Then Return Nothing
            Dim p = TypeDescriptor.GetProperties(item).Find(fieldName, True)
            Return If(p Is Nothing, Nothing, p.GetValue(item))
        End Function

        Private Sub OnFindKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                FindNext(True)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Escape Then
                FindBox.Text = ""
            End If
        End Sub

        ''' <summary>Focuses the next row (or, while typing, the first from the current one) showing the find text.</summary>
        Private Sub FindNext(ByVal pastCurrent As Boolean)
            Dim what = FindBox.Text.Trim()
            If what = "" OrElse Grid.Rows.Count = 0 OrElse Grid.Columns.Count = 0 Then Return
            Dim start = If(Grid.CurrentCell Is Nothing, 0, Grid.CurrentCell.RowIndex + If(pastCurrent, 1, 0))
            For n = 0 To Grid.Rows.Count - 1
                Dim i = (start + n) Mod Grid.Rows.Count
                For Each c As DataGridViewCell In Grid.Rows(i).Cells
                    Dim shown = Convert.ToString(c.FormattedValue)
                    If shown.IndexOf(what, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                        Grid.CurrentCell = Grid.Rows(i).Cells(c.ColumnIndex)
                        Return
                    End If
                Next
            Next
        End Sub

        ''' <summary>The shown columns and rows as aligned text.</summary>
        Private Function GetPrintText() As String Implements DevExpress.XtraPrinting.IPrintable.GetPrintText
            Dim cols = Grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim table As New List(Of String())
            table.Add(cols.Select(Function(c) c.HeaderText).ToArray())
            For Each r As DataGridViewRow In Grid.Rows
                table.Add(cols.Select(Function(c) Convert.ToString(r.Cells(c.Index).FormattedValue).Replace(vbCrLf, " ").Replace(vbLf, " ")).ToArray())
            Next
            Dim widths = Enumerable.Range(0, cols.Count).Select(Function(i) Math.Min(40, table.Max(Function(r) r(i).Length))).ToArray()
            Dim sb As New StringBuilder
            For Each r In table
                For i = 0 To cols.Count - 1
                    Dim cell = r(i)
                    If cell.Length > widths(i) Then cell = cell.Substring(0, widths(i))
                    sb.Append(cell.PadRight(widths(i))).Append("  ")
                Next
                sb.AppendLine()
            Next
            Return sb.ToString()
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            LayoutGrid()
        End Sub
    End Class

    ''' <summary>
    ''' The grid's rows, whose columns fill its width by their weights. Mono's DataGridView keeps a
    ''' column's weight when the user resizes it, and so undoes the resize; here the resized column
    ''' keeps its new width and the others share the rest by their widths.
    ''' </summary>
    Friend Class FillGrid
        Inherits DataGridView

        Private _byUser As Boolean

        ''' <summary>Mono gives no focus to a click on the control its container still holds as active, as after a switch of views.</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not Focused Then Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _byUser = True
            MyBase.OnMouseUp(e)
            _byUser = False
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
            If _byUser AndAlso e.Column.InheritedAutoSizeMode = DataGridViewAutoSizeColumnMode.Fill Then
                _byUser = False
                Dim others = Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible AndAlso c IsNot e.Column).ToList()
                Dim widths = others.Select(Function(c) c.Width).ToList()
                Dim rest = widths.Sum()
                If rest > 0 Then
                    Dim share = (rest + e.Column.FillWeight * rest / others.Sum(Function(c) c.FillWeight) - e.Column.Width) / rest
                    e.Column.FillWeight = e.Column.Width
                    For i = 0 To others.Count - 1
                        others(i).FillWeight = CSng(Math.Max(1, widths(i) * share))
                    Next
                End If
            End If
            MyBase.OnColumnWidthChanged(e)
        End Sub
    End Class

    Public Class ViewRepositoryCollection
        Inherits Collection(Of BaseView)

        Public Sub AddRange(ByVal views As BaseView())
            For Each v In views
                Add(v)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>A way of showing a grid's data.</summary>
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _grid As GridControl
        Protected Initializing As Boolean

        Public Property Name As String = ""

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                _grid = value
                If value IsNot Nothing AndAlso value.MainView Is Nothing Then value.MainView = Me
                Relayout()
            End Set
        End Property

        ''' <summary>Asks the grid to show this view's settings again.</summary>
        Protected Sub Relayout()
            If Not Initializing AndAlso _grid IsNot Nothing AndAlso _grid.MainView Is Me Then _grid.LayoutGrid()
        End Sub

        Public MustOverride Sub SaveLayoutToRegistry(ByVal path As String)
        Public MustOverride Sub RestoreLayoutFromRegistry(ByVal path As String)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = False
            Relayout()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Friend Event Changed As EventHandler
        Private _allowEdit As Boolean = True

        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ShowInCustomizationForm As Boolean = True
    End Class

    ''' <summary>A column of a view; a change of what it shows lays the grid out again.</summary>
    Public Class GridColumn
        Private _fieldName As String = ""
        Private _caption As String = ""
        Private _visible As Boolean
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75
        Private _columnEdit As RepositoryItem

        Friend Event Changed As EventHandler

        Public Sub New()
            AddHandler OptionsColumn.Changed, Sub() OnChanged()
        End Sub

        Public Property Name As String = ""
        Public Property ImageAlignment As StringAlignment = StringAlignment.Near
        Public Property ImageIndex As Integer = -1
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property DisplayFormat As New DevExpress.Utils.FormatInfo

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
                OnChanged()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                OnChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                OnChanged()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                ' Visible and VisibleIndex are kept apart here, so a non-negative index does not
                ' show a hidden column. In DevExpress, setting VisibleIndex to -1 hides the
                ' column, and a non-negative value shows it.
                _visibleIndex = value
                OnChanged()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                OnChanged()
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(value As RepositoryItem)
                _columnEdit = value
                OnChanged()
            End Set
        End Property

        Private Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The caption, or the field name split into words when no caption is set.</summary>
        Friend Function GetCaption() As String
            If Caption <> "" Then Return Caption
            Return System.Text.RegularExpressions.Regex.Replace(FieldName, "(?<=[a-z])(?=[A-Z])", " ")
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Friend Event Changed As EventHandler

        Public Sub AddRange(ByVal columns As GridColumn())
            For Each c In columns
                MyBase.Add(c)
            Next
        End Sub

        ''' <summary>The column with that field name, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            AddHandler item.Changed, AddressOf OnColumnChanged
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            RemoveHandler Me(index).Changed, AddressOf OnColumnChanged
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                RemoveHandler c.Changed, AddressOf OnColumnChanged
            Next
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub OnColumnChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        None
        CellFocus
        RowFocus
        RowFullFocus
    End Enum

    ''' <summary>
    ''' GridOptionsView, GridOptionsCustomization, GridOptionsNavigation and GridOptionsDetail only
    ''' hold their values, and LayoutGrid reads none of them. So the grid gets no group panel,
    ''' auto-filter row, grouping or detail views from them, as a DevExpress grid would.
    ''' </summary>
    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowDetailButtons As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowGroup As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class GridOptionsBehavior
        Friend Event Changed As EventHandler
        Private _editable As Boolean = True

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class GridOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
    End Class

    Public Class GridOptionsDetail
        Public Property ShowDetailTabs As Boolean = True
        Public Property EnableMasterViewMode As Boolean = True
    End Class

    ''' <summary>Rows and columns: which columns show, in which order and width.</summary>
    Public Class GridView
        Inherits BaseView

        Private _findVisible As Boolean

        Public Sub New()
            AddHandler Columns.Changed, Sub() Relayout()
            AddHandler OptionsBehavior.Changed, Sub() Relayout()
        End Sub

        Public ReadOnly Property Columns As New GridColumnCollection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus
        ''' <summary>An ImageList or ImageCollection.</summary>
        Public Property Images As Object

        Public ReadOnly Property IsFindPanelVisible As Boolean
            Get
                Return _findVisible
            End Get
        End Property

        Public Sub ShowFindPanel()
            _findVisible = True
            If GridControl IsNot Nothing Then
                GridControl.FindBox.Visible = True
                GridControl.FindBox.Focus()
            End If
        End Sub

        Public Sub HideFindPanel()
            _findVisible = False
            If GridControl IsNot Nothing Then
                GridControl.FindBox.Text = ""
                GridControl.FindBox.Visible = False
            End If
        End Sub

        ''' <summary>The first row from startRowHandle on whose column value equals value, or Integer.MinValue.</summary>
        Public Function LocateByValue(ByVal startRowHandle As Integer, ByVal column As GridColumn, ByVal value As Object) As Integer
            If GridControl Is Nothing OrElse column Is Nothing Then Return GridControl.InvalidRowHandle
            For i = Math.Max(0, startRowHandle) To GridControl.Grid.Rows.Count - 1
                Dim v = GridControl.GetRowValue(i, column.FieldName)
                If Object.Equals(v, value) OrElse (v IsNot Nothing AndAlso value IsNot Nothing AndAlso v.ToString() = value.ToString()) Then Return i
            Next
            Return GridControl.InvalidRowHandle
        End Function

        ''' <summary>Scrolls the row into sight.</summary>
        Public Sub MakeRowVisible(ByVal rowHandle As Integer, ByVal invalidate As Boolean)
            If GridControl Is Nothing Then Return
            Dim g = GridControl.Grid
            If rowHandle < 0 OrElse rowHandle >= g.Rows.Count OrElse Not g.Rows(rowHandle).Visible Then Return
            Dim first = g.FirstDisplayedScrollingRowIndex
            Dim shown = g.DisplayedRowCount(False)
            If first < 0 OrElse rowHandle < first OrElse rowHandle >= first + shown Then g.FirstDisplayedScrollingRowIndex = rowHandle
        End Sub

        ''' <summary>Takes the order and widths the user gave the grid's columns.</summary>
        Private Sub TakeGridLayout()
            If GridControl Is Nothing OrElse GridControl.MainView IsNot Me Then Return
            Dim shown = GridControl.Grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(d) TypeOf d.Tag Is GridColumn).
                Select(Function(d) Tuple.Create(CType(d.Tag, GridColumn), d.DisplayIndex, d.Width)).ToList()
            Initializing = True
            Try
                For Each t In shown
                    t.Item1.VisibleIndex = t.Item2
                    t.Item1.Width = t.Item3
                Next
            Finally
                Initializing = False
            End Try
        End Sub

        ''' <summary>Writes each column's "visible index;width" under HKEY_CURRENT_USER\path.</summary>
        Public Overrides Sub SaveLayoutToRegistry(ByVal path As String)
            ' This stores only each column's visible index and width, as one "index;width" value
            ' under the column's Name or FieldName. DevExpress saves the view's whole layout,
            ' including sorting, grouping and filters, in its own format.
            TakeGridLayout()
            Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(path)
                For Each col In Columns
                    key.SetValue(If(col.Name <> "", col.Name, col.FieldName), If(col.Visible, col.VisibleIndex, -1) & ";" & col.Width)
                Next
            End Using
        End Sub

        ''' <summary>Reads what SaveLayoutToRegistry wrote (nothing happens if the key is missing).</summary>
        Public Overrides Sub RestoreLayoutFromRegistry(ByVal path As String)
            Using key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path)
                If key Is Nothing Then Return
                For Each col In Columns
                    Dim v = TryCast(key.GetValue(If(col.Name <> "", col.Name, col.FieldName)), String)
                    If v Is Nothing Then Continue For
                    Dim parts = v.Split(";"c)
                    Dim index, width As Integer
                    If parts.Length <> 2 OrElse Not Integer.TryParse(parts(0), index) OrElse Not Integer.TryParse(parts(1), width) Then Continue For
                    col.Visible = index >= 0
                    col.VisibleIndex = index
                    col.Width = width
                Next
            End Using
            Relayout()
        End Sub
    End Class

End Namespace
