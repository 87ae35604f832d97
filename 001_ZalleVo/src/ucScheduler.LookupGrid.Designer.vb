Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucScheduler))
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem42 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem43 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem44 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem45 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem46 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem47 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        '
        'rbAddNew
        '
        Me.rbAddNew.ShortcutKeyDisplayString = "Ctrl+N"
        ToolTipTitleItem14.Text = "Add New  (CTRL+N)"
        ToolTipItem42.LeftIndent = 6
        ToolTipItem42.Text = "Creates a new work order document through the use of a wizard, or directly on scr" & _
    "een."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem42)
        Me.rbAddNew.SuperTip = SuperToolTip14
        '
        'rbSaveChanges
        '
        Me.rbSaveChanges.Caption = "Save Changes"
        Me.rbSaveChanges.Id = 102
        Me.rbSaveChanges.ImageIndex = 35
        Me.rbSaveChanges.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.rbSaveChanges.LargeImageIndex = 49
        Me.rbSaveChanges.Name = "rbSaveChanges"
        Me.rbSaveChanges.ShortcutKeyDisplayString = "Ctrl+S"
        ToolTipTitleItem15.Text = "Save Changes  (CTRL+S)"
        ToolTipItem43.LeftIndent = 6
        ToolTipItem43.Text = "Saves all current changes from all elements of a record (master save)."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem43)
        Me.rbSaveChanges.SuperTip = SuperToolTip15
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "BarStaticItem1"
        Me.BarStaticItem1.Id = 103
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'lblCurrentRecord
        '
        Me.lblCurrentRecord.Caption = "No Current Record"
        Me.lblCurrentRecord.Id = 104
        Me.lblCurrentRecord.Name = "lblCurrentRecord"
        Me.lblCurrentRecord.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'lblRecordxOFx
        '
        Me.lblRecordxOFx.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.lblRecordxOFx.Caption = "No Current Records"
        Me.lblRecordxOFx.Id = 105
        Me.lblRecordxOFx.Name = "lblRecordxOFx"
        Me.lblRecordxOFx.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'rbSearch
        '
        Me.rbSearch.Caption = "Search"
        Me.rbSearch.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbSearch.Id = 106
        Me.rbSearch.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys))
        Me.rbSearch.LargeImageIndex = 54
        Me.rbSearch.Name = "rbSearch"
        ToolTipTitleItem16.Text = "Search  (CTRL+F)"
        ToolTipItem44.LeftIndent = 6
        ToolTipItem44.Text = "Invokes the search routine on the Lookup Grid"
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem44)
        Me.rbSearch.SuperTip = SuperToolTip16
        '
        'rbTimeTracker
        '
        Me.rbTimeTracker.Caption = "Time Tracker"
        Me.rbTimeTracker.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbTimeTracker.Id = 108
        Me.rbTimeTracker.LargeImageIndex = 56
        Me.rbTimeTracker.Name = "rbTimeTracker"
        ToolTipTitleItem17.Text = "Time Tracker"
        ToolTipItem45.LeftIndent = 6
        ToolTipItem45.Text = "Allows the use of a stop watch type function to record a mechanics time working o" & _
    "n a work order. Also allows for the creation of Time Card type reports"
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem45)
        Me.rbTimeTracker.SuperTip = SuperToolTip17
        '
        'rbOpenWizard
        '
        Me.rbOpenWizard.Caption = "Open with Wizard"
        Me.rbOpenWizard.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbOpenWizard.Id = 112
        Me.rbOpenWizard.ImageIndex = 45
        Me.rbOpenWizard.Name = "rbOpenWizard"
        '
        'rbCompleteWorkOrder
        '
        Me.rbCompleteWorkOrder.Caption = "Complete Work Order"
        Me.rbCompleteWorkOrder.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbCompleteWorkOrder.Id = 113
        Me.rbCompleteWorkOrder.ImageIndex = 41
        Me.rbCompleteWorkOrder.Name = "rbCompleteWorkOrder"
        '
        'rmHelp
        '
        Me.rmHelp.Caption = "Help"
        Me.rmHelp.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rmHelp.Id = 114
        Me.rmHelp.ImageIndex = 47
        Me.rmHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.rbHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.rbBrowseHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.rbAbout)})
        Me.rmHelp.Name = "rmHelp"
        '
        'rbHelp
        '
        Me.rbHelp.Caption = "Module Help"
        Me.rbHelp.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbHelp.Id = 115
        Me.rbHelp.ImageIndex = 47
        Me.rbHelp.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F1)
        Me.rbHelp.Name = "rbHelp"
        '
        'rbBrowseHelp
        '
        Me.rbBrowseHelp.Caption = "Browse Help Files (Ctrl+H)"
        Me.rbBrowseHelp.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbBrowseHelp.Id = 116
        Me.rbBrowseHelp.ImageIndex = 48
        Me.rbBrowseHelp.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys))
        Me.rbBrowseHelp.Name = "rbBrowseHelp"
        '
        'rbAbout
        '
        Me.rbAbout.Caption = "About"
        Me.rbAbout.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbAbout.Id = 136
        Me.rbAbout.ImageIndex = 54
        Me.rbAbout.Name = "rbAbout"
        '
        'rmFilterDone
        '
        Me.rmFilterDone.Caption = "Completed Work Orders"
        Me.rmFilterDone.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rmFilterDone.Id = 118
        Me.rmFilterDone.LargeImageIndex = 60
        Me.rmFilterDone.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnFilterDoneWeek), New DevExpress.XtraBars.LinkPersistInfo(Me.rbFilterDone30), New DevExpress.XtraBars.LinkPersistInfo(Me.rbFilterAllDone)})
        Me.rmFilterDone.Name = "rmFilterDone"
        '
        'btnFilterDoneWeek
        '
        Me.btnFilterDoneWeek.Caption = "Completed Last Week"
        Me.btnFilterDoneWeek.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnFilterDoneWeek.Id = 123
        Me.btnFilterDoneWeek.ImageIndex = 52
        Me.btnFilterDoneWeek.LargeImageIndex = 61
        Me.btnFilterDoneWeek.Name = "btnFilterDoneWeek"
        ToolTipTitleItem18.Text = "Done Last Week"
        ToolTipItem46.LeftIndent = 6
        ToolTipItem46.Text = "Filters the database by completed work order in the last 7 days"
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem46)
        Me.btnFilterDoneWeek.SuperTip = SuperToolTip18
        '
        'rbFilterDone30
        '
        Me.rbFilterDone30.Caption = "Completed Last 30 Days"
        Me.rbFilterDone30.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbFilterDone30.Id = 120
        Me.rbFilterDone30.Name = "rbFilterDone30"
        '
        'rbFilterAllDone
        '
        Me.rbFilterAllDone.Caption = "All Completed"
        Me.rbFilterAllDone.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbFilterAllDone.Id = 121
        Me.rbFilterAllDone.Name = "rbFilterAllDone"
        '
        'rbEditCreationDate
        '
        Me.rbEditCreationDate.Caption = "Edit Creation Date"
        Me.rbEditCreationDate.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbEditCreationDate.Id = 122
        Me.rbEditCreationDate.ImageIndex = 8
        Me.rbEditCreationDate.Name = "rbEditCreationDate"
        '
        'rbGenerateNew
        '
        Me.rbGenerateNew.Caption = "Generate New Now"
        Me.rbGenerateNew.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbGenerateNew.Id = 130
        Me.rbGenerateNew.LargeImageIndex = 63
        Me.rbGenerateNew.Name = "rbGenerateNew"
        ToolTipTitleItem19.Text = "Generate New Now"
        ToolTipItem47.LeftIndent = 6
        ToolTipItem47.Text = "Invokes the work orders regeneration routines"
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem47)
        Me.rbGenerateNew.SuperTip = SuperToolTip19
        '
        'rbOpenRelatedWO
        '
        Me.rbOpenRelatedWO.Caption = "Open Related Work Orders (Batch)"
        Me.rbOpenRelatedWO.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbOpenRelatedWO.Id = 131
        Me.rbOpenRelatedWO.ImageIndex = 23
        Me.rbOpenRelatedWO.LargeImageIndex = 17
        Me.rbOpenRelatedWO.Name = "rbOpenRelatedWO"
        '
        'rmPrintInst
        '
        Me.rmPrintInst.Caption = "Print Instruction Lists"
        Me.rmPrintInst.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rmPrintInst.Id = 132
        Me.rmPrintInst.LargeImageIndex = 64
        Me.rmPrintInst.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintPMIns), New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintSafeIns), New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintWorkIns)})
        Me.rmPrintInst.Name = "rmPrintInst"
        '
        'rbPrintPMIns
        '
        Me.rbPrintPMIns.Caption = "Print PM Instructions"
        Me.rbPrintPMIns.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbPrintPMIns.Id = 133
        Me.rbPrintPMIns.Name = "rbPrintPMIns"
        '
        'rbPrintSafeIns
        '
        Me.rbPrintSafeIns.Caption = "Print Safety Instructions"
        Me.rbPrintSafeIns.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbPrintSafeIns.Id = 134
        Me.rbPrintSafeIns.Name = "rbPrintSafeIns"
        '
        'rbPrintWorkIns
        '
        Me.rbPrintWorkIns.Caption = "Print Work Instructions"
        Me.rbPrintWorkIns.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbPrintWorkIns.Id = 135
        Me.rbPrintWorkIns.Name = "rbPrintWorkIns"
        '
        'rpHome
        '
        Me.rpHome.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rgRecords, Me.rgRefresh, Me.rgGeneration, Me.rgMail, Me.rgFind, Me.rgExit})
        Me.rpHome.Name = "rpHome"
        Me.rpHome.Text = "Home"
        '
        'rgRecords
        '
        Me.rgRecords.ItemLinks.Add(Me.rbAddNew)
        Me.rgRecords.ItemLinks.Add(Me.rbSaveChanges)
        Me.rgRecords.Name = "rgRecords"
        Me.rgRecords.ShowCaptionButton = False
        Me.rgRecords.Text = "Records"
        '
        'rgRefresh
        '
        Me.rgRefresh.ItemLinks.Add(Me.rbRefresh)
        Me.rgRefresh.Name = "rgRefresh"
        Me.rgRefresh.ShowCaptionButton = False
        Me.rgRefresh.Text = "Refresh"
        '
        'rgGeneration
        '
        Me.rgGeneration.ItemLinks.Add(Me.rbGenerateToday)
        Me.rgGeneration.ItemLinks.Add(Me.rmGenerateOptions)
        Me.rgGeneration.Name = "rgGeneration"
        Me.rgGeneration.ShowCaptionButton = False
        Me.rgGeneration.Text = "Work Generation"
        '
        'rgMail
        '
        Me.rgMail.ItemLinks.Add(Me.rbMailWorkOrder)
        Me.rgMail.Name = "rgMail"
        Me.rgMail.ShowCaptionButton = False
        Me.rgMail.Text = "Send"
        '
        'rgFind
        '
        Me.rgFind.ItemLinks.Add(Me.rbSearch)
        Me.rgFind.Name = "rgFind"
        Me.rgFind.ShowCaptionButton = False
        Me.rgFind.Text = "Find"
        '
        'rgExit
        '
        Me.rgExit.ItemLinks.Add(Me.rbExit)
        Me.rgExit.Name = "rgExit"
        Me.rgExit.ShowCaptionButton = False
        Me.rgExit.Text = "Close"
        '
        'pageWorkOrders
        '
        Me.pageWorkOrders.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rgResources, Me.rgRecur, Me.rgDuplicate})
        Me.pageWorkOrders.Name = "pageWorkOrders"
        Me.pageWorkOrders.Text = "Work Orders"
        '
        'rgResources
        '
        Me.rgResources.ItemLinks.Add(Me.rbWorkParts)
        Me.rgResources.ItemLinks.Add(Me.rbWorkLabor)
        Me.rgResources.ItemLinks.Add(Me.rbTimeTracker)
        Me.rgResources.Name = "rgResources"
        Me.rgResources.ShowCaptionButton = False
        Me.rgResources.Text = "Work Resources"
        '
        'rgRecur
        '
        Me.rgRecur.ItemLinks.Add(Me.rmRecur)
        Me.rgRecur.ItemLinks.Add(Me.rbGenerateNew)
        Me.rgRecur.ItemLinks.Add(Me.rbOpenRelatedWO)
        Me.rgRecur.Name = "rgRecur"
        Me.rgRecur.ShowCaptionButton = False
        Me.rgRecur.Text = "Recurring"
        '
        'rgDuplicate
        '
        Me.rgDuplicate.ItemLinks.Add(Me.rbCopyWorkOrder)
        Me.rgDuplicate.ItemLinks.Add(Me.rbPasteWorkOrder)
        Me.rgDuplicate.Name = "rgDuplicate"
        Me.rgDuplicate.ShowCaptionButton = False
        Me.rgDuplicate.Text = "Duplicate"
        '
        'rbGoTo
        '
        Me.rbGoTo.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rgGoToResources, Me.rgWorkOrdersViews, Me.rgSupportTools})
        Me.rbGoTo.Name = "rbGoTo"
        Me.rbGoTo.Text = "Go"
        '
        'rgGoToResources
        '
        Me.rgGoToResources.ItemLinks.Add(Me.rbGoToMechanics)
        Me.rgGoToResources.ItemLinks.Add(Me.rbGoToInventory)
        Me.rgGoToResources.ItemLinks.Add(Me.rbGoToAssets)
        Me.rgGoToResources.Name = "rgGoToResources"
        Me.rgGoToResources.ShowCaptionButton = False
        Me.rgGoToResources.Text = "Resources"
        '
        'rgWorkOrdersViews
        '
        Me.rgWorkOrdersViews.ItemLinks.Add(Me.rbGoToWOPlanner)
        Me.rgWorkOrdersViews.ItemLinks.Add(Me.rbGoToWOCalendar)
        Me.rgWorkOrdersViews.ItemLinks.Add(Me.rbGoToPMGroups)
        Me.rgWorkOrdersViews.ItemLinks.Add(Me.rbBatchActions)
        Me.rgWorkOrdersViews.Name = "rgWorkOrdersViews"
        Me.rgWorkOrdersViews.ShowCaptionButton = False
        Me.rgWorkOrdersViews.Text = "Work Orders"
        '
        'rgSupportTools
        '
        Me.rgSupportTools.ItemLinks.Add(Me.rbGoToBudgets)
        Me.rgSupportTools.ItemLinks.Add(Me.rbGoToMailComposer)
        Me.rgSupportTools.ItemLinks.Add(Me.rbGoToDocs)
        Me.rgSupportTools.Name = "rgSupportTools"
        Me.rgSupportTools.ShowCaptionButton = False
        Me.rgSupportTools.Text = "Support Tools"
        '
        'rpageFilters
        '
        Me.rpageFilters.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rgRequests, Me.rgFilterDates, Me.rgWizard, Me.rgGeneralFilters, Me.rgFilterRecur, Me.rbFilterAssignments})
        Me.rpageFilters.Name = "rpageFilters"
        Me.rpageFilters.Text = "Filters"
        '
        'rgRequests
        '
        Me.rgRequests.ItemLinks.Add(Me.rbFilterRequests)
        Me.rgRequests.Name = "rgRequests"
        Me.rgRequests.ShowCaptionButton = False
        Me.rgRequests.Text = "Requests"
        '
        'rgFilterDates
        '
        Me.rgFilterDates.ItemLinks.Add(Me.rbFilterPastDue)
        Me.rgFilterDates.ItemLinks.Add(Me.btnFilterDoneWeek)
        Me.rgFilterDates.Name = "rgFilterDates"
        Me.rgFilterDates.ShowCaptionButton = False
        Me.rgFilterDates.Text = "Date/Time"
        '
        'rgWizard
        '
        Me.rgWizard.ItemLinks.Add(Me.rbFilterWizard)
        Me.rgWizard.Name = "rgWizard"
        Me.rgWizard.ShowCaptionButton = False
        Me.rgWizard.Text = "Wizard"
        '
        'rgGeneralFilters
        '
        Me.rgGeneralFilters.ItemLinks.Add(Me.rbDefaultFilter)
        Me.rgGeneralFilters.ItemLinks.Add(Me.rbShowAll)
        Me.rgGeneralFilters.ItemLinks.Add(Me.rbAllOpen)
        Me.rgGeneralFilters.ItemLinks.Add(Me.rbFilterOnHold)
        Me.rgGeneralFilters.ItemLinks.Add(Me.rmFilterDone)
        Me.rgGeneralFilters.Name = "rgGeneralFilters"
        Me.rgGeneralFilters.ShowCaptionButton = False
        Me.rgGeneralFilters.Text = "General Filters"
        '
        'rgFilterRecur
        '
        Me.rgFilterRecur.ItemLinks.Add(Me.rbFilterNoRegenerated)
        Me.rgFilterRecur.ItemLinks.Add(Me.rbFilterSameName)
        Me.rgFilterRecur.Name = "rgFilterRecur"
        Me.rgFilterRecur.ShowCaptionButton = False
        Me.rgFilterRecur.Text = "Recurring Work Orders"
        '
        'rbFilterAssignments
        '
        Me.rbFilterAssignments.ItemLinks.Add(Me.rmFilterAssignments)
        Me.rbFilterAssignments.Name = "rbFilterAssignments"
        Me.rbFilterAssignments.ShowCaptionButton = False
        Me.rbFilterAssignments.Text = "Assignments"
        '
        'rpageInstructions
        '
        Me.rpageInstructions.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rgAddEditInstructions, Me.rgInsPrint})
        Me.rpageInstructions.Name = "rpageInstructions"
        Me.rpageInstructions.Text = "Instructions"
        '
        'rgAddEditInstructions
        '
        Me.rgAddEditInstructions.ItemLinks.Add(Me.rbInstructionSafety)
        Me.rgAddEditInstructions.ItemLinks.Add(Me.rbPMInstructions)
        Me.rgAddEditInstructions.ItemLinks.Add(Me.rbCommentsInstructions)
        Me.rgAddEditInstructions.Name = "rgAddEditInstructions"
        Me.rgAddEditInstructions.ShowCaptionButton = False
        Me.rgAddEditInstructions.Text = "Add and Edit Instructions"
        '
        'rgInsPrint
        '
        Me.rgInsPrint.ItemLinks.Add(Me.rmPrintInst)
        Me.rgInsPrint.Name = "rgInsPrint"
        Me.rgInsPrint.ShowCaptionButton = False
        Me.rgInsPrint.Text = "Print"
        '
        'rpReports
        '
        Me.rpReports.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rgRptWizards, Me.rgRptCurrent, Me.rgCompletedRpts, Me.rgMechanics, Me.rgRptOpened})
        Me.rpReports.Name = "rpReports"
        Me.rpReports.Text = "Reports"
        '
        'rgRptWizards
        '
        Me.rgRptWizards.ItemLinks.Add(Me.rbRptMainSummary)
        Me.rgRptWizards.Name = "rgRptWizards"
        Me.rgRptWizards.ShowCaptionButton = False
        Me.rgRptWizards.Text = "Wizard"
        '
        'rgRptCurrent
        '
        Me.rgRptCurrent.ItemLinks.Add(Me.rmRptCurrent)
        Me.rgRptCurrent.Name = "rgRptCurrent"
        Me.rgRptCurrent.ShowCaptionButton = False
        Me.rgRptCurrent.Text = "Current"
        '
        'rgCompletedRpts
        '
        Me.rgCompletedRpts.ItemLinks.Add(Me.rmCompletedWO)
        Me.rgCompletedRpts.ItemLinks.Add(Me.rmWOSummaryRpt)
        Me.rgCompletedRpts.Name = "rgCompletedRpts"
        Me.rgCompletedRpts.ShowCaptionButton = False
        Me.rgCompletedRpts.Text = "Completed"
        '
        'rgMechanics
        '
        Me.rgMechanics.ItemLinks.Add(Me.rmRptResouces)
        Me.rgMechanics.ItemLinks.Add(Me.rmRptLaborTime)
        Me.rgMechanics.Name = "rgMechanics"
        Me.rgMechanics.ShowCaptionButton = False
        Me.rgMechanics.Text = "Mechanics and Labor"
        '
        'rgRptOpened
        '
        Me.rgRptOpened.ItemLinks.Add(Me.rmRptOpenWorkOrders)
        Me.rgRptOpened.Name = "rgRptOpened"
        Me.rgRptOpened.ShowCaptionButton = False
        Me.rgRptOpened.Text = "Opened"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.lblCurrentRecord)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.lblRecordxOFx)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 647)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1008, 27)
        '
        'ckFilterRow
        '
        Me.ckFilterRow.EditValue = True
        Me.ckFilterRow.Location = New System.Drawing.Point(261, 10)
        Me.ckFilterRow.MenuManager = Me.RibbonControl1
        Me.ckFilterRow.Name = "ckFilterRow"
        Me.ckFilterRow.Properties.Caption = "Show Filter Row"
        Me.ckFilterRow.Size = New System.Drawing.Size(112, 15)
        Me.ckFilterRow.TabIndex = 10
        '
        'txtBarcodeFind
        '
        Me.txtBarcodeFind.Location = New System.Drawing.Point(90, 9)
        Me.txtBarcodeFind.MenuManager = Me.RibbonControl1
        Me.txtBarcodeFind.Name = "txtBarcodeFind"
        Me.txtBarcodeFind.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)})
        Me.txtBarcodeFind.Size = New System.Drawing.Size(151, 20)
        Me.txtBarcodeFind.TabIndex = 12
        '
        'gridLookup
        '
        Me.gridLookup.AllowRestoreSelectionAndFocusedRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.gridLookup.DataSource = Me.bsWorkOrders
        Me.gridLookup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLookup.Location = New System.Drawing.Point(0, 0)
        Me.gridLookup.MainView = Me.GridView4
        Me.gridLookup.MenuManager = Me.RibbonControl1
        Me.gridLookup.Name = "gridLookup"
        Me.gridLookup.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemImageComboBox1, Me.RepositoryItemImageComboBoxPriority, Me.RepositoryItemProgressBar1, Me.EmployLookUpEdit, Me.gridcboTaskTypes, Me.RepositoryTaskTypes})
        Me.gridLookup.Size = New System.Drawing.Size(1002, 437)
        Me.gridLookup.TabIndex = 1
        Me.gridLookup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'bsWorkOrders
        '
        Me.bsWorkOrders.DataMember = "WorkOrders"
        Me.bsWorkOrders.DataSource = Me.SyraTia
        '
        'SyraTia
        '
        Me.SyraTia.DataSetName = "SyraTia"
        Me.SyraTia.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridView4
        '
        Me.GridView4.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colUniqueID, Me.colWOType, Me.colStartDate, Me.colEndDate, Me.colSubject, Me.colLocation, Me.colDescription, Me.colStatus, Me.colLabel, Me.colResourceID, Me.colReminderInfo, Me.colCustomField1, Me.colTaskID, Me.colPriority, Me.colEstDownTime, Me.colDateCreated, Me.colStartTime, Me.colEndTime, Me.colRecurXX, Me.colGenerateWhenDone, Me.colGenerated, Me.colAssetID1, Me.colAssetType1, Me.colAssetName1, Me.colAssign1, Me.colAssign2, Me.colAssign3, Me.colRequester, Me.colRequesterEmail, Me.colRequesterPhone, Me.colClassification, Me.colRepairCode, Me.colAccount, Me.colProject, Me.colRequesterSendMail, Me.colAutoEmailAllow, Me.colAutoEmailSent, Me.colPMMember, Me.colPMGroupID, Me.colUserCap1, Me.colUserCap2, Me.colUserVal1, Me.colUserVal2, Me.colSafetyID, Me.colComments1, Me.colCompletionDate, Me.colCompletedBy, Me.colInspectedBy, Me.colAuditGroupID, Me.colMeterValue, Me.colNextMeter, Me.colActualDownTime, Me.colDelays, Me.colHistory, Me.colCostLabor, Me.colCostContractor, Me.colCostParts, Me.colCostTaxes, Me.colCostOther, Me.colCostTotal, Me.colManagerID, Me.colMeterWarning, Me.colParentID1, Me.colChildID, Me.colPercentDone})
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.GridControl = Me.gridLookup
        Me.GridView4.Images = Me.gridImages
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView4.OptionsView.ShowAutoFilterRow = True
        '
        'colUniqueID
        '
        Me.colUniqueID.FieldName = "UniqueID"
        Me.colUniqueID.Name = "colUniqueID"
        Me.colUniqueID.OptionsColumn.AllowEdit = False
        Me.colUniqueID.OptionsColumn.ShowInCustomizationForm = False
        Me.colUniqueID.Width = 48
        '
        'colWOType
        '
        Me.colWOType.ColumnEdit = Me.RepositoryTaskTypes
        Me.colWOType.FieldName = "WOType"
        Me.colWOType.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.colWOType.Name = "colWOType"
        Me.colWOType.OptionsColumn.AllowEdit = False
        Me.colWOType.Visible = True
        Me.colWOType.VisibleIndex = 0
        Me.colWOType.Width = 26
        '
        'RepositoryTaskTypes
        '
        Me.RepositoryTaskTypes.AutoHeight = False
        Me.RepositoryTaskTypes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryTaskTypes.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Planned Maint.", 0, 19), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Recurring #1", 1, 20), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Recurring #2", 2, 21), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Recurring #3", 3, 22), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Contractor PM", 4, 23), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Contractor WO", 5, 24), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Repair #1", 6, 25), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Repair #2", 7, 26), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Repair #3", 8, 27), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Standard WO", 9, 28), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Emerg. Repair", 10, 29), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Urgent Repair", 11, 30)})
        Me.RepositoryTaskTypes.Name = "RepositoryTaskTypes"
        Me.RepositoryTaskTypes.SmallImages = Me.gridImages
        '
        'gridImages
        '
        Me.gridImages.ImageStream = CType(resources.GetObject("gridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.gridImages.TransparentColor = System.Drawing.Color.Transparent
        Me.gridImages.Images.SetKeyName(0, "Question16h.png")
        Me.gridImages.Images.SetKeyName(1, "Signature16h.png")
        Me.gridImages.Images.SetKeyName(2, "Shopping cart16h.png")
        Me.gridImages.Images.SetKeyName(3, "Mechanic_16.png")
        Me.gridImages.Images.SetKeyName(4, "Factory_16h.png")
        Me.gridImages.Images.SetKeyName(5, "Repair16h.png")
        Me.gridImages.Images.SetKeyName(6, "Pause1_16h.png")
        Me.gridImages.Images.SetKeyName(7, "Schedule_16.png")
        Me.gridImages.Images.SetKeyName(8, "Start2_16h.png")
        Me.gridImages.Images.SetKeyName(9, "Start flag 16h.png")
        Me.gridImages.Images.SetKeyName(10, "Cancel2_16h.png")
        Me.gridImages.Images.SetKeyName(11, "Empty yellow button16h.png")
        Me.gridImages.Images.SetKeyName(12, "Scheduled16h.png")
        Me.gridImages.Images.SetKeyName(13, "Priority16h.png")
        Me.gridImages.Images.SetKeyName(14, "Status 16h.png")
        Me.gridImages.Images.SetKeyName(15, "Problem16h.png")
        Me.gridImages.Images.SetKeyName(16, "arrow_up_red16h.png")
        Me.gridImages.Images.SetKeyName(17, "bullet_ball_glass_grey16h.png")
        Me.gridImages.Images.SetKeyName(18, "arrow_down_blue16h.png")
        Me.gridImages.Images.SetKeyName(19, "WO-0 PM.png")
        Me.gridImages.Images.SetKeyName(20, "WO-1.png")
        Me.gridImages.Images.SetKeyName(21, "WO-2.png")
        Me.gridImages.Images.SetKeyName(22, "WO-3.png")
        Me.gridImages.Images.SetKeyName(23, "WO-4 Contractor.png")
        Me.gridImages.Images.SetKeyName(24, "WO-5 Contracted.png")
        Me.gridImages.Images.SetKeyName(25, "WO-6.png")
        Me.gridImages.Images.SetKeyName(26, "WO-7.png")
        Me.gridImages.Images.SetKeyName(27, "WO-8.png")
        Me.gridImages.Images.SetKeyName(28, "WO-9 WO.png")
        Me.gridImages.Images.SetKeyName(29, "WO-10 Emerg.png")
        Me.gridImages.Images.SetKeyName(30, "WO-11 Urgent.png")
        '
        'colStartDate
        '
        Me.colStartDate.DisplayFormat.FormatString = "d"
        Me.colStartDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colStartDate.FieldName = "StartDate"
        Me.colStartDate.Name = "colStartDate"
        Me.colStartDate.OptionsColumn.AllowEdit = False
        Me.colStartDate.Visible = True
        Me.colStartDate.VisibleIndex = 5
        Me.colStartDate.Width = 48
        '
        'colEndDate
        '
        Me.colEndDate.DisplayFormat.FormatString = "d"
        Me.colEndDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colEndDate.FieldName = "EndDate"
        Me.colEndDate.Name = "colEndDate"
        Me.colEndDate.OptionsColumn.AllowEdit = False
        Me.colEndDate.Visible = True
        Me.colEndDate.VisibleIndex = 6
        Me.colEndDate.Width = 63
        '
        'colSubject
        '
        Me.colSubject.FieldName = "Subject"
        Me.colSubject.Name = "colSubject"
        Me.colSubject.OptionsColumn.AllowEdit = False
        Me.colSubject.Visible = True
        Me.colSubject.VisibleIndex = 4
        Me.colSubject.Width = 140
        '
        'colLocation
        '
        Me.colLocation.FieldName = "Location"
        Me.colLocation.Name = "colLocation"
        Me.colLocation.OptionsColumn.AllowEdit = False
        Me.colLocation.Visible = True
        Me.colLocation.VisibleIndex = 8
        Me.colLocation.Width = 110
        '
        'colDescription
        '
        Me.colDescription.FieldName = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.OptionsColumn.AllowEdit = False
        Me.colDescription.Width = 98
        '
        'colStatus
        '
        Me.colStatus.ColumnEdit = Me.RepositoryItemImageComboBox1
        Me.colStatus.FieldName = "Status"
        Me.colStatus.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.colStatus.ImageIndex = 14
        Me.colStatus.Name = "colStatus"
        Me.colStatus.OptionsColumn.AllowEdit = False
        Me.colStatus.Visible = True
        Me.colStatus.VisibleIndex = 1
        Me.colStatus.Width = 25
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox1.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemImageComboBox1.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("New Request", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting Approval", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting on Parts", 2, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting on Labor", 3, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting on Production", 4, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting on Contractor", 5, 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("On Hold", 6, 6), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Ready", 7, 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("In Progress", 8, 8), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Completed", 9, 9), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Disapproved", 10, 10), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Other", 11, 11)})
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        Me.RepositoryItemImageComboBox1.SmallImages = Me.gridImages
        '
        'colLabel
        '
        Me.colLabel.FieldName = "Label"
        Me.colLabel.Name = "colLabel"
        Me.colLabel.OptionsColumn.AllowEdit = False
        '
        'colResourceID
        '
        Me.colResourceID.FieldName = "ResourceID"
        Me.colResourceID.Name = "colResourceID"
        Me.colResourceID.OptionsColumn.AllowEdit = False
        Me.colResourceID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colReminderInfo
        '
        Me.colReminderInfo.FieldName = "ReminderInfo"
        Me.colReminderInfo.Name = "colReminderInfo"
        Me.colReminderInfo.OptionsColumn.AllowEdit = False
        Me.colReminderInfo.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCustomField1
        '
        Me.colCustomField1.FieldName = "CustomField1"
        Me.colCustomField1.Name = "colCustomField1"
        Me.colCustomField1.OptionsColumn.AllowEdit = False
        Me.colCustomField1.OptionsColumn.ShowInCustomizationForm = False
        '
        'colTaskID
        '
        Me.colTaskID.FieldName = "TaskID"
        Me.colTaskID.Name = "colTaskID"
        Me.colTaskID.OptionsColumn.AllowEdit = False
        Me.colTaskID.Visible = True
        Me.colTaskID.VisibleIndex = 3
        Me.colTaskID.Width = 67
        '
        'colPriority
        '
        Me.colPriority.ColumnEdit = Me.RepositoryItemImageComboBoxPriority
        Me.colPriority.FieldName = "Priority"
        Me.colPriority.ImageAlignment = System.Drawing.StringAlignment.Center
        Me.colPriority.ImageIndex = 13
        Me.colPriority.Name = "colPriority"
        Me.colPriority.OptionsColumn.AllowEdit = False
        Me.colPriority.Visible = True
        Me.colPriority.VisibleIndex = 2
        Me.colPriority.Width = 21
        '
        'RepositoryItemImageComboBoxPriority
        '
        Me.RepositoryItemImageComboBoxPriority.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.RepositoryItemImageComboBoxPriority.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemImageComboBoxPriority.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Urgent", CType(0, Short), 15), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("High", CType(1, Short), 16), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Normal", CType(2, Short), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Low", CType(3, Short), 18)})
        Me.RepositoryItemImageComboBoxPriority.Name = "RepositoryItemImageComboBoxPriority"
        Me.RepositoryItemImageComboBoxPriority.SmallImages = Me.gridImages
        '
        'colEstDownTime
        '
        Me.colEstDownTime.FieldName = "EstDownTime"
        Me.colEstDownTime.Name = "colEstDownTime"
        Me.colEstDownTime.OptionsColumn.AllowEdit = False
        Me.colEstDownTime.OptionsColumn.ShowInCustomizationForm = False
        '
        'colDateCreated
        '
        Me.colDateCreated.FieldName = "DateCreated"
        Me.colDateCreated.Name = "colDateCreated"
        Me.colDateCreated.OptionsColumn.AllowEdit = False
        '
        'colStartTime
        '
        Me.colStartTime.FieldName = "StartTime"
        Me.colStartTime.Name = "colStartTime"
        Me.colStartTime.OptionsColumn.AllowEdit = False
        '
        'colEndTime
        '
        Me.colEndTime.FieldName = "EndTime"
        Me.colEndTime.Name = "colEndTime"
        Me.colEndTime.OptionsColumn.AllowEdit = False
        '
        'colRecurXX
        '
        Me.colRecurXX.FieldName = "RecurXX"
        Me.colRecurXX.Name = "colRecurXX"
        Me.colRecurXX.OptionsColumn.AllowEdit = False
        Me.colRecurXX.OptionsColumn.ShowInCustomizationForm = False
        '
        'colGenerateWhenDone
        '
        Me.colGenerateWhenDone.FieldName = "GenerateWhenDone"
        Me.colGenerateWhenDone.Name = "colGenerateWhenDone"
        Me.colGenerateWhenDone.OptionsColumn.AllowEdit = False
        Me.colGenerateWhenDone.OptionsColumn.ShowInCustomizationForm = False
        '
        'colGenerated
        '
        Me.colGenerated.FieldName = "Generated"
        Me.colGenerated.Name = "colGenerated"
        Me.colGenerated.OptionsColumn.AllowEdit = False
        Me.colGenerated.OptionsColumn.ShowInCustomizationForm = False
        '
        'colAssetID1
        '
        Me.colAssetID1.FieldName = "AssetID"
        Me.colAssetID1.Name = "colAssetID1"
        Me.colAssetID1.OptionsColumn.AllowEdit = False
        Me.colAssetID1.OptionsColumn.ShowInCustomizationForm = False
        '
        'colAssetType1
        '
        Me.colAssetType1.FieldName = "AssetType"
        Me.colAssetType1.Name = "colAssetType1"
        Me.colAssetType1.OptionsColumn.AllowEdit = False
        Me.colAssetType1.OptionsColumn.ShowInCustomizationForm = False
        '
        'colAssetName1
        '
        Me.colAssetName1.FieldName = "AssetName"
        Me.colAssetName1.Name = "colAssetName1"
        Me.colAssetName1.OptionsColumn.AllowEdit = False
        '
        'colAssign1
        '
        Me.colAssign1.ColumnEdit = Me.EmployLookUpEdit
        Me.colAssign1.FieldName = "Assign1"
        Me.colAssign1.Name = "colAssign1"
        Me.colAssign1.OptionsColumn.AllowEdit = False
        '
        'EmployLookUpEdit
        '
        Me.EmployLookUpEdit.AutoHeight = False
        Me.EmployLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.EmployLookUpEdit.DataSource = Me.bsEmployees
        Me.EmployLookUpEdit.DisplayMember = "FullName"
        Me.EmployLookUpEdit.Name = "EmployLookUpEdit"
        Me.EmployLookUpEdit.NullText = " "
        Me.EmployLookUpEdit.ValueMember = "EmployID"
        '
        'bsEmployees
        '
        Me.bsEmployees.DataMember = "Employees1"
        Me.bsEmployees.DataSource = Me.MCMainDataSet
        '
        'MCMainDataSet
        '
        Me.MCMainDataSet.DataSetName = "MCMainDataSet"
        Me.MCMainDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'colAssign2
        '
        Me.colAssign2.ColumnEdit = Me.EmployLookUpEdit
        Me.colAssign2.FieldName = "Assign2"
        Me.colAssign2.Name = "colAssign2"
        Me.colAssign2.OptionsColumn.AllowEdit = False
        '
        'colAssign3
        '
        Me.colAssign3.ColumnEdit = Me.EmployLookUpEdit
        Me.colAssign3.FieldName = "Assign3"
        Me.colAssign3.Name = "colAssign3"
        Me.colAssign3.OptionsColumn.AllowEdit = False
        '
        'colRequester
        '
        Me.colRequester.FieldName = "Requester"
        Me.colRequester.Name = "colRequester"
        Me.colRequester.OptionsColumn.AllowEdit = False
        '
        'colRequesterEmail
        '
        Me.colRequesterEmail.FieldName = "RequesterEmail"
        Me.colRequesterEmail.Name = "colRequesterEmail"
        Me.colRequesterEmail.OptionsColumn.AllowEdit = False
        Me.colRequesterEmail.OptionsColumn.ShowInCustomizationForm = False
        '
        'colRequesterPhone
        '
        Me.colRequesterPhone.FieldName = "RequesterPhone"
        Me.colRequesterPhone.Name = "colRequesterPhone"
        Me.colRequesterPhone.OptionsColumn.AllowEdit = False
        Me.colRequesterPhone.OptionsColumn.ShowInCustomizationForm = False
        '
        'colClassification
        '
        Me.colClassification.FieldName = "Classification"
        Me.colClassification.Name = "colClassification"
        Me.colClassification.OptionsColumn.AllowEdit = False
        Me.colClassification.Visible = True
        Me.colClassification.VisibleIndex = 9
        Me.colClassification.Width = 138
        '
        'colRepairCode
        '
        Me.colRepairCode.FieldName = "RepairCode"
        Me.colRepairCode.Name = "colRepairCode"
        Me.colRepairCode.OptionsColumn.AllowEdit = False
        Me.colRepairCode.OptionsColumn.ShowInCustomizationForm = False
        '
        'colAccount
        '
        Me.colAccount.FieldName = "Account"
        Me.colAccount.Name = "colAccount"
        Me.colAccount.OptionsColumn.AllowEdit = False
        Me.colAccount.Visible = True
        Me.colAccount.VisibleIndex = 10
        Me.colAccount.Width = 141
        '
        'colProject
        '
        Me.colProject.FieldName = "Project"
        Me.colProject.Name = "colProject"
        Me.colProject.OptionsColumn.AllowEdit = False
        Me.colProject.Visible = True
        Me.colProject.VisibleIndex = 11
        Me.colProject.Width = 161
        '
        'colRequesterSendMail
        '
        Me.colRequesterSendMail.FieldName = "RequesterSendMail"
        Me.colRequesterSendMail.Name = "colRequesterSendMail"
        Me.colRequesterSendMail.OptionsColumn.AllowEdit = False
        Me.colRequesterSendMail.OptionsColumn.ShowInCustomizationForm = False
        '
        'colAutoEmailAllow
        '
        Me.colAutoEmailAllow.FieldName = "AutoEmailAllow"
        Me.colAutoEmailAllow.Name = "colAutoEmailAllow"
        Me.colAutoEmailAllow.OptionsColumn.AllowEdit = False
        Me.colAutoEmailAllow.OptionsColumn.ShowInCustomizationForm = False
        '
        'colAutoEmailSent
        '
        Me.colAutoEmailSent.FieldName = "AutoEmailSent"
        Me.colAutoEmailSent.Name = "colAutoEmailSent"
        Me.colAutoEmailSent.OptionsColumn.AllowEdit = False
        Me.colAutoEmailSent.OptionsColumn.ShowInCustomizationForm = False
        '
        'colPMMember
        '
        Me.colPMMember.FieldName = "PMMember"
        Me.colPMMember.Name = "colPMMember"
        Me.colPMMember.OptionsColumn.AllowEdit = False
        Me.colPMMember.OptionsColumn.ShowInCustomizationForm = False
        '
        'colPMGroupID
        '
        Me.colPMGroupID.FieldName = "PMGroupID"
        Me.colPMGroupID.Name = "colPMGroupID"
        Me.colPMGroupID.OptionsColumn.AllowEdit = False
        Me.colPMGroupID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colUserCap1
        '
        Me.colUserCap1.FieldName = "UserCap1"
        Me.colUserCap1.Name = "colUserCap1"
        Me.colUserCap1.OptionsColumn.AllowEdit = False
        Me.colUserCap1.OptionsColumn.ShowInCustomizationForm = False
        '
        'colUserCap2
        '
        Me.colUserCap2.FieldName = "UserCap2"
        Me.colUserCap2.Name = "colUserCap2"
        Me.colUserCap2.OptionsColumn.AllowEdit = False
        Me.colUserCap2.OptionsColumn.ShowInCustomizationForm = False
        '
        'colUserVal1
        '
        Me.colUserVal1.FieldName = "UserVal1"
        Me.colUserVal1.Name = "colUserVal1"
        Me.colUserVal1.OptionsColumn.AllowEdit = False
        '
        'colUserVal2
        '
        Me.colUserVal2.FieldName = "UserVal2"
        Me.colUserVal2.Name = "colUserVal2"
        Me.colUserVal2.OptionsColumn.AllowEdit = False
        '
        'colSafetyID
        '
        Me.colSafetyID.FieldName = "SafetyID"
        Me.colSafetyID.Name = "colSafetyID"
        Me.colSafetyID.OptionsColumn.AllowEdit = False
        Me.colSafetyID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colComments1
        '
        Me.colComments1.FieldName = "Comments1"
        Me.colComments1.Name = "colComments1"
        Me.colComments1.OptionsColumn.AllowEdit = False
        Me.colComments1.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCompletionDate
        '
        Me.colCompletionDate.FieldName = "CompletionDate"
        Me.colCompletionDate.Name = "colCompletionDate"
        Me.colCompletionDate.OptionsColumn.AllowEdit = False
        '
        'colCompletedBy
        '
        Me.colCompletedBy.FieldName = "CompletedBy"
        Me.colCompletedBy.Name = "colCompletedBy"
        Me.colCompletedBy.OptionsColumn.AllowEdit = False
        '
        'colInspectedBy
        '
        Me.colInspectedBy.FieldName = "InspectedBy"
        Me.colInspectedBy.Name = "colInspectedBy"
        Me.colInspectedBy.OptionsColumn.AllowEdit = False
        '
        'colAuditGroupID
        '
        Me.colAuditGroupID.FieldName = "AuditGroupID"
        Me.colAuditGroupID.Name = "colAuditGroupID"
        Me.colAuditGroupID.OptionsColumn.AllowEdit = False
        Me.colAuditGroupID.OptionsColumn.ShowInCustomizationForm = False
        '
        'colMeterValue
        '
        Me.colMeterValue.FieldName = "MeterValue"
        Me.colMeterValue.Name = "colMeterValue"
        Me.colMeterValue.OptionsColumn.AllowEdit = False
        '
        'colNextMeter
        '
        Me.colNextMeter.FieldName = "NextMeter"
        Me.colNextMeter.Name = "colNextMeter"
        Me.colNextMeter.OptionsColumn.AllowEdit = False
        Me.colNextMeter.OptionsColumn.ShowInCustomizationForm = False
        '
        'colActualDownTime
        '
        Me.colActualDownTime.FieldName = "ActualDownTime"
        Me.colActualDownTime.Name = "colActualDownTime"
        Me.colActualDownTime.OptionsColumn.AllowEdit = False
        '
        'colDelays
        '
        Me.colDelays.FieldName = "Delays"
        Me.colDelays.Name = "colDelays"
        Me.colDelays.OptionsColumn.AllowEdit = False
        '
        'colHistory
        '
        Me.colHistory.FieldName = "History"
        Me.colHistory.Name = "colHistory"
        Me.colHistory.OptionsColumn.AllowEdit = False
        Me.colHistory.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCostLabor
        '
        Me.colCostLabor.FieldName = "CostLabor"
        Me.colCostLabor.Name = "colCostLabor"
    End Sub

End Class
