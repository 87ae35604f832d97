Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(982, 145)
        Me.LayoutControlGroup6.Text = "Work Instructions for Recurring Work Orders"
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.gridInstructions
        Me.LayoutControlItem35.CustomizationFormText = "LayoutControlItem35"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(216, 0)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(559, 79)
        Me.LayoutControlItem35.Text = "LayoutControlItem35"
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem35.TextToControlDistance = 0
        Me.LayoutControlItem35.TextVisible = False
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.btnEditPMIns
        Me.LayoutControlItem37.CustomizationFormText = "LayoutControlItem37"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(102, 79)
        Me.LayoutControlItem37.Text = "LayoutControlItem37"
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem37.TextToControlDistance = 0
        Me.LayoutControlItem37.TextVisible = False
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.dataInstructions
        Me.LayoutControlItem38.CustomizationFormText = "LayoutControlItem38"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(216, 79)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(262, 23)
        Me.LayoutControlItem38.Text = "LayoutControlItem38"
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem38.TextToControlDistance = 0
        Me.LayoutControlItem38.TextVisible = False
        '
        'EmptySpaceItem13
        '
        Me.EmptySpaceItem13.AllowHotTrack = False
        Me.EmptySpaceItem13.CustomizationFormText = "EmptySpaceItem13"
        Me.EmptySpaceItem13.Location = New System.Drawing.Point(102, 0)
        Me.EmptySpaceItem13.Name = "EmptySpaceItem13"
        Me.EmptySpaceItem13.Size = New System.Drawing.Size(114, 79)
        Me.EmptySpaceItem13.Text = "EmptySpaceItem13"
        Me.EmptySpaceItem13.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem14
        '
        Me.EmptySpaceItem14.AllowHotTrack = False
        Me.EmptySpaceItem14.CustomizationFormText = "EmptySpaceItem14"
        Me.EmptySpaceItem14.Location = New System.Drawing.Point(0, 79)
        Me.EmptySpaceItem14.Name = "EmptySpaceItem14"
        Me.EmptySpaceItem14.Size = New System.Drawing.Size(216, 23)
        Me.EmptySpaceItem14.Text = "EmptySpaceItem14"
        Me.EmptySpaceItem14.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem15
        '
        Me.EmptySpaceItem15.AllowHotTrack = False
        Me.EmptySpaceItem15.CustomizationFormText = "EmptySpaceItem15"
        Me.EmptySpaceItem15.Location = New System.Drawing.Point(478, 79)
        Me.EmptySpaceItem15.Name = "EmptySpaceItem15"
        Me.EmptySpaceItem15.Size = New System.Drawing.Size(297, 23)
        Me.EmptySpaceItem15.Text = "EmptySpaceItem15"
        Me.EmptySpaceItem15.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem16
        '
        Me.EmptySpaceItem16.AllowHotTrack = False
        Me.EmptySpaceItem16.CustomizationFormText = "EmptySpaceItem16"
        Me.EmptySpaceItem16.Location = New System.Drawing.Point(775, 0)
        Me.EmptySpaceItem16.Name = "EmptySpaceItem16"
        Me.EmptySpaceItem16.Size = New System.Drawing.Size(183, 102)
        Me.EmptySpaceItem16.Text = "EmptySpaceItem16"
        Me.EmptySpaceItem16.TextSize = New System.Drawing.Size(0, 0)
        '
        'groupWorkToPerform
        '
        Me.groupWorkToPerform.CustomizationFormText = "Comments for PM or Work to be Performed for Single Shot Work Orders"
        Me.groupWorkToPerform.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem47, Me.LayoutControlItem48, Me.EmptySpaceItem25, Me.LayoutControlItem54, Me.LayoutControlItem36})
        Me.groupWorkToPerform.Location = New System.Drawing.Point(0, 214)
        Me.groupWorkToPerform.Name = "groupWorkToPerform"
        Me.groupWorkToPerform.Size = New System.Drawing.Size(982, 243)
        Me.groupWorkToPerform.Text = "Comments for PM or Work to be Performed for Single Shot Work Orders"
        '
        'LayoutControlItem47
        '
        Me.LayoutControlItem47.Control = Me.btnInstructionsAutoSubject
        Me.LayoutControlItem47.CustomizationFormText = "LayoutControlItem47"
        Me.LayoutControlItem47.Location = New System.Drawing.Point(837, 0)
        Me.LayoutControlItem47.Name = "LayoutControlItem47"
        Me.LayoutControlItem47.Size = New System.Drawing.Size(121, 26)
        Me.LayoutControlItem47.Text = "LayoutControlItem47"
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem47.TextToControlDistance = 0
        Me.LayoutControlItem47.TextVisible = False
        '
        'LayoutControlItem48
        '
        Me.LayoutControlItem48.Control = Me.btnEditComments
        Me.LayoutControlItem48.CustomizationFormText = "LayoutControlItem48"
        Me.LayoutControlItem48.Location = New System.Drawing.Point(837, 26)
        Me.LayoutControlItem48.Name = "LayoutControlItem48"
        Me.LayoutControlItem48.Size = New System.Drawing.Size(121, 26)
        Me.LayoutControlItem48.Text = "LayoutControlItem48"
        Me.LayoutControlItem48.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem48.TextToControlDistance = 0
        Me.LayoutControlItem48.TextVisible = False
        '
        'EmptySpaceItem25
        '
        Me.EmptySpaceItem25.AllowHotTrack = False
        Me.EmptySpaceItem25.CustomizationFormText = "EmptySpaceItem25"
        Me.EmptySpaceItem25.Location = New System.Drawing.Point(837, 52)
        Me.EmptySpaceItem25.Name = "EmptySpaceItem25"
        Me.EmptySpaceItem25.Size = New System.Drawing.Size(121, 122)
        Me.EmptySpaceItem25.Text = "EmptySpaceItem25"
        Me.EmptySpaceItem25.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem54
        '
        Me.LayoutControlItem54.Control = Me.btnSelectComments
        Me.LayoutControlItem54.CustomizationFormText = "LayoutControlItem54"
        Me.LayoutControlItem54.Location = New System.Drawing.Point(837, 174)
        Me.LayoutControlItem54.Name = "LayoutControlItem54"
        Me.LayoutControlItem54.Size = New System.Drawing.Size(121, 26)
        Me.LayoutControlItem54.Text = "LayoutControlItem54"
        Me.LayoutControlItem54.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem54.TextToControlDistance = 0
        Me.LayoutControlItem54.TextVisible = False
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.txtInstructions
        Me.LayoutControlItem36.CustomizationFormText = "LayoutControlItem36"
        Me.LayoutControlItem36.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(837, 200)
        Me.LayoutControlItem36.Text = "LayoutControlItem36"
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem36.TextToControlDistance = 0
        Me.LayoutControlItem36.TextVisible = False
        '
        'pageStatus
        '
        Me.pageStatus.Controls.Add(Me.LayoutControl4)
        Me.pageStatus.Name = "pageStatus"
        Me.pageStatus.Size = New System.Drawing.Size(1002, 477)
        Me.pageStatus.Text = "Status"
        '
        'LayoutControl4
        '
        Me.LayoutControl4.Controls.Add(Me.SpinPercentage)
        Me.LayoutControl4.Controls.Add(Me.cboStatus)
        Me.LayoutControl4.Controls.Add(Me.btnSetMeter)
        Me.LayoutControl4.Controls.Add(Me.txtDelays)
        Me.LayoutControl4.Controls.Add(Me.btnGetMeter)
        Me.LayoutControl4.Controls.Add(Me.btnInspectedBy)
        Me.LayoutControl4.Controls.Add(Me.btnCompletedBy)
        Me.LayoutControl4.Controls.Add(Me.btnSendStatus)
        Me.LayoutControl4.Controls.Add(Me.btnEditDelays)
        Me.LayoutControl4.Controls.Add(Me.btnHistory)
        Me.LayoutControl4.Controls.Add(Me.btnCalculateCosts)
        Me.LayoutControl4.Controls.Add(Me.btnCompleted)
        Me.LayoutControl4.Controls.Add(Me.cboActHours)
        Me.LayoutControl4.Controls.Add(Me.cboActMinutes)
        Me.LayoutControl4.Controls.Add(Me.lblActualDownTime)
        Me.LayoutControl4.Controls.Add(Me.txtMeter)
        Me.LayoutControl4.Controls.Add(Me.txtInspectedBy)
        Me.LayoutControl4.Controls.Add(Me.txtCompletedBy)
        Me.LayoutControl4.Controls.Add(Me.dateCompleted)
        Me.LayoutControl4.Controls.Add(Me.txtCostLabor)
        Me.LayoutControl4.Controls.Add(Me.txtCostContractor)
        Me.LayoutControl4.Controls.Add(Me.txtCostOther)
        Me.LayoutControl4.Controls.Add(Me.txtCostParts)
        Me.LayoutControl4.Controls.Add(Me.txtCostTax)
        Me.LayoutControl4.Controls.Add(Me.txtTotalCosts)
        Me.LayoutControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl4.Name = "LayoutControl4"
        Me.LayoutControl4.Root = Me.LayoutControlGroup8
        Me.LayoutControl4.Size = New System.Drawing.Size(1002, 477)
        Me.LayoutControl4.TabIndex = 0
        Me.LayoutControl4.Text = "LayoutControl4"
        '
        'SpinPercentage
        '
        Me.SpinPercentage.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsWorkOrders, "PercentDone", True))
        Me.SpinPercentage.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinPercentage.Location = New System.Drawing.Point(608, 67)
        Me.SpinPercentage.MenuManager = Me.RibbonControl1
        Me.SpinPercentage.Name = "SpinPercentage"
        Me.SpinPercentage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SpinPercentage.Properties.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SpinPercentage.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.SpinPercentage.Properties.NullText = "0"
        Me.SpinPercentage.Size = New System.Drawing.Size(77, 20)
        Me.SpinPercentage.StyleController = Me.LayoutControl4
        Me.SpinPercentage.TabIndex = 26
        '
        'cboStatus
        '
        Me.cboStatus.DataBindings.Add(New System.Windows.Forms.Binding("SelectedIndex", Me.bsWorkOrders, "Status", True))
        Me.cboStatus.Location = New System.Drawing.Point(608, 43)
        Me.cboStatus.MenuManager = Me.RibbonControl1
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("New Request", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting Approval", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting on Parts", 2, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting on Labor", 3, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting on Production", 4, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Waiting on Vendor", 5, 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("On Hold", 6, 6), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Ready (Scheduled)", 7, 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("In Progress", 8, 8), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Completed", 9, 9), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Disapproved", 10, 10)})
        Me.cboStatus.Properties.SmallImages = Me.gridImages
        Me.cboStatus.Size = New System.Drawing.Size(160, 20)
        Me.cboStatus.StyleController = Me.LayoutControl4
        Me.cboStatus.TabIndex = 25
        '
        'btnSetMeter
        '
        Me.btnSetMeter.Location = New System.Drawing.Point(362, 119)
        Me.btnSetMeter.Name = "btnSetMeter"
        Me.btnSetMeter.Size = New System.Drawing.Size(125, 22)
        Me.btnSetMeter.StyleController = Me.LayoutControl4
        Me.btnSetMeter.TabIndex = 24
        Me.btnSetMeter.Text = "Set Current Meter"
        '
        'txtDelays
        '
        Me.txtDelays.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "Delays", True))
        Me.txtDelays.Location = New System.Drawing.Point(24, 275)
        Me.txtDelays.MenuManager = Me.RibbonControl1
        Me.txtDelays.Name = "txtDelays"
        Me.txtDelays.Size = New System.Drawing.Size(859, 178)
        Me.txtDelays.StyleController = Me.LayoutControl4
        Me.txtDelays.TabIndex = 23
        Me.txtDelays.UseOptimizedRendering = True
        '
        'btnGetMeter
        '
        Me.btnGetMeter.Location = New System.Drawing.Point(233, 119)
        Me.btnGetMeter.Name = "btnGetMeter"
        Me.btnGetMeter.Size = New System.Drawing.Size(125, 22)
        Me.btnGetMeter.StyleController = Me.LayoutControl4
        Me.btnGetMeter.TabIndex = 6
        Me.btnGetMeter.Text = "Get Current Meter"
        '
        'btnInspectedBy
        '
        Me.btnInspectedBy.Location = New System.Drawing.Point(392, 93)
        Me.btnInspectedBy.Name = "btnInspectedBy"
        Me.btnInspectedBy.Size = New System.Drawing.Size(95, 22)
        Me.btnInspectedBy.StyleController = Me.LayoutControl4
        Me.btnInspectedBy.TabIndex = 4
        Me.btnInspectedBy.Text = "Select"
        '
        'btnCompletedBy
        '
        Me.btnCompletedBy.Location = New System.Drawing.Point(391, 67)
        Me.btnCompletedBy.Name = "btnCompletedBy"
        Me.btnCompletedBy.Size = New System.Drawing.Size(96, 22)
        Me.btnCompletedBy.StyleController = Me.LayoutControl4
        Me.btnCompletedBy.TabIndex = 2
        Me.btnCompletedBy.Text = "Select"
        '
        'btnSendStatus
        '
        Me.btnSendStatus.Location = New System.Drawing.Point(843, 43)
        Me.btnSendStatus.Name = "btnSendStatus"
        Me.btnSendStatus.Size = New System.Drawing.Size(135, 22)
        Me.btnSendStatus.StyleController = Me.LayoutControl4
        Me.btnSendStatus.TabIndex = 13
        Me.btnSendStatus.Text = "Send Status to Requester"
        '
        'btnEditDelays
        '
        Me.btnEditDelays.Location = New System.Drawing.Point(887, 275)
        Me.btnEditDelays.Name = "btnEditDelays"
        Me.btnEditDelays.Size = New System.Drawing.Size(91, 22)
        Me.btnEditDelays.StyleController = Me.LayoutControl4
        Me.btnEditDelays.TabIndex = 22
        Me.btnEditDelays.Text = "Open with Editor"
        '
        'btnHistory
        '
        Me.btnHistory.ImageIndex = 57
        Me.btnHistory.ImageList = Me.largeImages
        Me.btnHistory.Location = New System.Drawing.Point(313, 169)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(174, 38)
        Me.btnHistory.StyleController = Me.LayoutControl4
        Me.btnHistory.TabIndex = 11
        Me.btnHistory.Text = "History"
        '
        'btnCalculateCosts
        '
        Me.btnCalculateCosts.Location = New System.Drawing.Point(515, 206)
        Me.btnCalculateCosts.Name = "btnCalculateCosts"
        Me.btnCalculateCosts.Size = New System.Drawing.Size(268, 22)
        Me.btnCalculateCosts.StyleController = Me.LayoutControl4
        Me.btnCalculateCosts.TabIndex = 20
        Me.btnCalculateCosts.Text = "Calculate Costs"
        '
        'btnCompleted
        '
        Me.btnCompleted.ImageIndex = 58
        Me.btnCompleted.ImageList = Me.largeImages
        Me.btnCompleted.Location = New System.Drawing.Point(24, 169)
        Me.btnCompleted.Name = "btnCompleted"
        Me.btnCompleted.Size = New System.Drawing.Size(176, 38)
        Me.btnCompleted.StyleController = Me.LayoutControl4
        Me.btnCompleted.TabIndex = 10
        Me.btnCompleted.Text = "Complete"
        '
        'cboActHours
        '
        Me.cboActHours.Location = New System.Drawing.Point(126, 145)
        Me.cboActHours.Name = "cboActHours"
        Me.cboActHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboActHours.Size = New System.Drawing.Size(90, 20)
        Me.cboActHours.StyleController = Me.LayoutControl4
        Me.cboActHours.TabIndex = 8
        '
        'cboActMinutes
        '
        Me.cboActMinutes.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsWorkOrders, "ActualDownTime", True))
        Me.cboActMinutes.Location = New System.Drawing.Point(313, 145)
        Me.cboActMinutes.Name = "cboActMinutes"
        Me.cboActMinutes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboActMinutes.Size = New System.Drawing.Size(81, 20)
        Me.cboActMinutes.StyleController = Me.LayoutControl4
        Me.cboActMinutes.TabIndex = 9
        '
        'lblActualDownTime
        '
        Me.lblActualDownTime.Location = New System.Drawing.Point(24, 145)
        Me.lblActualDownTime.Name = "lblActualDownTime"
        Me.lblActualDownTime.Size = New System.Drawing.Size(85, 13)
        Me.lblActualDownTime.StyleController = Me.LayoutControl4
        Me.lblActualDownTime.TabIndex = 7
        Me.lblActualDownTime.Text = "Actual Down Time"
        '
        'txtMeter
        '
        Me.txtMeter.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "MeterValue", True))
        Me.txtMeter.Location = New System.Drawing.Point(117, 119)
        Me.txtMeter.Name = "txtMeter"
        Me.txtMeter.Size = New System.Drawing.Size(112, 20)
        Me.txtMeter.StyleController = Me.LayoutControl4
        Me.txtMeter.TabIndex = 5
        '
        'txtInspectedBy
        '
        Me.txtInspectedBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "InspectedBy", True))
        Me.txtInspectedBy.Location = New System.Drawing.Point(117, 93)
        Me.txtInspectedBy.Name = "txtInspectedBy"
        Me.txtInspectedBy.Size = New System.Drawing.Size(271, 20)
        Me.txtInspectedBy.StyleController = Me.LayoutControl4
        Me.txtInspectedBy.TabIndex = 3
        '
        'txtCompletedBy
        '
        Me.txtCompletedBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "CompletedBy", True))
        Me.txtCompletedBy.Location = New System.Drawing.Point(117, 67)
        Me.txtCompletedBy.Name = "txtCompletedBy"
        Me.txtCompletedBy.Size = New System.Drawing.Size(270, 20)
        Me.txtCompletedBy.StyleController = Me.LayoutControl4
        Me.txtCompletedBy.TabIndex = 1
        '
        'dateCompleted
        '
        Me.dateCompleted.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsWorkOrders, "CompletionDate", True))
        Me.dateCompleted.EditValue = Nothing
        Me.dateCompleted.Location = New System.Drawing.Point(117, 43)
        Me.dateCompleted.Name = "dateCompleted"
        Me.dateCompleted.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateCompleted.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateCompleted.Size = New System.Drawing.Size(138, 20)
        Me.dateCompleted.StyleController = Me.LayoutControl4
        Me.dateCompleted.TabIndex = 0
        '
        'txtCostLabor
        '
        Me.txtCostLabor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "CostLabor", True))
        Me.txtCostLabor.Location = New System.Drawing.Point(608, 134)
        Me.txtCostLabor.Name = "txtCostLabor"
        Me.txtCostLabor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCostLabor.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtCostLabor.Size = New System.Drawing.Size(103, 20)
        Me.txtCostLabor.StyleController = Me.LayoutControl4
        Me.txtCostLabor.TabIndex = 14
        '
        'txtCostContractor
        '
        Me.txtCostContractor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "CostContractor", True))
        Me.txtCostContractor.Location = New System.Drawing.Point(608, 158)
        Me.txtCostContractor.Name = "txtCostContractor"
        Me.txtCostContractor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCostContractor.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtCostContractor.Size = New System.Drawing.Size(103, 20)
        Me.txtCostContractor.StyleController = Me.LayoutControl4
        Me.txtCostContractor.TabIndex = 16
        '
        'txtCostOther
        '
        Me.txtCostOther.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "CostOther", True))
        Me.txtCostOther.Location = New System.Drawing.Point(608, 182)
        Me.txtCostOther.Name = "txtCostOther"
        Me.txtCostOther.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCostOther.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtCostOther.Size = New System.Drawing.Size(103, 20)
        Me.txtCostOther.StyleController = Me.LayoutControl4
        Me.txtCostOther.TabIndex = 18
        '
        'txtCostParts
        '
        Me.txtCostParts.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "CostParts", True))
        Me.txtCostParts.Location = New System.Drawing.Point(880, 134)
        Me.txtCostParts.Name = "txtCostParts"
        Me.txtCostParts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCostParts.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtCostParts.Size = New System.Drawing.Size(98, 20)
        Me.txtCostParts.StyleController = Me.LayoutControl4
        Me.txtCostParts.TabIndex = 15
        '
        'txtCostTax
        '
        Me.txtCostTax.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "CostTaxes", True))
        Me.txtCostTax.Location = New System.Drawing.Point(880, 158)
        Me.txtCostTax.Name = "txtCostTax"
        Me.txtCostTax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtCostTax.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtCostTax.Size = New System.Drawing.Size(98, 20)
        Me.txtCostTax.StyleController = Me.LayoutControl4
        Me.txtCostTax.TabIndex = 17
        '
        'txtTotalCosts
        '
        Me.txtTotalCosts.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "CostTotal", True))
        Me.txtTotalCosts.Location = New System.Drawing.Point(880, 182)
        Me.txtTotalCosts.Name = "txtTotalCosts"
        Me.txtTotalCosts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTotalCosts.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtTotalCosts.Size = New System.Drawing.Size(98, 20)
        Me.txtTotalCosts.StyleController = Me.LayoutControl4
        Me.txtTotalCosts.TabIndex = 19
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.CustomizationFormText = "LayoutControlGroup8"
        Me.LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup8.GroupBordersVisible = False
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.groupCompletion, Me.groupStatus, Me.groupCosts, Me.LayoutControlGroup9})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(1002, 477)
        Me.LayoutControlGroup8.Text = "LayoutControlGroup8"
        Me.LayoutControlGroup8.TextVisible = False
        '
        'groupCompletion
        '
        Me.groupCompletion.CustomizationFormText = "Work Order Completion Information"
        Me.groupCompletion.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblDateCompleted, Me.lblCompletedBy, Me.lblInspectedBy, Me.lblMeterValue, Me.LayoutControlItem39, Me.cboActualMins, Me.cboActualHrs, Me.LayoutControlItem42, Me.LayoutControlItem41, Me.EmptySpaceItem12, Me.EmptySpaceItem18, Me.LayoutControlItem51, Me.LayoutControlItem52, Me.EmptySpaceItem23, Me.LayoutControlItem53, Me.LayoutControlItem57})
        Me.groupCompletion.Location = New System.Drawing.Point(0, 0)
        Me.groupCompletion.Name = "groupCompletion"
        Me.groupCompletion.Size = New System.Drawing.Size(491, 232)
        Me.groupCompletion.Text = "Work Order Completion Information"
        '
        'lblDateCompleted
        '
        Me.lblDateCompleted.Control = Me.dateCompleted
        Me.lblDateCompleted.CustomizationFormText = "Date Completed"
        Me.lblDateCompleted.Location = New System.Drawing.Point(0, 0)
        Me.lblDateCompleted.Name = "lblDateCompleted"
        Me.lblDateCompleted.Size = New System.Drawing.Size(235, 24)
        Me.lblDateCompleted.Text = "Date Completed"
        Me.lblDateCompleted.TextSize = New System.Drawing.Size(90, 13)
        '
        'lblCompletedBy
        '
        Me.lblCompletedBy.Control = Me.txtCompletedBy
        Me.lblCompletedBy.CustomizationFormText = "Completed By"
        Me.lblCompletedBy.Location = New System.Drawing.Point(0, 24)
        Me.lblCompletedBy.Name = "lblCompletedBy"
        Me.lblCompletedBy.Size = New System.Drawing.Size(367, 26)
        Me.lblCompletedBy.Text = "Completed By"
        Me.lblCompletedBy.TextSize = New System.Drawing.Size(90, 13)
        '
        'lblInspectedBy
        '
        Me.lblInspectedBy.Control = Me.txtInspectedBy
        Me.lblInspectedBy.CustomizationFormText = "Inspected By"
        Me.lblInspectedBy.Location = New System.Drawing.Point(0, 50)
        Me.lblInspectedBy.Name = "lblInspectedBy"
        Me.lblInspectedBy.Size = New System.Drawing.Size(368, 26)
        Me.lblInspectedBy.Text = "Inspected By"
        Me.lblInspectedBy.TextSize = New System.Drawing.Size(90, 13)
        '
        'lblMeterValue
        '
        Me.lblMeterValue.Control = Me.txtMeter
        Me.lblMeterValue.CustomizationFormText = "Meter Value"
        Me.lblMeterValue.Location = New System.Drawing.Point(0, 76)
        Me.lblMeterValue.Name = "lblMeterValue"
        Me.lblMeterValue.Size = New System.Drawing.Size(209, 26)
        Me.lblMeterValue.Text = "Meter Value"
        Me.lblMeterValue.TextSize = New System.Drawing.Size(90, 13)
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.lblActualDownTime
        Me.LayoutControlItem39.CustomizationFormText = "LayoutControlItem39"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(0, 102)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(89, 24)
        Me.LayoutControlItem39.Text = "LayoutControlItem39"
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem39.TextToControlDistance = 0
        Me.LayoutControlItem39.TextVisible = False
        '
        'cboActualMins
        '
        Me.cboActualMins.Control = Me.cboActMinutes
        Me.cboActualMins.CustomizationFormText = "Minutes"
        Me.cboActualMins.Location = New System.Drawing.Point(289, 102)
        Me.cboActualMins.Name = "cboActualMins"
        Me.cboActualMins.Size = New System.Drawing.Size(178, 24)
        Me.cboActualMins.Text = "Minutes"
        Me.cboActualMins.TextLocation = DevExpress.Utils.Locations.Right
        Me.cboActualMins.TextSize = New System.Drawing.Size(90, 13)
        '
        'cboActualHrs
        '
        Me.cboActualHrs.Control = Me.cboActHours
        Me.cboActualHrs.CustomizationFormText = "Hours"
        Me.cboActualHrs.Location = New System.Drawing.Point(102, 102)
        Me.cboActualHrs.Name = "cboActualHrs"
        Me.cboActualHrs.Size = New System.Drawing.Size(187, 24)
        Me.cboActualHrs.Text = "Hours"
        Me.cboActualHrs.TextLocation = DevExpress.Utils.Locations.Right
        Me.cboActualHrs.TextSize = New System.Drawing.Size(90, 13)
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.btnHistory
        Me.LayoutControlItem42.CustomizationFormText = "LayoutControlItem42"
        Me.LayoutControlItem42.Location = New System.Drawing.Point(289, 126)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(178, 63)
        Me.LayoutControlItem42.Text = "LayoutControlItem42"
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem42.TextToControlDistance = 0
        Me.LayoutControlItem42.TextVisible = False
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.btnCompleted
        Me.LayoutControlItem41.CustomizationFormText = "LayoutControlItem41"
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 126)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(180, 63)
        Me.LayoutControlItem41.Text = "LayoutControlItem41"
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem41.TextToControlDistance = 0
        Me.LayoutControlItem41.TextVisible = False
        '
        'EmptySpaceItem12
        '
        Me.EmptySpaceItem12.AllowHotTrack = False
        Me.EmptySpaceItem12.CustomizationFormText = "EmptySpaceItem12"
    End Sub

End Class
