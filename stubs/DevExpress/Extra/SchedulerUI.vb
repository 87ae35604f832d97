' Stands in for DevExpress.XtraScheduler.UI of the DevExpress WinForms suite: the ready-made scheduler ribbon pages, groups
' and items. The items are bar items with their usual captions; those that switch the view, move it or print act on the
' scheduler of the bar controller that holds them.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon

Namespace DevExpress.XtraScheduler.UI

    ''' <summary>Links bar items to the scheduler they act on.</summary>
    Public Class SchedulerBarController
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
            BarItems = New SchedulerBarItemCollection(Me)
        End Sub

        Public ReadOnly Property BarItems As SchedulerBarItemCollection
        Public Property Control As SchedulerControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SchedulerBarItemCollection
        Inherits Collection(Of BarItem)

        Private ReadOnly _controller As SchedulerBarController

        Friend Sub New(ByVal controller As SchedulerBarController)
            _controller = controller
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            item.CommandTarget = _controller
        End Sub
    End Class

    ''' <summary>A scheduler command as a ribbon button; Execute does its work on the controller's scheduler.</summary>
    Public Class SchedulerCommandBarButtonItem
        Inherits BarButtonItem

        Protected Sub New(ByVal caption As String)
            Me.Caption = caption
        End Sub

        Protected ReadOnly Property Scheduler As SchedulerControl
            Get
                Dim c = TryCast(CommandTarget, SchedulerBarController)
                If c Is Nothing OrElse c.Control Is Nothing OrElse c.Control.IsDisposed Then Return Nothing
                Return c.Control
            End Get
        End Property

        Protected Overrides Sub OnItemClick(e As ItemClickEventArgs)
            If Scheduler IsNot Nothing Then Execute(Scheduler)
        End Sub

        ''' <summary>
        ''' Execute does nothing here, so in this stub clicking any item below that does not
        ''' override it does nothing: zoom, time scales, captions, compress weekend, working hours,
        ''' auto height, snap to cells and both new appointment items. In DevExpress these items
        ''' carry out their commands on the scheduler.
        ''' </summary>
        Protected Overridable Sub Execute(ByVal scheduler As SchedulerControl)
        End Sub
    End Class

    Public Class SwitchViewItem
        Inherits SchedulerCommandBarButtonItem

        Private ReadOnly _view As SchedulerViewType

        Protected Sub New(ByVal caption As String, ByVal view As SchedulerViewType)
            MyBase.New(caption)
            _view = view
        End Sub

        Protected Overrides Sub Execute(scheduler As SchedulerControl)
            scheduler.ActiveViewType = _view
        End Sub
    End Class

    Public Class SwitchToDayViewItem
        Inherits SwitchViewItem
        Public Sub New()
            MyBase.New("Day", SchedulerViewType.Day)
        End Sub
    End Class

    Public Class SwitchToWorkWeekViewItem
        Inherits SwitchViewItem
        Public Sub New()
            MyBase.New("Work Week", SchedulerViewType.WorkWeek)
        End Sub
    End Class

    Public Class SwitchToWeekViewItem
        Inherits SwitchViewItem
        Public Sub New()
            MyBase.New("Week", SchedulerViewType.Week)
        End Sub
    End Class

    Public Class SwitchToMonthViewItem
        Inherits SwitchViewItem
        Public Sub New()
            MyBase.New("Month", SchedulerViewType.Month)
        End Sub
    End Class

    Public Class SwitchToTimelineViewItem
        Inherits SwitchViewItem
        Public Sub New()
            MyBase.New("Timeline", SchedulerViewType.Timeline)
        End Sub
    End Class

    Public Class SwitchToGanttViewItem
        Inherits SwitchViewItem
        Public Sub New()
            MyBase.New("Gantt", SchedulerViewType.Gantt)
        End Sub
    End Class

    Public Class GotoTodayItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Today")
        End Sub

        Protected Overrides Sub Execute(scheduler As SchedulerControl)
            scheduler.GoToToday()
        End Sub
    End Class

    ''' <summary>Moves the scheduler back by the days its view shows.</summary>
    Public Class NavigateViewBackwardItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Backward")
        End Sub

        Protected Overrides Sub Execute(scheduler As SchedulerControl)
            Dim span = scheduler.VisibleInterval().Duration
            scheduler.Start = scheduler.Start.Subtract(If(scheduler.ActiveViewType = SchedulerViewType.WorkWeek, TimeSpan.FromDays(7), span))
        End Sub
    End Class

    ''' <summary>Moves the scheduler on by the days its view shows.</summary>
    Public Class NavigateViewForwardItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Forward")
        End Sub

        Protected Overrides Sub Execute(scheduler As SchedulerControl)
            Dim span = scheduler.VisibleInterval().Duration
            scheduler.Start = scheduler.Start.Add(If(scheduler.ActiveViewType = SchedulerViewType.WorkWeek, TimeSpan.FromDays(7), span))
        End Sub
    End Class

    Public Class ViewZoomInItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Zoom In")
        End Sub
    End Class

    Public Class ViewZoomOutItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Zoom Out")
        End Sub
    End Class

    Public Class SwitchTimeScalesItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Time Scales")
        End Sub
    End Class

    Public Class SwitchTimeScalesCaptionItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Time Scale Captions")
        End Sub
    End Class

    Public Class SwitchCompressWeekendItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Compress Weekend")
        End Sub
    End Class

    Public Class SwitchShowWorkTimeOnlyItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Working Hours")
        End Sub
    End Class

    Public Class SwitchCellsAutoHeightItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Cell Auto Height")
        End Sub
    End Class

    Public Class ChangeSnapToCellsUIItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Snap to Cells")
        End Sub
    End Class

    Public Class NewAppointmentItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("New Appointment")
        End Sub
    End Class

    Public Class NewRecurringAppointmentItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("New Recurring Appointment")
        End Sub
    End Class

    Public Class PrintPreviewItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Print Preview")
        End Sub

        Protected Overrides Sub Execute(scheduler As SchedulerControl)
            scheduler.ShowPrintPreview()
        End Sub
    End Class

    Public Class PrintItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Quick Print")
        End Sub

        Protected Overrides Sub Execute(scheduler As SchedulerControl)
            scheduler.Print()
        End Sub
    End Class

    Public Class PrintPageSetupItem
        Inherits SchedulerCommandBarButtonItem
        Public Sub New()
            MyBase.New("Print Options")
        End Sub

        Protected Overrides Sub Execute(scheduler As SchedulerControl)
            scheduler.ShowPrintOptionsForm()
        End Sub
    End Class

    ''' <summary>The width of the timeline cells, in an editor on the ribbon.</summary>
    Public Class ChangeScaleWidthItem
        Inherits BarEditItem

        ''' <summary>
        ''' Editing the value changes nothing in this stub, unlike DevExpress, where this item
        ''' changes the width of the timeline's cells.
        ''' </summary>
        Public Sub New()
            Caption = "Scale Width"
        End Sub

        Public Property UseCommandCaption As Boolean
    End Class

    Public Class HomeRibbonPage
        Inherits RibbonPage
        Public Sub New()
            MyBase.New("Home")
        End Sub
    End Class

    Public Class ViewRibbonPage
        Inherits RibbonPage
        Public Sub New()
            MyBase.New("View")
        End Sub
    End Class

    Public Class NavigatorRibbonPageGroup
        Inherits RibbonPageGroup
        Public Sub New()
            MyBase.New("Navigate")
        End Sub
    End Class

    Public Class ArrangeRibbonPageGroup
        Inherits RibbonPageGroup
        Public Sub New()
            MyBase.New("Arrange")
        End Sub
    End Class

    Public Class ActiveViewRibbonPageGroup
        Inherits RibbonPageGroup
        Public Sub New()
            MyBase.New("Active View")
        End Sub
    End Class

    Public Class TimeScaleRibbonPageGroup
        Inherits RibbonPageGroup
        Public Sub New()
            MyBase.New("Time Scale")
        End Sub
    End Class

    Public Class LayoutRibbonPageGroup
        Inherits RibbonPageGroup
        Public Sub New()
            MyBase.New("Layout")
        End Sub
    End Class

End Namespace
