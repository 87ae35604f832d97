Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Text = "LayoutControlItem24"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextToControlDistance = 0
        Me.LayoutControlItem24.TextVisible = False
        '
        'groupRepairCodes
        '
        Me.groupRepairCodes.CustomizationFormText = "Work Order Repair Code"
        Me.groupRepairCodes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblRepairCode, Me.LayoutControlItem27, Me.EmptySpaceItem19})
        Me.groupRepairCodes.Location = New System.Drawing.Point(341, 119)
        Me.groupRepairCodes.Name = "groupRepairCodes"
        Me.groupRepairCodes.Size = New System.Drawing.Size(288, 93)
        Me.groupRepairCodes.Text = "Work Order Repair Code"
        '
        'lblRepairCode
        '
        Me.lblRepairCode.Control = Me.txtRepairCode
        Me.lblRepairCode.CustomizationFormText = "Repair Code"
        Me.lblRepairCode.Location = New System.Drawing.Point(0, 0)
        Me.lblRepairCode.Name = "lblRepairCode"
        Me.lblRepairCode.Size = New System.Drawing.Size(264, 24)
        Me.lblRepairCode.Text = "Repair Code"
        Me.lblRepairCode.TextSize = New System.Drawing.Size(0, 0)
        Me.lblRepairCode.TextToControlDistance = 0
        Me.lblRepairCode.TextVisible = False
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.btnRepairCode
        Me.LayoutControlItem27.CustomizationFormText = "LayoutControlItem27"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(72, 26)
        Me.LayoutControlItem27.Text = "LayoutControlItem27"
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextToControlDistance = 0
        Me.LayoutControlItem27.TextVisible = False
        '
        'EmptySpaceItem19
        '
        Me.EmptySpaceItem19.AllowHotTrack = False
        Me.EmptySpaceItem19.CustomizationFormText = "EmptySpaceItem19"
        Me.EmptySpaceItem19.Location = New System.Drawing.Point(72, 24)
        Me.EmptySpaceItem19.Name = "EmptySpaceItem19"
        Me.EmptySpaceItem19.Size = New System.Drawing.Size(192, 26)
        Me.EmptySpaceItem19.Text = "EmptySpaceItem19"
        Me.EmptySpaceItem19.TextSize = New System.Drawing.Size(0, 0)
        '
        'groupCustomFields
        '
        Me.groupCustomFields.CustomizationFormText = "Work Order Custom Fields"
        Me.groupCustomFields.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblCaption1, Me.lblValue1, Me.lblCaption2, Me.lblValue2})
        Me.groupCustomFields.Location = New System.Drawing.Point(629, 119)
        Me.groupCustomFields.Name = "groupCustomFields"
        Me.groupCustomFields.Size = New System.Drawing.Size(353, 93)
        Me.groupCustomFields.Text = "Work Order Custom Fields"
        '
        'lblCaption1
        '
        Me.lblCaption1.Control = Me.txtCaption1
        Me.lblCaption1.CustomizationFormText = "Caption 1"
        Me.lblCaption1.Location = New System.Drawing.Point(0, 0)
        Me.lblCaption1.Name = "lblCaption1"
        Me.lblCaption1.Size = New System.Drawing.Size(159, 24)
        Me.lblCaption1.Text = "Caption 1"
        Me.lblCaption1.TextSize = New System.Drawing.Size(62, 13)
        '
        'lblValue1
        '
        Me.lblValue1.Control = Me.txtValue1
        Me.lblValue1.CustomizationFormText = "Value 1"
        Me.lblValue1.Location = New System.Drawing.Point(159, 0)
        Me.lblValue1.Name = "lblValue1"
        Me.lblValue1.Size = New System.Drawing.Size(170, 24)
        Me.lblValue1.Text = "Value 1"
        Me.lblValue1.TextSize = New System.Drawing.Size(62, 13)
        '
        'lblCaption2
        '
        Me.lblCaption2.Control = Me.txtCaption2
        Me.lblCaption2.CustomizationFormText = "Caption 2"
        Me.lblCaption2.Location = New System.Drawing.Point(0, 24)
        Me.lblCaption2.Name = "lblCaption2"
        Me.lblCaption2.Size = New System.Drawing.Size(159, 26)
        Me.lblCaption2.Text = "Caption 2"
        Me.lblCaption2.TextSize = New System.Drawing.Size(62, 13)
        '
        'lblValue2
        '
        Me.lblValue2.Control = Me.txtValue2
        Me.lblValue2.CustomizationFormText = "Value 2"
        Me.lblValue2.Location = New System.Drawing.Point(159, 24)
        Me.lblValue2.Name = "lblValue2"
        Me.lblValue2.Size = New System.Drawing.Size(170, 26)
        Me.lblValue2.Text = "Value 2"
        Me.lblValue2.TextSize = New System.Drawing.Size(62, 13)
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.CustomizationFormText = "TabbedControlGroup1"
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 212)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.groupWorkResources
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(982, 245)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.groupWorkResources, Me.layTabAttachments})
        Me.TabbedControlGroup1.Text = "TabbedControlGroup1"
        '
        'groupWorkResources
        '
        Me.groupWorkResources.CustomizationFormText = "Work Order Resources"
        Me.groupWorkResources.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lgrpLaborParts, Me.grpContractor, Me.groupMailList})
        Me.groupWorkResources.Location = New System.Drawing.Point(0, 0)
        Me.groupWorkResources.Name = "groupWorkResources"
        Me.groupWorkResources.Size = New System.Drawing.Size(958, 199)
        Me.groupWorkResources.Text = "Work Order Resources"
        '
        'lgrpLaborParts
        '
        Me.lgrpLaborParts.CustomizationFormText = "Labor and Materials"
        Me.lgrpLaborParts.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem28, Me.LayoutControlItem63, Me.LayoutControlItem30})
        Me.lgrpLaborParts.Location = New System.Drawing.Point(0, 0)
        Me.lgrpLaborParts.Name = "lgrpLaborParts"
        Me.lgrpLaborParts.Size = New System.Drawing.Size(200, 199)
        Me.lgrpLaborParts.Text = "Labor and Materials"
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.btnLaborResources
        Me.LayoutControlItem28.CustomizationFormText = "LayoutControlItem28"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(176, 42)
        Me.LayoutControlItem28.Text = "LayoutControlItem28"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextToControlDistance = 0
        Me.LayoutControlItem28.TextVisible = False
        '
        'LayoutControlItem63
        '
        Me.LayoutControlItem63.Control = Me.btnTimeTracker
        Me.LayoutControlItem63.CustomizationFormText = "LayoutControlItem63"
        Me.LayoutControlItem63.Location = New System.Drawing.Point(0, 84)
        Me.LayoutControlItem63.Name = "LayoutControlItem63"
        Me.LayoutControlItem63.Size = New System.Drawing.Size(176, 72)
        Me.LayoutControlItem63.Text = "LayoutControlItem63"
        Me.LayoutControlItem63.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem63.TextToControlDistance = 0
        Me.LayoutControlItem63.TextVisible = False
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.btnWOParts
        Me.LayoutControlItem30.CustomizationFormText = "LayoutControlItem30"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 42)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(176, 42)
        Me.LayoutControlItem30.Text = "LayoutControlItem30"
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextToControlDistance = 0
        Me.LayoutControlItem30.TextVisible = False
        '
        'grpContractor
        '
        Me.grpContractor.CustomizationFormText = "Contractor - Vendor Assignment"
        Me.grpContractor.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblContractor, Me.LayoutControlItem58, Me.LayoutControlItem59, Me.EmptySpaceItem28, Me.LayoutControlItem62, Me.EmptySpaceItem29})
        Me.grpContractor.Location = New System.Drawing.Point(200, 0)
        Me.grpContractor.Name = "grpContractor"
        Me.grpContractor.Size = New System.Drawing.Size(579, 199)
        Me.grpContractor.Text = "Contractor - Vendor Assignment"
        '
        'lblContractor
        '
        Me.lblContractor.Control = Me.txtContractor
        Me.lblContractor.CustomizationFormText = "Contractor"
        Me.lblContractor.Location = New System.Drawing.Point(0, 132)
        Me.lblContractor.Name = "lblContractor"
        Me.lblContractor.Size = New System.Drawing.Size(365, 24)
        Me.lblContractor.Text = "Primary"
        Me.lblContractor.TextSize = New System.Drawing.Size(62, 13)
        '
        'LayoutControlItem58
        '
        Me.LayoutControlItem58.Control = Me.gridVendors
        Me.LayoutControlItem58.CustomizationFormText = "LayoutControlItem58"
        Me.LayoutControlItem58.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem58.Name = "LayoutControlItem58"
        Me.LayoutControlItem58.Size = New System.Drawing.Size(555, 106)
        Me.LayoutControlItem58.Text = "LayoutControlItem58"
        Me.LayoutControlItem58.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem58.TextToControlDistance = 0
        Me.LayoutControlItem58.TextVisible = False
        '
        'LayoutControlItem59
        '
        Me.LayoutControlItem59.Control = Me.dataVendors
        Me.LayoutControlItem59.CustomizationFormText = "LayoutControlItem59"
        Me.LayoutControlItem59.Location = New System.Drawing.Point(0, 106)
        Me.LayoutControlItem59.Name = "LayoutControlItem59"
        Me.LayoutControlItem59.Size = New System.Drawing.Size(252, 26)
        Me.LayoutControlItem59.Text = "LayoutControlItem59"
        Me.LayoutControlItem59.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem59.TextToControlDistance = 0
        Me.LayoutControlItem59.TextVisible = False
        '
        'EmptySpaceItem28
        '
        Me.EmptySpaceItem28.AllowHotTrack = False
        Me.EmptySpaceItem28.CustomizationFormText = "EmptySpaceItem28"
        Me.EmptySpaceItem28.Location = New System.Drawing.Point(252, 106)
        Me.EmptySpaceItem28.Name = "EmptySpaceItem28"
        Me.EmptySpaceItem28.Size = New System.Drawing.Size(164, 26)
        Me.EmptySpaceItem28.Text = "EmptySpaceItem28"
        Me.EmptySpaceItem28.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem62
        '
        Me.LayoutControlItem62.Control = Me.btnSetVendor
        Me.LayoutControlItem62.CustomizationFormText = "LayoutControlItem62"
        Me.LayoutControlItem62.Location = New System.Drawing.Point(416, 106)
        Me.LayoutControlItem62.Name = "LayoutControlItem62"
        Me.LayoutControlItem62.Size = New System.Drawing.Size(139, 26)
        Me.LayoutControlItem62.Text = "LayoutControlItem62"
        Me.LayoutControlItem62.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem62.TextToControlDistance = 0
        Me.LayoutControlItem62.TextVisible = False
        '
        'EmptySpaceItem29
        '
        Me.EmptySpaceItem29.AllowHotTrack = False
        Me.EmptySpaceItem29.CustomizationFormText = "EmptySpaceItem29"
        Me.EmptySpaceItem29.Location = New System.Drawing.Point(365, 132)
        Me.EmptySpaceItem29.Name = "EmptySpaceItem29"
        Me.EmptySpaceItem29.Size = New System.Drawing.Size(190, 24)
        Me.EmptySpaceItem29.Text = "EmptySpaceItem29"
        Me.EmptySpaceItem29.TextSize = New System.Drawing.Size(0, 0)
        '
        'groupMailList
        '
        Me.groupMailList.CustomizationFormText = "Auto Mail List"
        Me.groupMailList.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem43})
        Me.groupMailList.Location = New System.Drawing.Point(779, 0)
        Me.groupMailList.Name = "groupMailList"
        Me.groupMailList.Size = New System.Drawing.Size(179, 199)
        Me.groupMailList.Text = "Auto Mail List"
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.btnEmailList
        Me.LayoutControlItem43.CustomizationFormText = "LayoutControlItem43"
        Me.LayoutControlItem43.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Size = New System.Drawing.Size(155, 156)
        Me.LayoutControlItem43.Text = "LayoutControlItem43"
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem43.TextToControlDistance = 0
        Me.LayoutControlItem43.TextVisible = False
        '
        'layTabAttachments
        '
        Me.layTabAttachments.CustomizationFormText = "Attachments"
        Me.layTabAttachments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.groupAttachments})
        Me.layTabAttachments.Location = New System.Drawing.Point(0, 0)
        Me.layTabAttachments.Name = "layTabAttachments"
        Me.layTabAttachments.Size = New System.Drawing.Size(958, 199)
        Me.layTabAttachments.Text = "Attachments"
        '
        'groupAttachments
        '
        Me.groupAttachments.CustomizationFormText = "Work Order Attachments"
        Me.groupAttachments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblAttachments, Me.EmptySpaceItem11, Me.LayoutControlItem29, Me.LayoutControlItem55, Me.LayoutControlItem56, Me.EmptySpaceItem7, Me.EmptySpaceItem26, Me.EmptySpaceItem27})
        Me.groupAttachments.Location = New System.Drawing.Point(0, 0)
        Me.groupAttachments.Name = "groupAttachments"
        Me.groupAttachments.Size = New System.Drawing.Size(958, 199)
        Me.groupAttachments.Text = "Work Order Attachments"
        '
        'lblAttachments
        '
        Me.lblAttachments.Control = Me.GridControl2
        Me.lblAttachments.CustomizationFormText = "Attachments"
        Me.lblAttachments.Location = New System.Drawing.Point(141, 0)
        Me.lblAttachments.Name = "lblAttachments"
        Me.lblAttachments.Size = New System.Drawing.Size(350, 133)
        Me.lblAttachments.Text = "Attachments"
        Me.lblAttachments.TextSize = New System.Drawing.Size(0, 0)
        Me.lblAttachments.TextToControlDistance = 0
        Me.lblAttachments.TextVisible = False
        '
        'EmptySpaceItem11
        '
        Me.EmptySpaceItem11.AllowHotTrack = False
        Me.EmptySpaceItem11.CustomizationFormText = "EmptySpaceItem11"
        Me.EmptySpaceItem11.Location = New System.Drawing.Point(381, 133)
        Me.EmptySpaceItem11.Name = "EmptySpaceItem11"
        Me.EmptySpaceItem11.Size = New System.Drawing.Size(110, 23)
        Me.EmptySpaceItem11.Text = "EmptySpaceItem11"
        Me.EmptySpaceItem11.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.dataAttachments
        Me.LayoutControlItem29.CustomizationFormText = "LayoutControlItem29"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(141, 133)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(240, 23)
        Me.LayoutControlItem29.Text = "LayoutControlItem29"
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem29.TextToControlDistance = 0
        Me.LayoutControlItem29.TextVisible = False
        '
        'LayoutControlItem55
        '
        Me.LayoutControlItem55.Control = Me.btnEditLink
        Me.LayoutControlItem55.CustomizationFormText = "LayoutControlItem55"
        Me.LayoutControlItem55.Location = New System.Drawing.Point(572, 0)
        Me.LayoutControlItem55.Name = "LayoutControlItem55"
        Me.LayoutControlItem55.Size = New System.Drawing.Size(166, 26)
        Me.LayoutControlItem55.Text = "LayoutControlItem55"
        Me.LayoutControlItem55.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem55.TextToControlDistance = 0
        Me.LayoutControlItem55.TextVisible = False
        '
        'LayoutControlItem56
        '
        Me.LayoutControlItem56.Control = Me.btnOpenLink
        Me.LayoutControlItem56.CustomizationFormText = "LayoutControlItem56"
        Me.LayoutControlItem56.Location = New System.Drawing.Point(572, 26)
        Me.LayoutControlItem56.Name = "LayoutControlItem56"
        Me.LayoutControlItem56.Size = New System.Drawing.Size(166, 130)
        Me.LayoutControlItem56.Text = "LayoutControlItem56"
        Me.LayoutControlItem56.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem56.TextToControlDistance = 0
        Me.LayoutControlItem56.TextVisible = False
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.CustomizationFormText = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(141, 156)
        Me.EmptySpaceItem7.Text = "EmptySpaceItem7"
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem26
        '
        Me.EmptySpaceItem26.AllowHotTrack = False
        Me.EmptySpaceItem26.CustomizationFormText = "EmptySpaceItem26"
        Me.EmptySpaceItem26.Location = New System.Drawing.Point(738, 0)
        Me.EmptySpaceItem26.Name = "EmptySpaceItem26"
        Me.EmptySpaceItem26.Size = New System.Drawing.Size(196, 156)
        Me.EmptySpaceItem26.Text = "EmptySpaceItem26"
        Me.EmptySpaceItem26.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem27
        '
        Me.EmptySpaceItem27.AllowHotTrack = False
        Me.EmptySpaceItem27.CustomizationFormText = "EmptySpaceItem27"
        Me.EmptySpaceItem27.Location = New System.Drawing.Point(491, 0)
        Me.EmptySpaceItem27.Name = "EmptySpaceItem27"
        Me.EmptySpaceItem27.Size = New System.Drawing.Size(81, 156)
        Me.EmptySpaceItem27.Text = "EmptySpaceItem27"
        Me.EmptySpaceItem27.TextSize = New System.Drawing.Size(0, 0)
        '
        'PageInstructions
        '
        Me.PageInstructions.Controls.Add(Me.LayoutControl3)
        Me.PageInstructions.Name = "PageInstructions"
        Me.PageInstructions.Size = New System.Drawing.Size(1002, 477)
        Me.PageInstructions.Text = "Instructions"
        '
        'LayoutControl3
        '
        Me.LayoutControl3.Controls.Add(Me.txtInstructions)
        Me.LayoutControl3.Controls.Add(Me.gridInstructions)
        Me.LayoutControl3.Controls.Add(Me.btnSelectComments)
        Me.LayoutControl3.Controls.Add(Me.btnEditComments)
        Me.LayoutControl3.Controls.Add(Me.btnInstructionsAutoSubject)
        Me.LayoutControl3.Controls.Add(Me.btnEditPMIns)
        Me.LayoutControl3.Controls.Add(Me.btnClearSafety)
        Me.LayoutControl3.Controls.Add(Me.btnEditSafety)
        Me.LayoutControl3.Controls.Add(Me.btnSelectSafety)
        Me.LayoutControl3.Controls.Add(Me.txtSafetyIns)
        Me.LayoutControl3.Controls.Add(Me.dataInstructions)
        Me.LayoutControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl3.Name = "LayoutControl3"
        Me.LayoutControl3.Root = Me.LayoutControlGroup5
        Me.LayoutControl3.Size = New System.Drawing.Size(1002, 477)
        Me.LayoutControl3.TabIndex = 0
        Me.LayoutControl3.Text = "LayoutControl3"
        '
        'txtInstructions
        '
        Me.txtInstructions.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "Comments1", True))
        Me.txtInstructions.Location = New System.Drawing.Point(24, 257)
        Me.txtInstructions.MenuManager = Me.RibbonControl1
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.Size = New System.Drawing.Size(833, 196)
        Me.txtInstructions.StyleController = Me.LayoutControl3
        Me.txtInstructions.TabIndex = 11
        Me.txtInstructions.UseOptimizedRendering = True
        '
        'gridInstructions
        '
        Me.gridInstructions.DataSource = Me.bsWOInstructions
        Me.gridInstructions.Location = New System.Drawing.Point(240, 112)
        Me.gridInstructions.MainView = Me.GridView3
        Me.gridInstructions.MinimumSize = New System.Drawing.Size(0, 75)
        Me.gridInstructions.Name = "gridInstructions"
        Me.gridInstructions.Size = New System.Drawing.Size(555, 75)
        Me.gridInstructions.TabIndex = 5
        Me.gridInstructions.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'bsWOInstructions
        '
        Me.bsWOInstructions.DataMember = "WOInstructions"
        Me.bsWOInstructions.DataSource = Me.SyraTia
        '
        'GridView3
        '
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colUniqueID1, Me.colInstructID, Me.colWorkID1, Me.colTitle, Me.colSequence})
        Me.GridView3.GridControl = Me.gridInstructions
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsCustomization.AllowFilter = False
        Me.GridView3.OptionsCustomization.AllowGroup = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'colUniqueID1
        '
        Me.colUniqueID1.FieldName = "UniqueID"
        Me.colUniqueID1.Name = "colUniqueID1"
        Me.colUniqueID1.OptionsColumn.AllowEdit = False
        '
        'colInstructID
        '
        Me.colInstructID.FieldName = "InstructID"
        Me.colInstructID.Name = "colInstructID"
        Me.colInstructID.OptionsColumn.AllowEdit = False
        '
        'colWorkID1
        '
        Me.colWorkID1.FieldName = "WorkID"
        Me.colWorkID1.Name = "colWorkID1"
        Me.colWorkID1.OptionsColumn.AllowEdit = False
        '
        'colTitle
        '
        Me.colTitle.FieldName = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.OptionsColumn.AllowEdit = False
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 0
        '
        'colSequence
        '
        Me.colSequence.FieldName = "Sequence"
        Me.colSequence.Name = "colSequence"
        '
        'btnSelectComments
        '
        Me.btnSelectComments.Location = New System.Drawing.Point(861, 431)
        Me.btnSelectComments.Name = "btnSelectComments"
        Me.btnSelectComments.Size = New System.Drawing.Size(117, 22)
        Me.btnSelectComments.StyleController = Me.LayoutControl3
        Me.btnSelectComments.TabIndex = 10
        Me.btnSelectComments.Text = "Select"
        '
        'btnEditComments
        '
        Me.btnEditComments.Location = New System.Drawing.Point(861, 283)
        Me.btnEditComments.Name = "btnEditComments"
        Me.btnEditComments.Size = New System.Drawing.Size(117, 22)
        Me.btnEditComments.StyleController = Me.LayoutControl3
        Me.btnEditComments.TabIndex = 9
        Me.btnEditComments.Text = "Open with Editor"
        '
        'btnInstructionsAutoSubject
        '
        Me.btnInstructionsAutoSubject.Location = New System.Drawing.Point(861, 257)
        Me.btnInstructionsAutoSubject.Name = "btnInstructionsAutoSubject"
        Me.btnInstructionsAutoSubject.Size = New System.Drawing.Size(117, 22)
        Me.btnInstructionsAutoSubject.StyleController = Me.LayoutControl3
        Me.btnInstructionsAutoSubject.TabIndex = 8
        Me.btnInstructionsAutoSubject.Text = "Auto Subject"
        '
        'btnEditPMIns
        '
        Me.btnEditPMIns.Location = New System.Drawing.Point(24, 112)
        Me.btnEditPMIns.Name = "btnEditPMIns"
        Me.btnEditPMIns.Size = New System.Drawing.Size(98, 22)
        Me.btnEditPMIns.StyleController = Me.LayoutControl3
        Me.btnEditPMIns.TabIndex = 4
        Me.btnEditPMIns.Text = "Edit/View"
        '
        'btnClearSafety
        '
        Me.btnClearSafety.Location = New System.Drawing.Point(900, 43)
        Me.btnClearSafety.Name = "btnClearSafety"
        Me.btnClearSafety.Size = New System.Drawing.Size(78, 22)
        Me.btnClearSafety.StyleController = Me.LayoutControl3
        Me.btnClearSafety.TabIndex = 3
        Me.btnClearSafety.Text = "Clear"
        '
        'btnEditSafety
        '
        Me.btnEditSafety.Location = New System.Drawing.Point(124, 43)
        Me.btnEditSafety.Name = "btnEditSafety"
        Me.btnEditSafety.Size = New System.Drawing.Size(104, 22)
        Me.btnEditSafety.StyleController = Me.LayoutControl3
        Me.btnEditSafety.TabIndex = 1
        Me.btnEditSafety.Text = "Edit/View"
        '
        'btnSelectSafety
        '
        Me.btnSelectSafety.Location = New System.Drawing.Point(24, 43)
        Me.btnSelectSafety.Name = "btnSelectSafety"
        Me.btnSelectSafety.Size = New System.Drawing.Size(96, 22)
        Me.btnSelectSafety.StyleController = Me.LayoutControl3
        Me.btnSelectSafety.TabIndex = 0
        Me.btnSelectSafety.Text = "Select"
        '
        'txtSafetyIns
        '
        Me.txtSafetyIns.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsWorkOrders, "SafetyID", True))
        Me.txtSafetyIns.Location = New System.Drawing.Point(232, 43)
        Me.txtSafetyIns.Name = "txtSafetyIns"
        Me.txtSafetyIns.Properties.ReadOnly = True
        Me.txtSafetyIns.Size = New System.Drawing.Size(560, 20)
        Me.txtSafetyIns.StyleController = Me.LayoutControl3
        Me.txtSafetyIns.TabIndex = 2
        '
        'dataInstructions
        '
        Me.dataInstructions.DataSource = Me.bsWOInstructions
        Me.dataInstructions.Location = New System.Drawing.Point(240, 191)
        Me.dataInstructions.Name = "dataInstructions"
        Me.dataInstructions.Size = New System.Drawing.Size(258, 19)
        Me.dataInstructions.StyleController = Me.LayoutControl3
        Me.dataInstructions.TabIndex = 6
        Me.dataInstructions.Text = "DataNavigator3"
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "LayoutControlGroup5"
        Me.LayoutControlGroup5.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup5.GroupBordersVisible = False
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.groupSafetyInstructions, Me.LayoutControlGroup6, Me.groupWorkToPerform})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(1002, 477)
        Me.LayoutControlGroup5.Text = "LayoutControlGroup5"
        Me.LayoutControlGroup5.TextVisible = False
        '
        'groupSafetyInstructions
        '
        Me.groupSafetyInstructions.CustomizationFormText = "Safety Instructions"
        Me.groupSafetyInstructions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem31, Me.LayoutControlItem32, Me.LayoutControlItem33, Me.LayoutControlItem34, Me.EmptySpaceItem17})
        Me.groupSafetyInstructions.Location = New System.Drawing.Point(0, 0)
        Me.groupSafetyInstructions.Name = "groupSafetyInstructions"
        Me.groupSafetyInstructions.Size = New System.Drawing.Size(982, 69)
        Me.groupSafetyInstructions.Text = "Safety Instructions"
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.txtSafetyIns
        Me.LayoutControlItem31.CustomizationFormText = "LayoutControlItem31"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(208, 0)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(564, 26)
        Me.LayoutControlItem31.Text = "LayoutControlItem31"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.TextToControlDistance = 0
        Me.LayoutControlItem31.TextVisible = False
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.btnSelectSafety
        Me.LayoutControlItem32.CustomizationFormText = "LayoutControlItem32"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(100, 26)
        Me.LayoutControlItem32.Text = "LayoutControlItem32"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem32.TextToControlDistance = 0
        Me.LayoutControlItem32.TextVisible = False
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.btnEditSafety
        Me.LayoutControlItem33.CustomizationFormText = "LayoutControlItem33"
        Me.LayoutControlItem33.Location = New System.Drawing.Point(100, 0)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(108, 26)
        Me.LayoutControlItem33.Text = "LayoutControlItem33"
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem33.TextToControlDistance = 0
        Me.LayoutControlItem33.TextVisible = False
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.btnClearSafety
        Me.LayoutControlItem34.CustomizationFormText = "LayoutControlItem34"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(876, 0)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(82, 26)
        Me.LayoutControlItem34.Text = "LayoutControlItem34"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem34.TextToControlDistance = 0
        Me.LayoutControlItem34.TextVisible = False
        '
        'EmptySpaceItem17
        '
        Me.EmptySpaceItem17.AllowHotTrack = False
        Me.EmptySpaceItem17.CustomizationFormText = "EmptySpaceItem17"
        Me.EmptySpaceItem17.Location = New System.Drawing.Point(772, 0)
        Me.EmptySpaceItem17.Name = "EmptySpaceItem17"
        Me.EmptySpaceItem17.Size = New System.Drawing.Size(104, 26)
        Me.EmptySpaceItem17.Text = "EmptySpaceItem17"
        Me.EmptySpaceItem17.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CustomizationFormText = "Work Instructions for Recurring Work Orders"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem35, Me.LayoutControlItem37, Me.LayoutControlItem38, Me.EmptySpaceItem13, Me.EmptySpaceItem14, Me.EmptySpaceItem15, Me.EmptySpaceItem16})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 69)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
    End Sub

End Class
