' Stands in for DevExpress.XtraScheduler of the DevExpress WinForms suite: the storage keeps the appointments the code
' creates, and the scheduler lists those that fall in its visible interval (start, end, subject), raises its mouse events
' from that list and prints it (a printing error, such as no printer installed, is shown and the program goes on); the
' date navigator is a month calendar that moves the scheduler.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Drawing.Printing

Namespace DevExpress.XtraScheduler

    Public Enum AppointmentType
        Normal
        Pattern
        Occurrence
        ChangedOccurrence
        DeletedOccurrence
    End Enum

    Public Enum SchedulerViewType
        Day
        Week
        Month
        Timeline
        WorkWeek
        Gantt
    End Enum

    Public Enum UsedAppointmentType
        None
        Recurring
        NonRecurring
        All
        Custom
    End Enum

    Public Enum AppointmentConflictsMode
        Allowed
        Forbidden
        Custom
    End Enum

    Public Enum AllowDisplayAppointmentForm
        Auto
        Always
        Never
    End Enum

    ''' <summary>Extra values kept with an appointment, by name.</summary>
    Public Class CustomFieldCollection
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public Property Item(ByVal name As String) As Object
            Get
                Dim v As Object = Nothing
                _values.TryGetValue(name, v)
                Return v
            End Get
            Set(value As Object)
                _values(name) = value
            End Set
        End Property
    End Class

    Public Class Appointment
        Friend Sub New(ByVal type As AppointmentType)
            Me.Type = type
        End Sub

        Public ReadOnly Property Type As AppointmentType
        Public Property Start As Date
        Public Property [End] As Date
        Public Property Subject As String = ""
        Public Property Description As String = ""
        Public Property LabelId As Integer
        Public Property PercentComplete As Integer
        Public ReadOnly Property CustomFields As New CustomFieldCollection

        Public Overrides Function ToString() As String
            Return Format(Start, "g") & " - " & Format([End], "g") & "  " & Subject
        End Function
    End Class

    Public Class AppointmentBaseCollection
        Inherits Collection(Of Appointment)
    End Class

    Public Class AppointmentCollection
        Inherits AppointmentBaseCollection
    End Class

    ''' <summary>The appointments of a storage; adding or clearing tells the schedulers that show them.</summary>
    Public Class AppointmentStorage
        ''' <summary>
        ''' Only Add and Clear raise this. Adding to or removing from Items directly tells no
        ''' scheduler, so its list goes stale, whereas the DevExpress storage reports changes to its
        ''' items too.
        ''' </summary>
        Friend Event Changed As EventHandler

        Public ReadOnly Property Items As New AppointmentCollection

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function Add(ByVal apt As Appointment) As Integer
            Items.Add(apt)
            RaiseEvent Changed(Me, EventArgs.Empty)
            Return Items.Count - 1
        End Function

        Public Sub Clear()
            Items.Clear()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class SchedulerStorage
        Inherits Component
        Implements ISupportInitialize

        Friend Event Changed As EventHandler

        Public Sub New()
            AddHandler Appointments.Changed, Sub(s, e) RaiseEvent Changed(Me, e)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Appointments As New AppointmentStorage

        Public Function CreateAppointment(ByVal type As AppointmentType) As Appointment
            Return New Appointment(type)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TimeInterval
        Public Sub New(ByVal start As Date, ByVal [end] As Date)
            Me.Start = start
            Me.End = [end]
        End Sub

        Public ReadOnly Property Start As Date
        Public ReadOnly Property [End] As Date

        Public ReadOnly Property Duration As TimeSpan
            Get
                Return [End] - Start
            End Get
        End Property
    End Class

    ''' <summary>The time zone a time ruler shows.</summary>
    Public Class TimeRulerTimeZone
        Public Property DaylightBias As TimeSpan
        Public Property DaylightDate As Date
        Public Property DaylightZoneName As String = ""
        Public Property DisplayName As String = ""
        Public Property StandardDate As Date
        Public Property StandardZoneName As String = ""
        Public Property UtcOffset As TimeSpan
    End Class

    Public Class TimeRuler
        Public ReadOnly Property TimeZone As New TimeRulerTimeZone
        Public Property UseClientTimeZone As Boolean = True
    End Class

    Public Class TimeRulerCollection
        Inherits Collection(Of TimeRuler)
    End Class

    Public Class SchedulerViewBase
        Friend Sub New(ByVal control As SchedulerControl)
            ViewInfo = New Drawing.SchedulerViewInfoBase(control)
        End Sub

        Public ReadOnly Property ViewInfo As Drawing.SchedulerViewInfoBase
    End Class

    Public Class DayView
        Inherits SchedulerViewBase

        Friend Sub New(ByVal control As SchedulerControl)
            MyBase.New(control)
        End Sub

        ''' <summary>
        ''' Kept only: the list draws no time ruler, so these time zones show nowhere, unlike the
        ''' DevExpress day views.
        ''' </summary>
        Public ReadOnly Property TimeRulers As New TimeRulerCollection
    End Class

    Public Class WorkWeekView
        Inherits DayView

        Friend Sub New(ByVal control As SchedulerControl)
            MyBase.New(control)
        End Sub
    End Class

    Public Class SchedulerViewRepository
        Friend Sub New(ByVal control As SchedulerControl)
            DayView = New DayView(control)
            WorkWeekView = New WorkWeekView(control)
            OtherView = New SchedulerViewBase(control)
        End Sub

        Public ReadOnly Property DayView As DayView
        Public ReadOnly Property WorkWeekView As WorkWeekView

        ''' <summary>Stands for the week, month, timeline and gantt views, which have no settings of their own here.</summary>
        Friend ReadOnly Property OtherView As SchedulerViewBase
    End Class

    ''' <summary>
    ''' Of these settings only AllowAppointmentMultiSelect takes effect here. The list offers no
    ''' create, edit, drag, resize, copy or delete for the others to allow or forbid, while
    ''' DevExpress enforces them all.
    ''' </summary>
    Public Class SchedulerOptionsCustomization
        Public Property AllowAppointmentConflicts As AppointmentConflictsMode = AppointmentConflictsMode.Allowed
        Public Property AllowAppointmentCopy As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentCreate As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentDelete As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentDrag As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentDragBetweenResources As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentEdit As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentMultiSelect As Boolean = True
        Public Property AllowAppointmentResize As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowDisplayAppointmentForm As AllowDisplayAppointmentForm = AllowDisplayAppointmentForm.Auto
        Public Property AllowInplaceEditor As UsedAppointmentType = UsedAppointmentType.All
    End Class

    ''' <summary>Lists the appointments of its storage that fall in the visible interval, which follows Start and the view type.</summary>
    Public Class SchedulerControl
        Inherits Control
        Implements ISupportInitialize, DevExpress.XtraPrinting.IPrintable

        Private ReadOnly _title As New Label With {.Dock = DockStyle.Top, .Height = 22, .TextAlign = ContentAlignment.MiddleLeft}
        ''' <summary>
        ''' Appointments are rows of this list, not blocks on a time grid as in the DevExpress
        ''' views, so the day, week and month views differ only in the interval they cover.
        ''' </summary>
        Private ReadOnly _list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
        Private _storage As SchedulerStorage
        Private _viewType As SchedulerViewType = SchedulerViewType.Day
        Private _start As Date = Today
        Private _initializing As Boolean
        Private _refreshPending As Boolean
        Private _selectedInterval As TimeInterval
        Private _printLines As List(Of String)
        Private _printIndex As Integer

        Public Event ActiveViewChanged As EventHandler

        Public Sub New()
            Views = New SchedulerViewRepository(Me)
            _list.Columns.Add("Start", 130)
            _list.Columns.Add("End", 130)
            _list.Columns.Add("Subject", 420)
            Controls.Add(_list)
            Controls.Add(_title)
            AddHandler _list.SelectedIndexChanged, AddressOf ListSelectionChanged
            AddHandler _list.MouseUp, Sub(s, e) OnMouseClick(ToOwn(e))
            AddHandler _list.MouseDoubleClick, Sub(s, e) OnMouseDoubleClick(ToOwn(e))
            Storage = New SchedulerStorage
            RefreshList()
        End Sub

        Public Property MenuManager As DevExpress.Utils.Menu.IDXMenuManager
        Public ReadOnly Property OptionsCustomization As New SchedulerOptionsCustomization
        Public ReadOnly Property SelectedAppointments As New AppointmentBaseCollection
        Public ReadOnly Property Views As SchedulerViewRepository

        ''' <summary>
        ''' Always True here. DevExpress answers whether the control can actually be printed.
        ''' </summary>
        Public ReadOnly Property IsPrintingAvailable As Boolean
            Get
                Return True
            End Get
        End Property

        Public Property Storage As SchedulerStorage
            Get
                Return _storage
            End Get
            Set(value As SchedulerStorage)
                If _storage IsNot Nothing Then RemoveHandler _storage.Changed, AddressOf StorageChanged
                _storage = value
                If _storage IsNot Nothing Then AddHandler _storage.Changed, AddressOf StorageChanged
                RefreshLater()
            End Set
        End Property

        ''' <summary>The first day shown.</summary>
        Public Property Start As Date
            Get
                Return _start
            End Get
            Set(value As Date)
                _start = value
                _selectedInterval = Nothing
                RefreshList()
            End Set
        End Property

        Public Property ActiveViewType As SchedulerViewType
            Get
                Return _viewType
            End Get
            Set(value As SchedulerViewType)
                If value = _viewType Then Return
                _viewType = value
                RefreshList()
                If Not _initializing Then RaiseEvent ActiveViewChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property ActiveView As SchedulerViewBase
            Get
                Select Case _viewType
                    Case SchedulerViewType.Day
                        Return Views.DayView
                    Case SchedulerViewType.WorkWeek
                        Return Views.WorkWeekView
                    Case Else
                        Return Views.OtherView
                End Select
            End Get
        End Property

        ''' <summary>The selected appointment's time, or else the first day shown.</summary>
        Public ReadOnly Property SelectedInterval As TimeInterval
            Get
                If _selectedInterval IsNot Nothing Then Return _selectedInterval
                Return New TimeInterval(_start.Date, _start.Date.AddDays(1))
            End Get
        End Property

        Public Sub GoToToday()
            Start = Today
        End Sub

        ''' <summary>The days shown by the active view.</summary>
        Friend Function VisibleInterval() As TimeInterval
            Dim d = _start.Date
            Select Case _viewType
                Case SchedulerViewType.Day
                    Return New TimeInterval(d, d.AddDays(1))
                Case SchedulerViewType.WorkWeek
                    Dim monday = d.AddDays(-((CInt(d.DayOfWeek) + 6) Mod 7))
                    Return New TimeInterval(monday, monday.AddDays(5))
                Case SchedulerViewType.Week
                    Dim first = d.AddDays(-((CInt(d.DayOfWeek) - CInt(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek) + 7) Mod 7))
                    Return New TimeInterval(first, first.AddDays(7))
                Case SchedulerViewType.Month
                    Dim first = New Date(d.Year, d.Month, 1)
                    Return New TimeInterval(first, first.AddMonths(1))
                Case Else
                    ' Timeline and Gantt both cover fourteen days from Start here, while
                    ' DevExpress sizes them by their time scales.
                    Return New TimeInterval(d, d.AddDays(14))
            End Select
        End Function

        ''' <summary>The appointments of the visible interval, by start.</summary>
        Friend Function VisibleAppointments() As List(Of Appointment)
            Dim vis = VisibleInterval()
            If _storage Is Nothing Then Return New List(Of Appointment)
            ' Stored appointments are listed as they are. A Pattern appointment is not expanded
            ' into occurrences as in DevExpress, and its label and progress are never shown.
            Return _storage.Appointments.Items.Where(Function(a) a.Start < vis.End AndAlso (a.End > vis.Start OrElse a.Start >= vis.Start)).OrderBy(Function(a) a.Start).ToList()
        End Function

        Private Sub StorageChanged(ByVal sender As Object, ByVal e As EventArgs)
            RefreshLater()
        End Sub

        ''' <summary>Refreshes the list once the current run of changes (e.g. a whole load) is done.</summary>
        Private Sub RefreshLater()
            If IsHandleCreated AndAlso Not IsDisposed Then
                If _refreshPending Then Return
                _refreshPending = True
                BeginInvoke(New MethodInvoker(Sub()
                                                  _refreshPending = False
                                                  RefreshList()
                                              End Sub))
            Else
                RefreshList()
            End If
        End Sub

        Private Sub RefreshList()
            If IsDisposed Then Return
            Dim vis = VisibleInterval()
            Dim apts = VisibleAppointments()
            _title.Text = String.Format("{0}: {1:d} - {2:d}   ({3} appointments)", _viewType, vis.Start, vis.End.AddDays(-1), apts.Count)
            _list.BeginUpdate()
            _list.Items.Clear()
            For Each a In apts
                Dim li As New ListViewItem(New String() {Format(a.Start, "g"), Format(a.End, "g"), a.Subject}) With {.Tag = a}
                _list.Items.Add(li)
            Next
            _list.EndUpdate()
            _list.MultiSelect = OptionsCustomization.AllowAppointmentMultiSelect
            ListSelectionChanged(Nothing, EventArgs.Empty)
        End Sub

        Private Sub ListSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
            SelectedAppointments.Clear()
            For Each li As ListViewItem In _list.SelectedItems
                SelectedAppointments.Add(DirectCast(li.Tag, Appointment))
            Next
            If SelectedAppointments.Count > 0 Then
                _selectedInterval = New TimeInterval(SelectedAppointments(0).Start, SelectedAppointments(0).End)
            Else
                _selectedInterval = Nothing
            End If
        End Sub

        ''' <summary>A mouse event of the list, in this control's coordinates.</summary>
        Private Function ToOwn(ByVal e As MouseEventArgs) As MouseEventArgs
            Return New MouseEventArgs(e.Button, e.Clicks, e.X + _list.Left, e.Y + _list.Top, e.Delta)
        End Function

        ''' <summary>True when the point (in this control's coordinates) is on a listed appointment.</summary>
        Friend Function HitAppointment(ByVal pt As Point) As Boolean
            Return _list.GetItemAt(pt.X - _list.Left, pt.Y - _list.Top) IsNot Nothing
        End Function

        Friend Function HitList(ByVal pt As Point) As Boolean
            Return _list.Bounds.Contains(pt)
        End Function

        ''' <summary>The listed appointments as text, one a line, under the title.</summary>
        Public Function GetPrintText() As String Implements DevExpress.XtraPrinting.IPrintable.GetPrintText
            Return String.Join(vbNewLine, PrintLines())
        End Function

        Private Function PrintLines() As List(Of String)
            Dim lines As New List(Of String) From {_title.Text, ""}
            For Each a In VisibleAppointments()
                lines.Add(a.ToString())
            Next
            Return lines
        End Function

        ''' <summary>
        ''' Previews only the title and the plain text lines of the listed appointments. DevExpress
        ''' prints the calendar itself in a chosen print style.
        ''' </summary>
        Public Sub ShowPrintPreview()
            Using doc = NewPrintDocument(), dlg As New PrintPreviewDialog
                dlg.Document = doc
                dlg.ShowDialog(FindForm())
            End Using
        End Sub

        ''' <summary>Asks for the printer and prints the list.</summary>
        Public Sub ShowPrintOptionsForm()
            Using doc = NewPrintDocument(), dlg As New PrintDialog
                dlg.Document = doc
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then PrintOrReport(doc)
            End Using
        End Sub

        Friend Sub Print()
            Using doc = NewPrintDocument()
                PrintOrReport(doc)
            End Using
        End Sub

        ''' <summary>Prints, or shows why it cannot (e.g. no printer is installed) and goes on.</summary>
        Private Sub PrintOrReport(ByVal doc As PrintDocument)
            Try
                doc.Print()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Private Function NewPrintDocument() As PrintDocument
            Dim doc As New PrintDocument With {.DocumentName = Text}
            AddHandler doc.BeginPrint, Sub()
                                           _printLines = PrintLines()
                                           _printIndex = 0
                                       End Sub
            AddHandler doc.PrintPage, AddressOf PrintPage
            Return doc
        End Function

        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim y As Single = e.MarginBounds.Top
            Using f As New Font("Arial", 10)
                Dim h = f.GetHeight(e.Graphics)
                While _printIndex < _printLines.Count AndAlso y + h <= e.MarginBounds.Bottom
                    e.Graphics.DrawString(_printLines(_printIndex), f, Brushes.Black, e.MarginBounds.Left, y)
                    y += h
                    _printIndex += 1
                End While
            End Using
            e.HasMorePages = _printIndex < _printLines.Count
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            RefreshList()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _storage IsNot Nothing Then RemoveHandler _storage.Changed, AddressOf StorageChanged
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A month calendar; the date picked becomes the start of the scheduler it drives.</summary>
    Public Class DateNavigator
        Inherits MonthCalendar
        Implements ISupportInitialize

        Private _scheduler As SchedulerControl

        Public Property HotDate As Date?

        Public Property DateTime As Date
            Get
                Return SelectionStart
            End Get
            Set(value As Date)
                SetDate(value)
            End Set
        End Property

        Public Property SchedulerControl As SchedulerControl
            Get
                Return _scheduler
            End Get
            Set(value As SchedulerControl)
                _scheduler = value
                If value IsNot Nothing Then SetDate(value.Start)
            End Set
        End Property

        Protected Overrides Sub OnDateChanged(drevent As DateRangeEventArgs)
            MyBase.OnDateChanged(drevent)
            If _scheduler IsNot Nothing AndAlso Not _scheduler.IsDisposed AndAlso _scheduler.Start.Date <> drevent.Start.Date Then _scheduler.Start = drevent.Start
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraScheduler.Drawing

    Public Enum SchedulerHitTest
        None
        Cell
        AppointmentContent
    End Enum

    Public Class SchedulerHitInfo
        Friend Sub New(ByVal hitTest As SchedulerHitTest)
            Me.HitTest = hitTest
        End Sub

        Public ReadOnly Property HitTest As SchedulerHitTest
    End Class

    Public Class SchedulerViewInfoBase
        Private ReadOnly _control As SchedulerControl

        Friend Sub New(ByVal control As SchedulerControl)
            _control = control
        End Sub

        ''' <summary>What is under a point of the scheduler: a listed appointment, the list, or nothing.</summary>
        Public Function CalcHitInfo(ByVal pt As Point, ByVal layoutOnly As Boolean) As SchedulerHitInfo
            If _control.HitAppointment(pt) Then Return New SchedulerHitInfo(SchedulerHitTest.AppointmentContent)
            If _control.HitList(pt) Then Return New SchedulerHitInfo(SchedulerHitTest.Cell)
            Return New SchedulerHitInfo(SchedulerHitTest.None)
        End Function
    End Class

End Namespace
