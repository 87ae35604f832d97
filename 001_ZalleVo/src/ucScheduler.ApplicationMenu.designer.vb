Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucScheduler))
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrimaryAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssign1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssign2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAssign3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbiManger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupScheduling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateCreated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbldateStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageOptions.SuspendLayout()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.bsWOVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContractor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsWOAttach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValue2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaption2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValue1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaption1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPMGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRepairCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckEmailSent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUseAutoEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPMGroupMember.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuditGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboClassification.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClassification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAuditGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupPMGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPMGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupRepairCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRepairCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupCustomFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCaption1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblValue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCaption2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblValue2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupWorkResources, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgrpLaborParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpContractor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContractor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupMailList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layTabAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageInstructions.SuspendLayout()
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl3.SuspendLayout()
        CType(Me.txtInstructions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridInstructions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsWOInstructions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSafetyIns.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupSafetyInstructions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupWorkToPerform, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageStatus.SuspendLayout()
        CType(Me.LayoutControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl4.SuspendLayout()
        CType(Me.SpinPercentage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDelays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboActHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboActMinutes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInspectedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompletedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateCompleted.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCostLabor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCostContractor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCostOther.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCostParts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCostTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalCosts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupCompletion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateCompleted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompletedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInspectedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMeterValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboActualMins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboActualHrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupCosts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostLabor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostContractor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostTaxes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCostTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDoNotRegenerate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'smallImages
        '
        Me.smallImages.ImageStream = CType(resources.GetObject("smallImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.smallImages.TransparentColor = System.Drawing.Color.Transparent
        Me.smallImages.Images.SetKeyName(0, "Copy16.png")
        Me.smallImages.Images.SetKeyName(1, "Cut16.png")
        Me.smallImages.Images.SetKeyName(2, "Find16.png")
        Me.smallImages.Images.SetKeyName(3, "FindNext16.png")
        Me.smallImages.Images.SetKeyName(4, "categories16.ico")
        Me.smallImages.Images.SetKeyName(5, "sigma_accounting_industry_16.png")
        Me.smallImages.Images.SetKeyName(6, "checkbox.png")
        Me.smallImages.Images.SetKeyName(7, "gauge.png")
        Me.smallImages.Images.SetKeyName(8, "impressions_general_calendar_16.png")
        Me.smallImages.Images.SetKeyName(9, "insert16_h.png")
        Me.smallImages.Images.SetKeyName(10, "delete16_h.png")
        Me.smallImages.Images.SetKeyName(11, "post16_h.png")
        Me.smallImages.Images.SetKeyName(12, "cancel16_h.png")
        Me.smallImages.Images.SetKeyName(13, "first16_h.png")
        Me.smallImages.Images.SetKeyName(14, "previous16_h.png")
        Me.smallImages.Images.SetKeyName(15, "next16_h.png")
        Me.smallImages.Images.SetKeyName(16, "last16_h.png")
        Me.smallImages.Images.SetKeyName(17, "nut_and_bolt.png")
        Me.smallImages.Images.SetKeyName(18, "clock_pause.png")
        Me.smallImages.Images.SetKeyName(19, "moneybag_dollar.png")
        Me.smallImages.Images.SetKeyName(20, "box.png")
        Me.smallImages.Images.SetKeyName(21, "nut_and_bolt.png")
        Me.smallImages.Images.SetKeyName(22, "pie-chart.png")
        Me.smallImages.Images.SetKeyName(23, "wrench.png")
        Me.smallImages.Images.SetKeyName(24, "calculator.png")
        Me.smallImages.Images.SetKeyName(25, "document.png")
        Me.smallImages.Images.SetKeyName(26, "truck_red.png")
        Me.smallImages.Images.SetKeyName(27, "worker.png")
        Me.smallImages.Images.SetKeyName(28, "folder_blue.png")
        Me.smallImages.Images.SetKeyName(29, "folder_closed.png")
        Me.smallImages.Images.SetKeyName(30, "hourglass.png")
        Me.smallImages.Images.SetKeyName(31, "hourglass_pause.png")
        Me.smallImages.Images.SetKeyName(32, "lightbulb_on.png")
        Me.smallImages.Images.SetKeyName(33, "add2.png")
        Me.smallImages.Images.SetKeyName(34, "checks.png")
        Me.smallImages.Images.SetKeyName(35, "disk_blue.png")
        Me.smallImages.Images.SetKeyName(36, "refresh.png")
        Me.smallImages.Images.SetKeyName(37, "realvista_development_synchronization_16.png")
        Me.smallImages.Images.SetKeyName(38, "Paste16.png")
        Me.smallImages.Images.SetKeyName(39, "Envelope1_16.png")
        Me.smallImages.Images.SetKeyName(40, "Barcode scanning16.png")
        Me.smallImages.Images.SetKeyName(41, "Start flag16h.png")
        Me.smallImages.Images.SetKeyName(42, "History16h.png")
        Me.smallImages.Images.SetKeyName(43, "Time management_16h.png")
        Me.smallImages.Images.SetKeyName(44, "Overdue_16x16h.png")
        Me.smallImages.Images.SetKeyName(45, "wizard_16h.png")
        Me.smallImages.Images.SetKeyName(46, "Preview_16x16h.png")
        Me.smallImages.Images.SetKeyName(47, "_Help_16h.png")
        Me.smallImages.Images.SetKeyName(48, "_Help16h.png")
        Me.smallImages.Images.SetKeyName(49, "tablePrint16h.png")
        Me.smallImages.Images.SetKeyName(50, "table_save16h.png")
        Me.smallImages.Images.SetKeyName(51, "table_reset16h.png")
        Me.smallImages.Images.SetKeyName(52, "Done_Week16h.png")
        Me.smallImages.Images.SetKeyName(53, "PM_Group_16h.png")
        Me.smallImages.Images.SetKeyName(54, "about16_h.png")
        '
        'largeImages
        '
        Me.largeImages.ImageStream = CType(resources.GetObject("largeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.largeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.largeImages.Images.SetKeyName(0, "Paste32h.png")
        Me.largeImages.Images.SetKeyName(1, "Today_32x32h.png")
        Me.largeImages.Images.SetKeyName(2, "Generate_Options 32.png")
        Me.largeImages.Images.SetKeyName(3, "PMForm32x32h.png")
        Me.largeImages.Images.SetKeyName(4, "Mechanic_32h.png")
        Me.largeImages.Images.SetKeyName(5, "nut_and_bolt (brwn)32h.png")
        Me.largeImages.Images.SetKeyName(6, "Properties32h.png")
        Me.largeImages.Images.SetKeyName(7, "Close2_32h.png")
        Me.largeImages.Images.SetKeyName(8, "table_options32h.png")
        Me.largeImages.Images.SetKeyName(9, "table_print32h.png")
        Me.largeImages.Images.SetKeyName(10, "table_save32h.png")
        Me.largeImages.Images.SetKeyName(11, "Print32h.png")
        Me.largeImages.Images.SetKeyName(12, "PrintPreview32h.png")
        Me.largeImages.Images.SetKeyName(13, "QuickPrint32h.png")
        Me.largeImages.Images.SetKeyName(14, "export1_32h.png")
        Me.largeImages.Images.SetKeyName(15, "Refresh 32h.png")
        Me.largeImages.Images.SetKeyName(16, "2WorkOrder_Mail_32h.png")
        Me.largeImages.Images.SetKeyName(17, "2WorkOrder_Copy_32h.png")
        Me.largeImages.Images.SetKeyName(18, "2WorkOrder_Paste_32h.png")
        Me.largeImages.Images.SetKeyName(19, "Assets_32h.png")
        Me.largeImages.Images.SetKeyName(20, "Bearing_Bottle_32h.png")
        Me.largeImages.Images.SetKeyName(21, "2Work_Budget_32h.png")
        Me.largeImages.Images.SetKeyName(22, "Work_Calendar_32h.png")
        Me.largeImages.Images.SetKeyName(23, "2Work_Gantt32h.png")
        Me.largeImages.Images.SetKeyName(24, "mail_write_32h.png")
        Me.largeImages.Images.SetKeyName(25, "Documents32h.png")
        Me.largeImages.Images.SetKeyName(26, "2Work_PM_Group2_32h.png")
        Me.largeImages.Images.SetKeyName(27, "2Work_mechanic_32h.png")
        Me.largeImages.Images.SetKeyName(28, "2Work_Repair_Request_32h.png")
        Me.largeImages.Images.SetKeyName(29, "2WorkOrder_Sort_Filter_32h.png")
        Me.largeImages.Images.SetKeyName(30, "2WorkOrders_Sort_Filter_All_32h.png")
        Me.largeImages.Images.SetKeyName(31, "2WorkOrder_Alarm_32h.png")
        Me.largeImages.Images.SetKeyName(32, "2WorkOrder_Open_32h.png")
        Me.largeImages.Images.SetKeyName(33, "2WorkOrder_Pause_32h.png")
        Me.largeImages.Images.SetKeyName(34, "2WorkOrder_Checked_32h.png")
        Me.largeImages.Images.SetKeyName(35, "2WorkOrders_SortFilter_Same_32h.png")
        Me.largeImages.Images.SetKeyName(36, "2Work_Resources_32h.png")
        Me.largeImages.Images.SetKeyName(37, "2Work_Safety_Instructions_32h.png")
        Me.largeImages.Images.SetKeyName(38, "2Work_Recurring_32h.png")
        Me.largeImages.Images.SetKeyName(39, "2Work_Instructions_32h.png")
        Me.largeImages.Images.SetKeyName(40, "FilterWizard_32h.png")
        Me.largeImages.Images.SetKeyName(41, "Report Wizard 32h.png")
        Me.largeImages.Images.SetKeyName(42, "2WorkOrder_Wrench_32.png")
        Me.largeImages.Images.SetKeyName(43, "2WorkOrder_Completed_Red_32h.png")
        Me.largeImages.Images.SetKeyName(44, "2WorkOrder_Report_32h.png")
        Me.largeImages.Images.SetKeyName(45, "2WorkOrder_Hours_32h.png")
        Me.largeImages.Images.SetKeyName(46, "2WorkOrder_Open_32h.png")
        Me.largeImages.Images.SetKeyName(47, "Work_Sort_All_32h.png")
        Me.largeImages.Images.SetKeyName(48, "Add_WO_32h.png")
        Me.largeImages.Images.SetKeyName(49, "WO_Save_32h.png")
        Me.largeImages.Images.SetKeyName(50, "2Work_Generate_Today_32h.png")
        Me.largeImages.Images.SetKeyName(51, "2Work_Generate_Preferences_32h.png")
        Me.largeImages.Images.SetKeyName(52, "2WorkOrder_Parts_Red_32h.png")
        Me.largeImages.Images.SetKeyName(53, "2WorkOrder_Labor_Red_32h.png")
        Me.largeImages.Images.SetKeyName(54, "Find32.png")
        Me.largeImages.Images.SetKeyName(55, "Mail List_32h.png")
        Me.largeImages.Images.SetKeyName(56, "Timetable 32h.png")
        Me.largeImages.Images.SetKeyName(57, "History32h.png")
        Me.largeImages.Images.SetKeyName(58, "Start flag 32h.png")
        Me.largeImages.Images.SetKeyName(59, "table-undo32h.png")
        Me.largeImages.Images.SetKeyName(60, "2WorkOrder_Finish_32h.png")
        Me.largeImages.Images.SetKeyName(61, "Done_Week32h.png")
        Me.largeImages.Images.SetKeyName(62, "Database32x32h.png")
        Me.largeImages.Images.SetKeyName(63, "GenerateNew32h.png")
        Me.largeImages.Images.SetKeyName(64, "InstructionsPrint32h.png")
        '
        'TabControl
        '
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 142)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedTabPage = Me.tabLookup
        Me.TabControl.Size = New System.Drawing.Size(1008, 505)
        Me.TabControl.TabIndex = 0
        Me.TabControl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabLookup, Me.tabDetails, Me.pageOptions, Me.PageInstructions, Me.pageStatus})
        '
        'tabLookup
        '
        Me.tabLookup.Controls.Add(Me.SplitContainerControl1)
        Me.tabLookup.Name = "tabLookup"
        Me.tabLookup.Size = New System.Drawing.Size(1002, 477)
        Me.tabLookup.Text = "Lookup"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnBarcode)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.ckShowGrouping)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.ckFilterRow)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtBarcodeFind)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gridLookup)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1002, 477)
        Me.SplitContainerControl1.SplitterPosition = 35
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'btnBarcode
        '
        Me.btnBarcode.ImageIndex = 40
        Me.btnBarcode.ImageList = Me.smallImages
        Me.btnBarcode.Location = New System.Drawing.Point(15, 9)
        Me.btnBarcode.Name = "btnBarcode"
        Me.btnBarcode.Size = New System.Drawing.Size(69, 20)
        Me.btnBarcode.TabIndex = 13
        Me.btnBarcode.Text = "Lookup"
        '
        'ckShowGrouping
        '
        Me.ckShowGrouping.EditValue = True
        Me.ckShowGrouping.Location = New System.Drawing.Point(424, 10)
        Me.ckShowGrouping.MenuManager = Me.RibbonControl1
        Me.ckShowGrouping.Name = "ckShowGrouping"
        Me.ckShowGrouping.Properties.Caption = "Show Grouping"
        Me.ckShowGrouping.Size = New System.Drawing.Size(107, 15)
        Me.ckShowGrouping.TabIndex = 11
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonDropDownControl = Me.ApplicationMenu1
        Me.RibbonControl1.ApplicationButtonText = "File"
        Me.RibbonControl1.ApplicationCaption = "Maintenance Scheduler"
        Me.RibbonControl1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("HomePage", New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")), New DevExpress.XtraBars.BarManagerCategory("GoTo", New System.Guid("336e9dba-30e1-44cb-9dd1-2b7da1cb27e6")), New DevExpress.XtraBars.BarManagerCategory("FileMenu", New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3"))})
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Images = Me.smallImages
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.rbPaste, Me.rbCut, Me.rbCopy, Me.rbGenerateToday, Me.rmGenerateOptions, Me.rbGenerateDates, Me.rbGenerateClasses, Me.rbGenerateLocation, Me.rbWorkParts, Me.rbWorkLabor, Me.rmRecur, Me.rbRecurMeter, Me.rbRecurChangeGenerated, Me.BarCurrentRecord, Me.rbWOSetup, Me.rbExit, Me.rbSaveGrid, Me.rbPrintGrid, Me.rmGridOptions, Me.mnPrintOptions, Me.rbPrintWorkOrder, Me.rbPrintPreview, Me.rbQuickPrint, Me.rbExportWorkOrder, Me.rbRefresh, Me.rbDBMoveFirst, Me.rbDBMovePrevious, Me.rbDBMoveNext, Me.rbDBMoveLast, Me.rbDBAddNew, Me.rbDBDeleteRecord, Me.rbDBPostChanges, Me.rbDBCancelEdit, Me.BarRecordxOfx, Me.rbMailWorkOrder, Me.rbCopyWorkOrder, Me.rbPasteWorkOrder, Me.rbGoToMechanics, Me.rbGoToInventory, Me.rbGoToAssets, Me.rbGoToWOPlanner, Me.rbGoToWOCalendar, Me.rbGoToPMGroups, Me.rbGoToBudgets, Me.rbGoToDocs, Me.rbGoToMailComposer, Me.rbFilterRequests, Me.rbDefaultFilter, Me.rbShowAll, Me.rbFilterPastDue, Me.rbAllOpen, Me.rbFilterOnHold, Me.rbFilterNoRegenerated, Me.rbFilterSameName, Me.rbSortSameAll, Me.rbSortSameOpenOnly, Me.rbSortSameClosed, Me.rnSortSameRegenerate, Me.rbFilterMechanics, Me.rmFilterAssignments, Me.rbFilterAssets, Me.rbFilterClassifications, Me.rbFilterLocations, Me.rbInstructionSafety, Me.rbPMInstructions, Me.rbCommentsInstructions, Me.rbFilterWizard, Me.rmRptWizards, Me.rmRptCurrent, Me.rbRptMainSummary, Me.rbWOCostsWizard, Me.rbRptDowntime, Me.rbRptWODetails, Me.rbRptWOInventory, Me.rbRptWOEstimatedCosts, Me.rmCompletedWO, Me.rmWOSummaryRpt, Me.rbRptDoneAnalysis, Me.rbRptRepairCodes, Me.rbRptEquipmentSummary, Me.rbRptCompletionSummary, Me.rmRptResouces, Me.rmRptLaborTime, Me.rmRptOpenWorkOrders, Me.rbRptOpenByMechanic, Me.rbRptClosedByMechanic, Me.rbRptProjectManHours, Me.rbRptActualManHours, Me.rbOpenByAsset, Me.rbRptOpenProjectedCosts, Me.rbRptPastDue, Me.rbRptWorkRequest, Me.rbBatchActions, Me.rbAddNew, Me.rbSaveChanges, Me.BarStaticItem1, Me.lblCurrentRecord, Me.lblRecordxOFx, Me.rbSearch, Me.rbEmailSetup, Me.rbTimeTracker, Me.rbRptTimeCard, Me.rbRptMechanicOverdue, Me.rbGridReset, Me.rbOpenWizard, Me.rbCompleteWorkOrder, Me.rmHelp, Me.rbHelp, Me.rbBrowseHelp, Me.rmFilterDone, Me.rbFilterDone30, Me.rbFilterAllDone, Me.rbEditCreationDate, Me.btnFilterDoneWeek, Me.rbDatesSummany, Me.rmFilterPMGroups, Me.rbFilterPMGroupAll, Me.rbFilterPMGroupOpen, Me.rmDatabaseOptions, Me.rbDeleteDateRange, Me.rbGenerateNew, Me.rbOpenRelatedWO, Me.rmPrintInst, Me.rbPrintPMIns, Me.rbPrintSafeIns, Me.rbPrintWorkIns, Me.rbAbout, Me.rbRptManHoursCompare, Me.rbAssetLocationReport, Me.rbWOAutoIndex, Me.rbAddToCurrent})
        Me.RibbonControl1.LargeImages = Me.largeImages
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 141
        Me.RibbonControl1.MiniToolbars.Add(Me.RibbonMiniToolbar1)
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.PageHeaderItemLinks.Add(Me.rmHelp)
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rpHome, Me.pageWorkOrders, Me.rbGoTo, Me.rpageFilters, Me.rpageInstructions, Me.rpReports})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.Size = New System.Drawing.Size(1008, 142)
        Me.RibbonControl1.StatusBar = Me.RibbonStatusBar1
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbDBMoveFirst)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbDBMovePrevious)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbDBMoveNext)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbDBMoveLast)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbDBAddNew, True)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbDBDeleteRecord)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbDBPostChanges, True)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbDBCancelEdit)
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Above
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.ItemLinks.Add(Me.mnPrintOptions)
        Me.ApplicationMenu1.ItemLinks.Add(Me.rbWOSetup, True)
        Me.ApplicationMenu1.ItemLinks.Add(Me.rbEmailSetup)
        Me.ApplicationMenu1.ItemLinks.Add(Me.rbExportWorkOrder, True)
        Me.ApplicationMenu1.ItemLinks.Add(Me.rmGridOptions, True)
        Me.ApplicationMenu1.ItemLinks.Add(Me.rmDatabaseOptions, True)
        Me.ApplicationMenu1.ItemLinks.Add(Me.rbExit, True)
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        Me.ApplicationMenu1.Ribbon = Me.RibbonControl1
        '
        'mnPrintOptions
        '
        Me.mnPrintOptions.Caption = "Print"
        Me.mnPrintOptions.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.mnPrintOptions.Description = "Provides various print options"
        Me.mnPrintOptions.Id = 22
        Me.mnPrintOptions.LargeImageIndex = 11
        Me.mnPrintOptions.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintWorkOrder), New DevExpress.XtraBars.LinkPersistInfo(Me.rbQuickPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintPreview)})
        Me.mnPrintOptions.Name = "mnPrintOptions"
        '
        'rbPrintWorkOrder
        '
        Me.rbPrintWorkOrder.Caption = "Print Work Order"
        Me.rbPrintWorkOrder.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.rbPrintWorkOrder.Description = "Select a printer, number of copies, and other printing options before printing"
        Me.rbPrintWorkOrder.Hint = "Ctrl+P"
        Me.rbPrintWorkOrder.Id = 23
        Me.rbPrintWorkOrder.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P))
        Me.rbPrintWorkOrder.LargeImageIndex = 11
        Me.rbPrintWorkOrder.Name = "rbPrintWorkOrder"
        Me.rbPrintWorkOrder.ShortcutKeyDisplayString = "Ctrl+P"
        ToolTipTitleItem7.Text = "Print  (Ctrl+P)"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Prints the selected work order"
        SuperToolTip3.Items.Add(ToolTipTitleItem7)
        SuperToolTip3.Items.Add(ToolTipItem7)
        Me.rbPrintWorkOrder.SuperTip = SuperToolTip3
        '
        'rbQuickPrint
        '
        Me.rbQuickPrint.Caption = "&Quick Print (Ctrl+Shift+P)"
        Me.rbQuickPrint.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.rbQuickPrint.Description = "Send the current work order to the default printer. "
        Me.rbQuickPrint.Id = 25
        Me.rbQuickPrint.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.P))
        Me.rbQuickPrint.LargeImageIndex = 13
        Me.rbQuickPrint.Name = "rbQuickPrint"
        ToolTipTitleItem8.Text = "Quick Print (Ctrl+Shoft+P)"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Print the current record directly to the default printer"
        SuperToolTip5.Items.Add(ToolTipTitleItem8)
        SuperToolTip5.Items.Add(ToolTipItem8)
        Me.rbQuickPrint.SuperTip = SuperToolTip5
        '
        'rbPrintPreview
        '
        Me.rbPrintPreview.Caption = "Print Preview"
        Me.rbPrintPreview.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.rbPrintPreview.Description = "Preview and make changes to pages before printing"
        Me.rbPrintPreview.Id = 24
        Me.rbPrintPreview.ImageIndex = 46
        Me.rbPrintPreview.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2))
        Me.rbPrintPreview.LargeImageIndex = 12
        Me.rbPrintPreview.Name = "rbPrintPreview"
        Me.rbPrintPreview.ShortcutKeyDisplayString = "Ctrl+F2"
        ToolTipTitleItem9.Text = "Print Preview  (Ctrl+F2)"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Provides a print preview of the current record"
        SuperToolTip7.Items.Add(ToolTipTitleItem9)
        SuperToolTip7.Items.Add(ToolTipItem9)
        Me.rbPrintPreview.SuperTip = SuperToolTip7
        '
        'rbWOSetup
        '
        Me.rbWOSetup.Caption = "Work Orders Setup"
        Me.rbWOSetup.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbWOSetup.Description = "Setup various work order options"
        Me.rbWOSetup.Id = 16
        Me.rbWOSetup.LargeImageIndex = 6
        Me.rbWOSetup.Name = "rbWOSetup"
        '
        'rbEmailSetup
        '
        Me.rbEmailSetup.Caption = "EMail Settings"
        Me.rbEmailSetup.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbEmailSetup.Description = "Edit email settings as it applies to the auto email feature"
        Me.rbEmailSetup.Id = 107
        Me.rbEmailSetup.LargeImageIndex = 6
        Me.rbEmailSetup.Name = "rbEmailSetup"
        '
        'rbExportWorkOrder
        '
        Me.rbExportWorkOrder.Caption = "Export Work Order"
        Me.rbExportWorkOrder.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.rbExportWorkOrder.Description = "Provides various export options for the current work order"
        Me.rbExportWorkOrder.Id = 26
        Me.rbExportWorkOrder.LargeImageIndex = 14
        Me.rbExportWorkOrder.Name = "rbExportWorkOrder"
        '
        'rmGridOptions
        '
        Me.rmGridOptions.Caption = "Main Lookup Grid Options"
        Me.rmGridOptions.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.rmGridOptions.Description = "Allows you save the current layout or print the grid"
        Me.rmGridOptions.Id = 21
        Me.rmGridOptions.LargeImageIndex = 8
        Me.rmGridOptions.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.rbPrintGrid), New DevExpress.XtraBars.LinkPersistInfo(Me.rbSaveGrid), New DevExpress.XtraBars.LinkPersistInfo(Me.rbGridReset)})
        Me.rmGridOptions.Name = "rmGridOptions"
        '
        'rbPrintGrid
        '
        Me.rbPrintGrid.Caption = "Print Lookup Grid"
        Me.rbPrintGrid.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.rbPrintGrid.Description = "Provides a print preview of the current lookup grid"
        Me.rbPrintGrid.Id = 19
        Me.rbPrintGrid.LargeImageIndex = 9
        Me.rbPrintGrid.Name = "rbPrintGrid"
        '
        'rbSaveGrid
        '
        Me.rbSaveGrid.Caption = "Save Grid Layout"
        Me.rbSaveGrid.CategoryGuid = New System.Guid("a3c6e1c2-de55-4254-8109-ff789ad6a9b3")
        Me.rbSaveGrid.Description = "Saves the current layout to be reopened on next load"
        Me.rbSaveGrid.Id = 18
        Me.rbSaveGrid.LargeImageIndex = 10
        Me.rbSaveGrid.Name = "rbSaveGrid"
        '
        'rbGridReset
        '
        Me.rbGridReset.Caption = "Reset Grid Layout"
        Me.rbGridReset.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbGridReset.Description = "Reset the lookup grid to default settings"
        Me.rbGridReset.Id = 111
        Me.rbGridReset.ImageIndex = 51
        Me.rbGridReset.LargeImageIndex = 59
        Me.rbGridReset.Name = "rbGridReset"
        '
        'rmDatabaseOptions
        '
        Me.rmDatabaseOptions.Caption = "Databases Options"
        Me.rmDatabaseOptions.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rmDatabaseOptions.Description = "Provides various database options"
        Me.rmDatabaseOptions.Id = 128
        Me.rmDatabaseOptions.LargeImageIndex = 62
        Me.rmDatabaseOptions.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.rbDeleteDateRange), New DevExpress.XtraBars.LinkPersistInfo(Me.rbWOAutoIndex)})
        Me.rmDatabaseOptions.Name = "rmDatabaseOptions"
        '
        'rbDeleteDateRange
        '
        Me.rbDeleteDateRange.Caption = "Delete Date Range"
        Me.rbDeleteDateRange.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbDeleteDateRange.Description = "Removes a date range of completed work orders from the database."
        Me.rbDeleteDateRange.Id = 129
        Me.rbDeleteDateRange.Name = "rbDeleteDateRange"
        '
        'rbWOAutoIndex
        '
        Me.rbWOAutoIndex.Caption = "Repair Work Orders Primary Index"
        Me.rbWOAutoIndex.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbWOAutoIndex.Description = "Adds or repairs the Work Orders Primary Index field"
        Me.rbWOAutoIndex.Id = 139
        Me.rbWOAutoIndex.Name = "rbWOAutoIndex"
        Me.rbWOAutoIndex.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'rbExit
        '
        Me.rbExit.Caption = "Exit"
        Me.rbExit.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbExit.Description = "Exit and close the module"
        Me.rbExit.Id = 17
        Me.rbExit.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4))
        Me.rbExit.LargeImageIndex = 7
        Me.rbExit.Name = "rbExit"
        ToolTipTitleItem12.Text = "Exit"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Close the Maintenance Scheduler module"
        SuperToolTip11.Items.Add(ToolTipTitleItem12)
        SuperToolTip11.Items.Add(ToolTipItem12)
        Me.rbExit.SuperTip = SuperToolTip11
        '
        'rbPaste
        '
        Me.rbPaste.Caption = "Paste"
        Me.rbPaste.Id = 1
        Me.rbPaste.LargeImageIndex = 0
        Me.rbPaste.Name = "rbPaste"
        '
        'rbCut
        '
        Me.rbCut.Caption = "Cut"
        Me.rbCut.Id = 2
        Me.rbCut.ImageIndex = 1
        Me.rbCut.Name = "rbCut"
        '
        'rbCopy
        '
        Me.rbCopy.Caption = "Copy"
        Me.rbCopy.Id = 3
        Me.rbCopy.ImageIndex = 0
        Me.rbCopy.Name = "rbCopy"
        '
        'rbGenerateToday
        '
        Me.rbGenerateToday.Caption = "Generate Today"
        Me.rbGenerateToday.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbGenerateToday.Id = 4
        Me.rbGenerateToday.ImageIndex = 8
        Me.rbGenerateToday.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T))
        Me.rbGenerateToday.LargeImageIndex = 1
        Me.rbGenerateToday.Name = "rbGenerateToday"
        ToolTipTitleItem10.Text = "Generate Today  (Ctrl+T)"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Shows all work orders scheduled to start today"
        SuperToolTip6.Items.Add(ToolTipTitleItem10)
        SuperToolTip6.Items.Add(ToolTipItem10)
        Me.rbGenerateToday.SuperTip = SuperToolTip6
        '
        'rmGenerateOptions
        '
        Me.rmGenerateOptions.Caption = "Generation Options"
        Me.rmGenerateOptions.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rmGenerateOptions.Id = 5
        Me.rmGenerateOptions.ImageIndex = 34
        Me.rmGenerateOptions.LargeImageIndex = 2
        Me.rmGenerateOptions.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.rbGenerateDates), New DevExpress.XtraBars.LinkPersistInfo(Me.rbGenerateClasses), New DevExpress.XtraBars.LinkPersistInfo(Me.rbGenerateLocation)})
        Me.rmGenerateOptions.Name = "rmGenerateOptions"
        ToolTipTitleItem11.Text = "Generate Options"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Provides various option for viewing and printing work orders"
        SuperToolTip4.Items.Add(ToolTipTitleItem11)
        SuperToolTip4.Items.Add(ToolTipItem11)
        Me.rmGenerateOptions.SuperTip = SuperToolTip4
        '
        'rbGenerateDates
        '
        Me.rbGenerateDates.Caption = "Generate by Dates"
        Me.rbGenerateDates.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbGenerateDates.Id = 7
        Me.rbGenerateDates.ImageIndex = 8
        Me.rbGenerateDates.Name = "rbGenerateDates"
        ToolTipTitleItem15.Text = "Generate by Dates"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Allows you to view and print all work orders that fall with a date range."
        SuperToolTip9.Items.Add(ToolTipTitleItem15)
        SuperToolTip9.Items.Add(ToolTipItem15)
        Me.rbGenerateDates.SuperTip = SuperToolTip9
        '
        'rbGenerateClasses
        '
        Me.rbGenerateClasses.Caption = "Generate by Classification"
        Me.rbGenerateClasses.CategoryGuid = New System.Guid("e638a8f4-b07d-41ef-a042-be1e3a4748c4")
        Me.rbGenerateClasses.Id = 8
        Me.rbGenerateClasses.ImageIndex = 4
    End Sub

End Class
