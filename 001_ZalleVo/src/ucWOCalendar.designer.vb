<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWOCalendar
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucWOCalendar))
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Me.largeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.rpViewFilters = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.smallImages = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.bsWorkOrders = New System.Windows.Forms.BindingSource(Me.components)
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.ApplicationMenu2 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.rmPrintOptions = New DevExpress.XtraBars.BarSubItem()
        Me.rbPrintWorkOrder = New DevExpress.XtraBars.BarButtonItem()
        Me.rbPrintCalendar = New DevExpress.XtraBars.BarButtonItem()
        Me.rbPrintPreview = New DevExpress.XtraBars.BarButtonItem()
        Me.rbExportPDF = New DevExpress.XtraBars.BarButtonItem()
        Me.rmPrint_Options = New DevExpress.XtraBars.BarSubItem()
        Me.PrintPreviewItem1 = New DevExpress.XtraScheduler.UI.PrintPreviewItem()
        Me.PrintItem1 = New DevExpress.XtraScheduler.UI.PrintItem()
        Me.PrintPageSetupItem1 = New DevExpress.XtraScheduler.UI.PrintPageSetupItem()
        Me.rbExport_PDF = New DevExpress.XtraBars.BarButtonItem()
        Me.rbCloseScheduler = New DevExpress.XtraBars.BarButtonItem()
        Me.NavigateViewBackwardItem1 = New DevExpress.XtraScheduler.UI.NavigateViewBackwardItem()
        Me.NavigateViewForwardItem1 = New DevExpress.XtraScheduler.UI.NavigateViewForwardItem()
        Me.GotoTodayItem1 = New DevExpress.XtraScheduler.UI.GotoTodayItem()
        Me.ViewZoomInItem1 = New DevExpress.XtraScheduler.UI.ViewZoomInItem()
        Me.ViewZoomOutItem1 = New DevExpress.XtraScheduler.UI.ViewZoomOutItem()
        Me.SwitchToDayViewItem1 = New DevExpress.XtraScheduler.UI.SwitchToDayViewItem()
        Me.SwitchToWorkWeekViewItem1 = New DevExpress.XtraScheduler.UI.SwitchToWorkWeekViewItem()
        Me.SwitchToWeekViewItem1 = New DevExpress.XtraScheduler.UI.SwitchToWeekViewItem()
        Me.SwitchToMonthViewItem1 = New DevExpress.XtraScheduler.UI.SwitchToMonthViewItem()
        Me.SwitchToTimelineViewItem1 = New DevExpress.XtraScheduler.UI.SwitchToTimelineViewItem()
        Me.SwitchToGanttViewItem1 = New DevExpress.XtraScheduler.UI.SwitchToGanttViewItem()
        Me.SwitchTimeScalesItem1 = New DevExpress.XtraScheduler.UI.SwitchTimeScalesItem()
        Me.ChangeScaleWidthItem1 = New DevExpress.XtraScheduler.UI.ChangeScaleWidthItem()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.SwitchTimeScalesCaptionItem1 = New DevExpress.XtraScheduler.UI.SwitchTimeScalesCaptionItem()
        Me.SwitchCompressWeekendItem1 = New DevExpress.XtraScheduler.UI.SwitchCompressWeekendItem()
        Me.SwitchShowWorkTimeOnlyItem1 = New DevExpress.XtraScheduler.UI.SwitchShowWorkTimeOnlyItem()
        Me.SwitchCellsAutoHeightItem1 = New DevExpress.XtraScheduler.UI.SwitchCellsAutoHeightItem()
        Me.ChangeSnapToCellsUIItem1 = New DevExpress.XtraScheduler.UI.ChangeSnapToCellsUIItem()
        Me.rbFilter_SingleAsset = New DevExpress.XtraBars.BarButtonItem()
        Me.rbFilter_AllWorkOrders = New DevExpress.XtraBars.BarButtonItem()
        Me.rbFilter_SingleMechanic = New DevExpress.XtraBars.BarButtonItem()
        Me.rbAddWorkOrder = New DevExpress.XtraBars.BarButtonItem()
        Me.lblFilter = New DevExpress.XtraBars.BarStaticItem()
        Me.HomeRibbonPage1 = New DevExpress.XtraScheduler.UI.HomeRibbonPage()
        Me.rgAdd = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.NavigatorRibbonPageGroup1 = New DevExpress.XtraScheduler.UI.NavigatorRibbonPageGroup()
        Me.ArrangeRibbonPageGroup1 = New DevExpress.XtraScheduler.UI.ArrangeRibbonPageGroup()
        Me.rgFilters = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ViewRibbonPage1 = New DevExpress.XtraScheduler.UI.ViewRibbonPage()
        Me.ActiveViewRibbonPageGroup1 = New DevExpress.XtraScheduler.UI.ActiveViewRibbonPageGroup()
        Me.TimeScaleRibbonPageGroup1 = New DevExpress.XtraScheduler.UI.TimeScaleRibbonPageGroup()
        Me.LayoutRibbonPageGroup1 = New DevExpress.XtraScheduler.UI.LayoutRibbonPageGroup()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.rbFilterAllWorkOrders = New DevExpress.XtraBars.BarButtonItem()
        Me.rbFilterSingleAsset = New DevExpress.XtraBars.BarButtonItem()
        Me.rbFilterSingleMechanic = New DevExpress.XtraBars.BarButtonItem()
        Me.rgFilterOptions = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.SchedulerControl1 = New DevExpress.XtraScheduler.SchedulerControl()
        Me.SchedulerBarController1 = New DevExpress.XtraScheduler.UI.SchedulerBarController()
        Me.NewAppointmentItem1 = New DevExpress.XtraScheduler.UI.NewAppointmentItem()
        Me.NewRecurringAppointmentItem1 = New DevExpress.XtraScheduler.UI.NewRecurringAppointmentItem()
        CType(Me.bsWorkOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerBarController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'largeImages
        '
        Me.largeImages.ImageStream = CType(resources.GetObject("largeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.largeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.largeImages.Images.SetKeyName(0, "export1_32h.png")
        Me.largeImages.Images.SetKeyName(1, "Print32h.png")
        Me.largeImages.Images.SetKeyName(2, "PrintPreview32h.png")
        Me.largeImages.Images.SetKeyName(3, "Close2_32h.png")
        Me.largeImages.Images.SetKeyName(4, "2WorkOrders_All_32h.png")
        Me.largeImages.Images.SetKeyName(5, "2WorkOrder_Asset_Red_32h.png")
        Me.largeImages.Images.SetKeyName(6, "2WorkOrder_Worker_32h.png")
        Me.largeImages.Images.SetKeyName(7, "zoom-in32x32h.png")
        Me.largeImages.Images.SetKeyName(8, "zoom-out32x32h.png")
        Me.largeImages.Images.SetKeyName(9, "QuickPrint32h.png")
        Me.largeImages.Images.SetKeyName(10, "WO_Print_One_32b_h.png")
        Me.largeImages.Images.SetKeyName(11, "Add_WO_32h.png")
        '
        'rpViewFilters
        '
        Me.rpViewFilters.Name = "rpViewFilters"
        Me.rpViewFilters.ShowCaptionButton = False
        Me.rpViewFilters.Text = "Filter Options"
        '
        'smallImages
        '
        Me.smallImages.ImageStream = CType(resources.GetObject("smallImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.smallImages.TransparentColor = System.Drawing.Color.Transparent
        Me.smallImages.Images.SetKeyName(0, "close16h.png")
        Me.smallImages.Images.SetKeyName(1, "Print16h.png")
        '
        'bsWorkOrders
        '
        Me.bsWorkOrders.DataMember = "WorkOrders"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonDropDownControl = Me.ApplicationMenu2
        Me.RibbonControl1.ApplicationButtonText = "File"
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Images = Me.smallImages
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.rbCloseScheduler, Me.rbPrintWorkOrder, Me.NavigateViewBackwardItem1, Me.NavigateViewForwardItem1, Me.GotoTodayItem1, Me.ViewZoomInItem1, Me.ViewZoomOutItem1, Me.SwitchToDayViewItem1, Me.SwitchToWorkWeekViewItem1, Me.SwitchToWeekViewItem1, Me.SwitchToMonthViewItem1, Me.SwitchToTimelineViewItem1, Me.SwitchToGanttViewItem1, Me.SwitchTimeScalesItem1, Me.ChangeScaleWidthItem1, Me.SwitchTimeScalesCaptionItem1, Me.SwitchCompressWeekendItem1, Me.SwitchShowWorkTimeOnlyItem1, Me.SwitchCellsAutoHeightItem1, Me.ChangeSnapToCellsUIItem1, Me.PrintPreviewItem1, Me.PrintItem1, Me.PrintPageSetupItem1, Me.rbFilter_SingleAsset, Me.rbFilter_AllWorkOrders, Me.rbFilter_SingleMechanic, Me.rmPrint_Options, Me.rbExport_PDF, Me.rbAddWorkOrder, Me.lblFilter})
        Me.RibbonControl1.LargeImages = Me.largeImages
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 72
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.HomeRibbonPage1, Me.ViewRibbonPage1})
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemSpinEdit1})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(1008, 142)
        Me.RibbonControl1.StatusBar = Me.RibbonStatusBar1
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbCloseScheduler)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbPrintWorkOrder)
        '
        'ApplicationMenu2
        '
        Me.ApplicationMenu2.ItemLinks.Add(Me.rmPrintOptions)
        Me.ApplicationMenu2.ItemLinks.Add(Me.rbExportPDF, True)
        Me.ApplicationMenu2.ItemLinks.Add(Me.rmPrint_Options, True)
        Me.ApplicationMenu2.ItemLinks.Add(Me.rbExport_PDF, True)
        Me.ApplicationMenu2.ItemLinks.Add(Me.rbCloseScheduler, True)
        Me.ApplicationMenu2.Name = "ApplicationMenu2"
        Me.ApplicationMenu2.Ribbon = Me.RibbonControl1
        '
        'rmPrintOptions
        '
        Me.rmPrintOptions.Caption = "Print Options"
        Me.rmPrintOptions.Description = "Provides various print options"
        Me.rmPrintOptions.Id = 14
        Me.rmPrintOptions.LargeImageIndex = 1
        Me.rmPrintOptions.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintWorkOrder), New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintCalendar), New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintPreview)})
        Me.rmPrintOptions.Name = "rmPrintOptions"
        '
        'rbPrintWorkOrder
        '
        Me.rbPrintWorkOrder.Caption = "Print Work Order"
        Me.rbPrintWorkOrder.Description = "Print the selected work order"
        Me.rbPrintWorkOrder.Id = 16
        Me.rbPrintWorkOrder.ImageIndex = 1
        Me.rbPrintWorkOrder.LargeImageIndex = 10
        Me.rbPrintWorkOrder.Name = "rbPrintWorkOrder"
        '
        'rbPrintCalendar
        '
        Me.rbPrintCalendar.Caption = "Print Current Schedule"
        Me.rbPrintCalendar.Description = "Prints the current schedule"
        Me.rbPrintCalendar.Id = 17
        Me.rbPrintCalendar.LargeImageIndex = 1
        Me.rbPrintCalendar.Name = "rbPrintCalendar"
        '
        'rbPrintPreview
        '
        Me.rbPrintPreview.Caption = "Print Preview"
        Me.rbPrintPreview.Description = "Preview the schedule before printing"
        Me.rbPrintPreview.Id = 18
        Me.rbPrintPreview.LargeImageIndex = 2
        Me.rbPrintPreview.Name = "rbPrintPreview"
        '
        'rbExportPDF
        '
        Me.rbExportPDF.Caption = "Export to PDF"
        Me.rbExportPDF.Description = "Export Schedule to PDF Format"
        Me.rbExportPDF.Id = 19
        Me.rbExportPDF.LargeImageIndex = 0
        Me.rbExportPDF.Name = "rbExportPDF"
        '
        'rmPrint_Options
        '
        Me.rmPrint_Options.Caption = "Print Options"
        Me.rmPrint_Options.Description = "Provides various print options"
        Me.rmPrint_Options.Id = 68
        Me.rmPrint_Options.LargeImageIndex = 1
        Me.rmPrint_Options.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintWorkOrder), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPreviewItem1, True), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PrintPageSetupItem1, True)})
        Me.rmPrint_Options.Name = "rmPrint_Options"
        '
        'PrintPreviewItem1
        '
        Me.PrintPreviewItem1.Description = "Allow you to preview the document before printing"
        Me.PrintPreviewItem1.Id = 62
        Me.PrintPreviewItem1.Name = "PrintPreviewItem1"
        '
        'PrintItem1
        '
        Me.PrintItem1.Description = "Send the current schedule straight to the default printer"
        Me.PrintItem1.Id = 63
        Me.PrintItem1.Name = "PrintItem1"
        '
        'PrintPageSetupItem1
        '
        Me.PrintPageSetupItem1.Caption = "Print Page &Setup"
        Me.PrintPageSetupItem1.Description = "Allows you to setup different print options prior to printing"
        Me.PrintPageSetupItem1.Id = 64
        Me.PrintPageSetupItem1.Name = "PrintPageSetupItem1"
        '
        'rbExport_PDF
        '
        Me.rbExport_PDF.Caption = "Export to PDF"
        Me.rbExport_PDF.Description = "Export the current document to the PDF format"
        Me.rbExport_PDF.Id = 69
        Me.rbExport_PDF.LargeImageIndex = 0
        Me.rbExport_PDF.Name = "rbExport_PDF"
        '
        'rbCloseScheduler
        '
        Me.rbCloseScheduler.Caption = "Exit the Scheduler"
        Me.rbCloseScheduler.Description = "Close this screen"
        Me.rbCloseScheduler.Id = 20
        Me.rbCloseScheduler.ImageIndex = 0
        Me.rbCloseScheduler.LargeImageIndex = 3
        Me.rbCloseScheduler.Name = "rbCloseScheduler"
        '
        'NavigateViewBackwardItem1
        '
        Me.NavigateViewBackwardItem1.Id = 39
        Me.NavigateViewBackwardItem1.Name = "NavigateViewBackwardItem1"
        '
        'NavigateViewForwardItem1
        '
        Me.NavigateViewForwardItem1.Id = 40
        Me.NavigateViewForwardItem1.Name = "NavigateViewForwardItem1"
        '
        'GotoTodayItem1
        '
        Me.GotoTodayItem1.Id = 41
        Me.GotoTodayItem1.Name = "GotoTodayItem1"
        '
        'ViewZoomInItem1
        '
        Me.ViewZoomInItem1.Id = 42
        Me.ViewZoomInItem1.Name = "ViewZoomInItem1"
        '
        'ViewZoomOutItem1
        '
        Me.ViewZoomOutItem1.Id = 43
        Me.ViewZoomOutItem1.Name = "ViewZoomOutItem1"
        '
        'SwitchToDayViewItem1
        '
        Me.SwitchToDayViewItem1.Id = 44
        Me.SwitchToDayViewItem1.Name = "SwitchToDayViewItem1"
        '
        'SwitchToWorkWeekViewItem1
        '
        Me.SwitchToWorkWeekViewItem1.Id = 45
        Me.SwitchToWorkWeekViewItem1.Name = "SwitchToWorkWeekViewItem1"
        '
        'SwitchToWeekViewItem1
        '
        Me.SwitchToWeekViewItem1.Id = 46
        Me.SwitchToWeekViewItem1.Name = "SwitchToWeekViewItem1"
        '
        'SwitchToMonthViewItem1
        '
        Me.SwitchToMonthViewItem1.Id = 47
        Me.SwitchToMonthViewItem1.Name = "SwitchToMonthViewItem1"
        '
        'SwitchToTimelineViewItem1
        '
        Me.SwitchToTimelineViewItem1.Id = 48
        Me.SwitchToTimelineViewItem1.Name = "SwitchToTimelineViewItem1"
        '
        'SwitchToGanttViewItem1
        '
        Me.SwitchToGanttViewItem1.Id = 49
        Me.SwitchToGanttViewItem1.Name = "SwitchToGanttViewItem1"
        '
        'SwitchTimeScalesItem1
        '
        Me.SwitchTimeScalesItem1.Id = 53
        Me.SwitchTimeScalesItem1.Name = "SwitchTimeScalesItem1"
        '
        'ChangeScaleWidthItem1
        '
        Me.ChangeScaleWidthItem1.Edit = Me.RepositoryItemSpinEdit1
        Me.ChangeScaleWidthItem1.Id = 54
        Me.ChangeScaleWidthItem1.Name = "ChangeScaleWidthItem1"
        Me.ChangeScaleWidthItem1.UseCommandCaption = True
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.RepositoryItemSpinEdit1.MaxValue = New Decimal(New Integer() {200, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.MinValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'SwitchTimeScalesCaptionItem1
        '
        Me.SwitchTimeScalesCaptionItem1.Id = 55
        Me.SwitchTimeScalesCaptionItem1.Name = "SwitchTimeScalesCaptionItem1"
        '
        'SwitchCompressWeekendItem1
        '
        Me.SwitchCompressWeekendItem1.Id = 56
        Me.SwitchCompressWeekendItem1.Name = "SwitchCompressWeekendItem1"
        '
        'SwitchShowWorkTimeOnlyItem1
        '
        Me.SwitchShowWorkTimeOnlyItem1.Id = 57
        Me.SwitchShowWorkTimeOnlyItem1.Name = "SwitchShowWorkTimeOnlyItem1"
        '
        'SwitchCellsAutoHeightItem1
        '
        Me.SwitchCellsAutoHeightItem1.Id = 58
        Me.SwitchCellsAutoHeightItem1.Name = "SwitchCellsAutoHeightItem1"
        '
        'ChangeSnapToCellsUIItem1
        '
        Me.ChangeSnapToCellsUIItem1.Id = 59
        Me.ChangeSnapToCellsUIItem1.Name = "ChangeSnapToCellsUIItem1"
        '
        'rbFilter_SingleAsset
        '
        Me.rbFilter_SingleAsset.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.rbFilter_SingleAsset.Caption = "Single Asset"
        Me.rbFilter_SingleAsset.Id = 65
        Me.rbFilter_SingleAsset.LargeImageIndex = 5
        Me.rbFilter_SingleAsset.Name = "rbFilter_SingleAsset"
        '
        'rbFilter_AllWorkOrders
        '
        Me.rbFilter_AllWorkOrders.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.rbFilter_AllWorkOrders.Caption = "All Work Orders"
        Me.rbFilter_AllWorkOrders.Id = 66
        Me.rbFilter_AllWorkOrders.LargeImageIndex = 4
        Me.rbFilter_AllWorkOrders.Name = "rbFilter_AllWorkOrders"
        '
        'rbFilter_SingleMechanic
        '
        Me.rbFilter_SingleMechanic.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.rbFilter_SingleMechanic.Caption = "Single Mechanic"
        Me.rbFilter_SingleMechanic.Id = 67
        Me.rbFilter_SingleMechanic.LargeImageIndex = 6
        Me.rbFilter_SingleMechanic.Name = "rbFilter_SingleMechanic"
        '
        'rbAddWorkOrder
        '
        Me.rbAddWorkOrder.Caption = "Add Work Order"
        Me.rbAddWorkOrder.Id = 70
        Me.rbAddWorkOrder.LargeImageIndex = 11
        Me.rbAddWorkOrder.Name = "rbAddWorkOrder"
        '
        'lblFilter
        '
        Me.lblFilter.Caption = "No current Filter"
        Me.lblFilter.Id = 71
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'HomeRibbonPage1
        '
        Me.HomeRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rgAdd, Me.NavigatorRibbonPageGroup1, Me.ArrangeRibbonPageGroup1, Me.rgFilters})
        Me.HomeRibbonPage1.Name = "HomeRibbonPage1"
        '
        'rgAdd
        '
        Me.rgAdd.ItemLinks.Add(Me.rbAddWorkOrder)
        Me.rgAdd.Name = "rgAdd"
        Me.rgAdd.ShowCaptionButton = False
        Me.rgAdd.Text = "Add"
        '
        'NavigatorRibbonPageGroup1
        '
        Me.NavigatorRibbonPageGroup1.ItemLinks.Add(Me.NavigateViewBackwardItem1)
        Me.NavigatorRibbonPageGroup1.ItemLinks.Add(Me.NavigateViewForwardItem1)
        Me.NavigatorRibbonPageGroup1.ItemLinks.Add(Me.GotoTodayItem1)
        Me.NavigatorRibbonPageGroup1.ItemLinks.Add(Me.ViewZoomInItem1)
        Me.NavigatorRibbonPageGroup1.ItemLinks.Add(Me.ViewZoomOutItem1)
        Me.NavigatorRibbonPageGroup1.Name = "NavigatorRibbonPageGroup1"
        '
        'ArrangeRibbonPageGroup1
        '
        Me.ArrangeRibbonPageGroup1.ItemLinks.Add(Me.SwitchToDayViewItem1)
        Me.ArrangeRibbonPageGroup1.ItemLinks.Add(Me.SwitchToWorkWeekViewItem1)
        Me.ArrangeRibbonPageGroup1.ItemLinks.Add(Me.SwitchToWeekViewItem1)
        Me.ArrangeRibbonPageGroup1.ItemLinks.Add(Me.SwitchToMonthViewItem1)
        Me.ArrangeRibbonPageGroup1.ItemLinks.Add(Me.SwitchToTimelineViewItem1)
        Me.ArrangeRibbonPageGroup1.ItemLinks.Add(Me.SwitchToGanttViewItem1)
        Me.ArrangeRibbonPageGroup1.Name = "ArrangeRibbonPageGroup1"
        '
        'rgFilters
        '
        Me.rgFilters.ItemLinks.Add(Me.rbFilter_AllWorkOrders)
        Me.rgFilters.ItemLinks.Add(Me.rbFilter_SingleAsset)
        Me.rgFilters.ItemLinks.Add(Me.rbFilter_SingleMechanic)
        Me.rgFilters.Name = "rgFilters"
        Me.rgFilters.ShowCaptionButton = False
        Me.rgFilters.Text = "Filter Options"
        '
        'ViewRibbonPage1
        '
        Me.ViewRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ActiveViewRibbonPageGroup1, Me.TimeScaleRibbonPageGroup1, Me.LayoutRibbonPageGroup1})
        Me.ViewRibbonPage1.Name = "ViewRibbonPage1"
        Me.ViewRibbonPage1.Visible = False
        '
        'ActiveViewRibbonPageGroup1
        '
        Me.ActiveViewRibbonPageGroup1.ItemLinks.Add(Me.SwitchToDayViewItem1)
        Me.ActiveViewRibbonPageGroup1.ItemLinks.Add(Me.SwitchToWorkWeekViewItem1)
        Me.ActiveViewRibbonPageGroup1.ItemLinks.Add(Me.SwitchToWeekViewItem1)
        Me.ActiveViewRibbonPageGroup1.ItemLinks.Add(Me.SwitchToMonthViewItem1)
        Me.ActiveViewRibbonPageGroup1.ItemLinks.Add(Me.SwitchToTimelineViewItem1)
        Me.ActiveViewRibbonPageGroup1.ItemLinks.Add(Me.SwitchToGanttViewItem1)
        Me.ActiveViewRibbonPageGroup1.Name = "ActiveViewRibbonPageGroup1"
        '
        'TimeScaleRibbonPageGroup1
        '
        Me.TimeScaleRibbonPageGroup1.ItemLinks.Add(Me.SwitchTimeScalesItem1)
        Me.TimeScaleRibbonPageGroup1.ItemLinks.Add(Me.ChangeScaleWidthItem1)
        Me.TimeScaleRibbonPageGroup1.ItemLinks.Add(Me.SwitchTimeScalesCaptionItem1)
        Me.TimeScaleRibbonPageGroup1.Name = "TimeScaleRibbonPageGroup1"
        '
        'LayoutRibbonPageGroup1
        '
        Me.LayoutRibbonPageGroup1.ItemLinks.Add(Me.SwitchCompressWeekendItem1)
        Me.LayoutRibbonPageGroup1.ItemLinks.Add(Me.SwitchShowWorkTimeOnlyItem1)
        Me.LayoutRibbonPageGroup1.ItemLinks.Add(Me.SwitchCellsAutoHeightItem1)
        Me.LayoutRibbonPageGroup1.ItemLinks.Add(Me.ChangeSnapToCellsUIItem1)
        Me.LayoutRibbonPageGroup1.Name = "LayoutRibbonPageGroup1"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.lblFilter)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 647)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1008, 27)
        '
        'rbFilterAllWorkOrders
        '
        Me.rbFilterAllWorkOrders.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.rbFilterAllWorkOrders.Caption = "All Work Orders"
        Me.rbFilterAllWorkOrders.Id = 1
        Me.rbFilterAllWorkOrders.LargeImageIndex = 4
        Me.rbFilterAllWorkOrders.Name = "rbFilterAllWorkOrders"
        '
        'rbFilterSingleAsset
        '
        Me.rbFilterSingleAsset.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.rbFilterSingleAsset.Caption = "Single Asset"
        Me.rbFilterSingleAsset.Id = 2
        Me.rbFilterSingleAsset.LargeImageIndex = 5
        Me.rbFilterSingleAsset.Name = "rbFilterSingleAsset"
        '
        'rbFilterSingleMechanic
        '
        Me.rbFilterSingleMechanic.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.rbFilterSingleMechanic.Caption = "Single Mechanic"
        Me.rbFilterSingleMechanic.Id = 3
        Me.rbFilterSingleMechanic.LargeImageIndex = 6
        Me.rbFilterSingleMechanic.Name = "rbFilterSingleMechanic"
        '
        'rgFilterOptions
        '
        Me.rgFilterOptions.ItemLinks.Add(Me.rbFilterAllWorkOrders)
        Me.rgFilterOptions.ItemLinks.Add(Me.rbFilterSingleAsset)
        Me.rgFilterOptions.ItemLinks.Add(Me.rbFilterSingleMechanic)
        Me.rgFilterOptions.Name = "rgFilterOptions"
        Me.rgFilterOptions.ShowCaptionButton = False
        Me.rgFilterOptions.Text = "Filter Options"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.ShowCaptionButton = False
        Me.RibbonPageGroup1.Text = "Filter Options"
        '
        'SchedulerControl1
        '
        Me.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.WorkWeek
        Me.SchedulerControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SchedulerControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SchedulerControl1.Location = New System.Drawing.Point(3, 150)
        Me.SchedulerControl1.MenuManager = Me.RibbonControl1
        Me.SchedulerControl1.Name = "SchedulerControl1"
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentConflicts = DevExpress.XtraScheduler.AppointmentConflictsMode.Custom
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Always
        Me.SchedulerControl1.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.Size = New System.Drawing.Size(1002, 495)
        Me.SchedulerControl1.Start = New Date(2010, 11, 28, 0, 0, 0, 0)
        Me.SchedulerControl1.Storage = Me.SchedulerStorage1
        Me.SchedulerControl1.TabIndex = 2
        Me.SchedulerControl1.Text = "SchedulerControl1"
        Me.SchedulerControl1.Views.DayView.TimeRulers.Add(TimeRuler1)
        CType(Me.SchedulerControl1.Views.WorkWeekView, DevExpress.XtraScheduler.DayView).TimeRulers.Add(TimeRuler2)
        '
        'SchedulerBarController1
        '
        Me.SchedulerBarController1.BarItems.Add(Me.NewAppointmentItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.NewRecurringAppointmentItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.NavigateViewBackwardItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.NavigateViewForwardItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.GotoTodayItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.ViewZoomInItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.ViewZoomOutItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchToDayViewItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchToWorkWeekViewItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchToWeekViewItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchToMonthViewItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchToTimelineViewItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchToGanttViewItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchTimeScalesItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.ChangeScaleWidthItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchTimeScalesCaptionItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchCompressWeekendItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchShowWorkTimeOnlyItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.SwitchCellsAutoHeightItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.ChangeSnapToCellsUIItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.PrintPreviewItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.PrintItem1)
        Me.SchedulerBarController1.BarItems.Add(Me.PrintPageSetupItem1)
        Me.SchedulerBarController1.Control = Me.SchedulerControl1
        '
        'NewAppointmentItem1
        '
        Me.NewAppointmentItem1.Id = 37
        Me.NewAppointmentItem1.Name = "NewAppointmentItem1"
        '
        'NewRecurringAppointmentItem1
        '
        Me.NewRecurringAppointmentItem1.Id = 38
        Me.NewRecurringAppointmentItem1.Name = "NewRecurringAppointmentItem1"
        '
        'ucWOCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SchedulerControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Name = "ucWOCalendar"
        Me.Size = New System.Drawing.Size(1008, 674)
        CType(Me.bsWorkOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerBarController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents largeImages As System.Windows.Forms.ImageList
    Friend WithEvents rpViewFilters As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents smallImages As System.Windows.Forms.ImageList
    Friend WithEvents bsWorkOrders As System.Windows.Forms.BindingSource
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents rbFilterAllWorkOrders As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterSingleAsset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterSingleMechanic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rgFilterOptions As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ApplicationMenu2 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents rmPrintOptions As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbPrintWorkOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbPrintCalendar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbPrintPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbExportPDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbCloseScheduler As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SchedulerControl1 As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents NavigateViewBackwardItem1 As DevExpress.XtraScheduler.UI.NavigateViewBackwardItem
    Friend WithEvents NavigateViewForwardItem1 As DevExpress.XtraScheduler.UI.NavigateViewForwardItem
    Friend WithEvents GotoTodayItem1 As DevExpress.XtraScheduler.UI.GotoTodayItem
    Friend WithEvents ViewZoomInItem1 As DevExpress.XtraScheduler.UI.ViewZoomInItem
    Friend WithEvents ViewZoomOutItem1 As DevExpress.XtraScheduler.UI.ViewZoomOutItem
    Friend WithEvents SwitchToDayViewItem1 As DevExpress.XtraScheduler.UI.SwitchToDayViewItem
    Friend WithEvents SwitchToWorkWeekViewItem1 As DevExpress.XtraScheduler.UI.SwitchToWorkWeekViewItem
    Friend WithEvents SwitchToWeekViewItem1 As DevExpress.XtraScheduler.UI.SwitchToWeekViewItem
    Friend WithEvents SwitchToMonthViewItem1 As DevExpress.XtraScheduler.UI.SwitchToMonthViewItem
    Friend WithEvents SwitchToTimelineViewItem1 As DevExpress.XtraScheduler.UI.SwitchToTimelineViewItem
    Friend WithEvents SwitchToGanttViewItem1 As DevExpress.XtraScheduler.UI.SwitchToGanttViewItem
    Friend WithEvents HomeRibbonPage1 As DevExpress.XtraScheduler.UI.HomeRibbonPage
    Friend WithEvents NavigatorRibbonPageGroup1 As DevExpress.XtraScheduler.UI.NavigatorRibbonPageGroup
    Friend WithEvents ArrangeRibbonPageGroup1 As DevExpress.XtraScheduler.UI.ArrangeRibbonPageGroup
    Friend WithEvents SchedulerBarController1 As DevExpress.XtraScheduler.UI.SchedulerBarController
    Friend WithEvents NewAppointmentItem1 As DevExpress.XtraScheduler.UI.NewAppointmentItem
    Friend WithEvents NewRecurringAppointmentItem1 As DevExpress.XtraScheduler.UI.NewRecurringAppointmentItem
    Friend WithEvents SwitchTimeScalesItem1 As DevExpress.XtraScheduler.UI.SwitchTimeScalesItem
    Friend WithEvents ChangeScaleWidthItem1 As DevExpress.XtraScheduler.UI.ChangeScaleWidthItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents SwitchTimeScalesCaptionItem1 As DevExpress.XtraScheduler.UI.SwitchTimeScalesCaptionItem
    Friend WithEvents SwitchCompressWeekendItem1 As DevExpress.XtraScheduler.UI.SwitchCompressWeekendItem
    Friend WithEvents SwitchShowWorkTimeOnlyItem1 As DevExpress.XtraScheduler.UI.SwitchShowWorkTimeOnlyItem
    Friend WithEvents SwitchCellsAutoHeightItem1 As DevExpress.XtraScheduler.UI.SwitchCellsAutoHeightItem
    Friend WithEvents ChangeSnapToCellsUIItem1 As DevExpress.XtraScheduler.UI.ChangeSnapToCellsUIItem
    Friend WithEvents PrintPreviewItem1 As DevExpress.XtraScheduler.UI.PrintPreviewItem
    Friend WithEvents PrintItem1 As DevExpress.XtraScheduler.UI.PrintItem
    Friend WithEvents PrintPageSetupItem1 As DevExpress.XtraScheduler.UI.PrintPageSetupItem
    Friend WithEvents ViewRibbonPage1 As DevExpress.XtraScheduler.UI.ViewRibbonPage
    Friend WithEvents ActiveViewRibbonPageGroup1 As DevExpress.XtraScheduler.UI.ActiveViewRibbonPageGroup
    Friend WithEvents TimeScaleRibbonPageGroup1 As DevExpress.XtraScheduler.UI.TimeScaleRibbonPageGroup
    Friend WithEvents LayoutRibbonPageGroup1 As DevExpress.XtraScheduler.UI.LayoutRibbonPageGroup
    Friend WithEvents rbFilter_SingleAsset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rgFilters As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rbFilter_AllWorkOrders As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilter_SingleMechanic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmPrint_Options As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbExport_PDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbAddWorkOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rgAdd As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents lblFilter As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar

End Class
