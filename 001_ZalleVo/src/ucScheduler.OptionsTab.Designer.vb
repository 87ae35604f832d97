Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim SuperToolTip63 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem63 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem63 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip64 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem64 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem64 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip65 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem65 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem65 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip66 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem66 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem66 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'gridVendors
        '
        Me.gridVendors.TabIndex = 33
        Me.gridVendors.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        '
        'GridView5
        '
        Me.GridView5.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colUniqueID2, Me.colContactCnt, Me.colCompany, Me.colReference, Me.colCharges, Me.colUsed, Me.colWorkUID})
        Me.GridView5.GridControl = Me.gridVendors
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsCustomization.AllowGroup = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'colUniqueID2
        '
        Me.colUniqueID2.FieldName = "UniqueID"
        Me.colUniqueID2.Name = "colUniqueID2"
        Me.colUniqueID2.OptionsColumn.AllowEdit = False
        '
        'colContactCnt
        '
        Me.colContactCnt.FieldName = "ContactCnt"
        Me.colContactCnt.Name = "colContactCnt"
        Me.colContactCnt.OptionsColumn.AllowEdit = False
        '
        'colCompany
        '
        Me.colCompany.FieldName = "Company"
        Me.colCompany.Name = "colCompany"
        Me.colCompany.OptionsColumn.AllowEdit = False
        Me.colCompany.Visible = True
        Me.colCompany.VisibleIndex = 0
        Me.colCompany.Width = 1270
        '
        'colReference
        '
        Me.colReference.FieldName = "Reference"
        Me.colReference.Name = "colReference"
        Me.colReference.OptionsColumn.AllowEdit = False
        Me.colReference.Visible = True
        Me.colReference.VisibleIndex = 1
        Me.colReference.Width = 328
        '
        'colCharges
        '
        Me.colCharges.FieldName = "Charges"
        Me.colCharges.Name = "colCharges"
        Me.colCharges.OptionsColumn.AllowEdit = False
        '
        'colUsed
        '
        Me.colUsed.FieldName = "Used"
        Me.colUsed.Name = "colUsed"
        Me.colUsed.OptionsColumn.AllowEdit = False
        '
        'colWorkUID
        '
        Me.colWorkUID.FieldName = "WorkUID"
        Me.colWorkUID.Name = "colWorkUID"
        Me.colWorkUID.OptionsColumn.AllowEdit = False
        '
        'btnTimeTracker
        '
        Me.btnTimeTracker.ImageIndex = 56
        Me.btnTimeTracker.ImageList = Me.largeImages
        Me.btnTimeTracker.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnTimeTracker.Location = New System.Drawing.Point(36, 373)
        Me.btnTimeTracker.Name = "btnTimeTracker"
        Me.btnTimeTracker.Size = New System.Drawing.Size(172, 38)
        Me.btnTimeTracker.StyleController = Me.LayoutControl2
        ToolTipTitleItem63.Text = "Time Tracker"
        ToolTipItem63.LeftIndent = 6
        ToolTipItem63.Text = "Allows the use of a stop watch type function to record a mechanics time working on" & _
    " a work order. Also allows for the creation of Time Card type reports"
        SuperToolTip63.Items.Add(ToolTipTitleItem63)
        SuperToolTip63.Items.Add(ToolTipItem63)
        Me.btnTimeTracker.SuperTip = SuperToolTip63
        Me.btnTimeTracker.TabIndex = 24
        Me.btnTimeTracker.Text = "Time Tracker"
        '
        'btnEmailList
        '
        Me.btnEmailList.ImageIndex = 55
        Me.btnEmailList.ImageList = Me.largeImages
        Me.btnEmailList.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnEmailList.Location = New System.Drawing.Point(815, 289)
        Me.btnEmailList.Name = "btnEmailList"
        Me.btnEmailList.Size = New System.Drawing.Size(151, 55)
        Me.btnEmailList.StyleController = Me.LayoutControl2
        ToolTipTitleItem64.Text = "Auto Mail List"
        ToolTipItem64.LeftIndent = 6
        ToolTipItem64.Text = "Add or edit the recipients for the auto email of the current work order."
        SuperToolTip64.Items.Add(ToolTipTitleItem64)
        SuperToolTip64.Items.Add(ToolTipItem64)
        Me.btnEmailList.SuperTip = SuperToolTip64
        Me.btnEmailList.TabIndex = 32
        Me.btnEmailList.Text = "E-Mail List"
        '
        'cboProject
        '
        Me.cboProject.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "Project", True))
        Me.cboProject.Location = New System.Drawing.Point(89, 95)
        Me.cboProject.MenuManager = Me.RibbonControl1
        Me.cboProject.Name = "cboProject"
        Me.cboProject.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProject.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboProject.Size = New System.Drawing.Size(195, 20)
        Me.cboProject.StyleController = Me.LayoutControl2
        Me.cboProject.TabIndex = 31
        '
        'btnSetVendor
        '
        Me.btnSetVendor.Location = New System.Drawing.Point(652, 395)
        Me.btnSetVendor.Name = "btnSetVendor"
        Me.btnSetVendor.Size = New System.Drawing.Size(135, 22)
        Me.btnSetVendor.StyleController = Me.LayoutControl2
        Me.btnSetVendor.TabIndex = 30
        Me.btnSetVendor.Text = "Set as Primary Contractor"
        '
        'txtContractor
        '
        Me.txtContractor.Location = New System.Drawing.Point(301, 421)
        Me.txtContractor.MenuManager = Me.RibbonControl1
        Me.txtContractor.Name = "txtContractor"
        Me.txtContractor.Properties.ReadOnly = True
        Me.txtContractor.Size = New System.Drawing.Size(296, 20)
        Me.txtContractor.StyleController = Me.LayoutControl2
        Me.txtContractor.TabIndex = 28
        '
        'btnOpenLink
        '
        Me.btnOpenLink.Location = New System.Drawing.Point(608, 315)
        Me.btnOpenLink.Name = "btnOpenLink"
        Me.btnOpenLink.Size = New System.Drawing.Size(162, 22)
        Me.btnOpenLink.StyleController = Me.LayoutControl2
        Me.btnOpenLink.TabIndex = 27
        Me.btnOpenLink.Text = "Open Link"
        '
        'btnEditLink
        '
        Me.btnEditLink.Location = New System.Drawing.Point(608, 289)
        Me.btnEditLink.Name = "btnEditLink"
        Me.btnEditLink.Size = New System.Drawing.Size(162, 22)
        Me.btnEditLink.StyleController = Me.LayoutControl2
        Me.btnEditLink.TabIndex = 26
        Me.btnEditLink.Text = "Edit Link"
        '
        'btnWOParts
        '
        Me.btnWOParts.ImageIndex = 5
        Me.btnWOParts.ImageList = Me.largeImages
        Me.btnWOParts.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnWOParts.Location = New System.Drawing.Point(36, 331)
        Me.btnWOParts.Name = "btnWOParts"
        Me.btnWOParts.Size = New System.Drawing.Size(172, 38)
        Me.btnWOParts.StyleController = Me.LayoutControl2
        ToolTipTitleItem65.Text = "Material Resources"
        ToolTipItem65.LeftIndent = 6
        ToolTipItem65.Text = "Allows you to assign and track inventory items needed and used for the work order" & _
    " completion"
        SuperToolTip65.Items.Add(ToolTipTitleItem65)
        SuperToolTip65.Items.Add(ToolTipItem65)
        Me.btnWOParts.SuperTip = SuperToolTip65
        Me.btnWOParts.TabIndex = 23
        Me.btnWOParts.Text = "Material Resources"
        '
        'dataAttachments
        '
        Me.dataAttachments.DataSource = Me.bsWOAttach
        Me.dataAttachments.Location = New System.Drawing.Point(177, 422)
        Me.dataAttachments.Name = "dataAttachments"
        Me.dataAttachments.Size = New System.Drawing.Size(236, 19)
        Me.dataAttachments.StyleController = Me.LayoutControl2
        Me.dataAttachments.TabIndex = 25
        Me.dataAttachments.Text = "DataNavigator2"
        '
        'bsWOAttach
        '
        Me.bsWOAttach.DataMember = "Attachments"
        Me.bsWOAttach.DataSource = Me.SyraTia
        '
        'btnLaborResources
        '
        Me.btnLaborResources.ImageIndex = 4
        Me.btnLaborResources.ImageList = Me.largeImages
        Me.btnLaborResources.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnLaborResources.Location = New System.Drawing.Point(36, 289)
        Me.btnLaborResources.Name = "btnLaborResources"
        Me.btnLaborResources.Size = New System.Drawing.Size(172, 38)
        Me.btnLaborResources.StyleController = Me.LayoutControl2
        ToolTipTitleItem66.Text = "Labor Resources"
        ToolTipItem66.LeftIndent = 6
        ToolTipItem66.Text = "Allows you to assign mechanics’  estimated and actual times needed in the work or" & _
    "der completion."
        SuperToolTip66.Items.Add(ToolTipTitleItem66)
        SuperToolTip66.Items.Add(ToolTipItem66)
        Me.btnLaborResources.SuperTip = SuperToolTip66
        Me.btnLaborResources.TabIndex = 22
        Me.btnLaborResources.Text = "Labor Resources"
        '
        'txtValue2
        '
        Me.txtValue2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "UserVal2", True))
        Me.txtValue2.Location = New System.Drawing.Point(877, 186)
        Me.txtValue2.Name = "txtValue2"
        Me.txtValue2.Size = New System.Drawing.Size(101, 20)
        Me.txtValue2.StyleController = Me.LayoutControl2
        Me.txtValue2.TabIndex = 21
        '
        'txtCaption2
        '
        Me.txtCaption2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "UserCap2", True))
        Me.txtCaption2.Location = New System.Drawing.Point(718, 186)
        Me.txtCaption2.Name = "txtCaption2"
        Me.txtCaption2.Size = New System.Drawing.Size(90, 20)
        Me.txtCaption2.StyleController = Me.LayoutControl2
        Me.txtCaption2.TabIndex = 20
        '
        'txtValue1
        '
        Me.txtValue1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "UserVal1", True))
        Me.txtValue1.Location = New System.Drawing.Point(877, 162)
        Me.txtValue1.Name = "txtValue1"
        Me.txtValue1.Size = New System.Drawing.Size(101, 20)
        Me.txtValue1.StyleController = Me.LayoutControl2
        Me.txtValue1.TabIndex = 19
        '
        'txtCaption1
        '
        Me.txtCaption1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "UserCap1", True))
        Me.txtCaption1.Location = New System.Drawing.Point(718, 162)
        Me.txtCaption1.Name = "txtCaption1"
        Me.txtCaption1.Size = New System.Drawing.Size(90, 20)
        Me.txtCaption1.StyleController = Me.LayoutControl2
        Me.txtCaption1.TabIndex = 18
        '
        'btnRepairCode
        '
        Me.btnRepairCode.Location = New System.Drawing.Point(365, 186)
        Me.btnRepairCode.Name = "btnRepairCode"
        Me.btnRepairCode.Size = New System.Drawing.Size(68, 22)
        Me.btnRepairCode.StyleController = Me.LayoutControl2
        Me.btnRepairCode.TabIndex = 17
        Me.btnRepairCode.Text = "Select"
        '
        'btnJoinGroup
        '
        Me.btnJoinGroup.Location = New System.Drawing.Point(776, 43)
        Me.btnJoinGroup.Name = "btnJoinGroup"
        Me.btnJoinGroup.Size = New System.Drawing.Size(202, 22)
        Me.btnJoinGroup.StyleController = Me.LayoutControl2
        Me.btnJoinGroup.TabIndex = 11
        Me.btnJoinGroup.Text = "Join Group"
        '
        'btnGetSchedule
        '
        Me.btnGetSchedule.Location = New System.Drawing.Point(772, 93)
        Me.btnGetSchedule.Name = "btnGetSchedule"
        Me.btnGetSchedule.Size = New System.Drawing.Size(206, 22)
        Me.btnGetSchedule.StyleController = Me.LayoutControl2
        Me.btnGetSchedule.TabIndex = 13
        Me.btnGetSchedule.Text = "Retrieve Current Schedule"
        '
        'txtPMGroup
        '
        Me.txtPMGroup.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsWorkOrders, "PMGroupID", True))
        Me.txtPMGroup.Location = New System.Drawing.Point(718, 69)
        Me.txtPMGroup.Name = "txtPMGroup"
        Me.txtPMGroup.Properties.ReadOnly = True
        Me.txtPMGroup.Size = New System.Drawing.Size(260, 20)
        Me.txtPMGroup.StyleController = Me.LayoutControl2
        Me.txtPMGroup.TabIndex = 12
        '
        'txtRepairCode
        '
        Me.txtRepairCode.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsWorkOrders, "RepairCode", True))
        Me.txtRepairCode.Location = New System.Drawing.Point(365, 162)
        Me.txtRepairCode.Name = "txtRepairCode"
        Me.txtRepairCode.Properties.ReadOnly = True
        Me.txtRepairCode.Size = New System.Drawing.Size(260, 20)
        Me.txtRepairCode.StyleController = Me.LayoutControl2
        Me.txtRepairCode.TabIndex = 16
        '
        'ckEmailSent
        '
        Me.ckEmailSent.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsWorkOrders, "AutoEmailSent", True))
        Me.ckEmailSent.Location = New System.Drawing.Point(24, 183)
        Me.ckEmailSent.Name = "ckEmailSent"
        Me.ckEmailSent.Properties.Caption = "Prevent Auto Email for this Work Order"
        Me.ckEmailSent.Size = New System.Drawing.Size(313, 15)
        Me.ckEmailSent.StyleController = Me.LayoutControl2
        Me.ckEmailSent.TabIndex = 15
        '
        'ckUseAutoEmail
        '
        Me.ckUseAutoEmail.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsWorkOrders, "AutoEmailAllow", True))
        Me.ckUseAutoEmail.Location = New System.Drawing.Point(24, 164)
        Me.ckUseAutoEmail.Name = "ckUseAutoEmail"
        Me.ckUseAutoEmail.Properties.Caption = "Use Auto Email"
        Me.ckUseAutoEmail.Size = New System.Drawing.Size(313, 15)
        Me.ckUseAutoEmail.StyleController = Me.LayoutControl2
        Me.ckUseAutoEmail.TabIndex = 14
        '
        'btnPerformAudit
        '
        Me.btnPerformAudit.Location = New System.Drawing.Point(365, 93)
        Me.btnPerformAudit.Name = "btnPerformAudit"
        Me.btnPerformAudit.Size = New System.Drawing.Size(153, 22)
        Me.btnPerformAudit.StyleController = Me.LayoutControl2
        Me.btnPerformAudit.TabIndex = 9
        Me.btnPerformAudit.Text = "Perform Audit"
        '
        'btnSelectAudit
        '
        Me.btnSelectAudit.Location = New System.Drawing.Point(441, 67)
        Me.btnSelectAudit.Name = "btnSelectAudit"
        Me.btnSelectAudit.Size = New System.Drawing.Size(77, 22)
        Me.btnSelectAudit.StyleController = Me.LayoutControl2
        Me.btnSelectAudit.TabIndex = 8
        Me.btnSelectAudit.Text = "Select Group"
        '
        'btnClearAudit
        '
        Me.btnClearAudit.Location = New System.Drawing.Point(365, 67)
        Me.btnClearAudit.Name = "btnClearAudit"
        Me.btnClearAudit.Size = New System.Drawing.Size(72, 22)
        Me.btnClearAudit.StyleController = Me.LayoutControl2
        Me.btnClearAudit.TabIndex = 7
        Me.btnClearAudit.Text = "Clear Group"
        '
        'btnProject
        '
        Me.btnProject.Location = New System.Drawing.Point(288, 95)
        Me.btnProject.Name = "btnProject"
        Me.btnProject.Size = New System.Drawing.Size(49, 22)
        Me.btnProject.StyleController = Me.LayoutControl2
        Me.btnProject.TabIndex = 5
        Me.btnProject.Text = "Manage"
        '
        'btnAccount
        '
        Me.btnAccount.Location = New System.Drawing.Point(288, 69)
        Me.btnAccount.Name = "btnAccount"
        Me.btnAccount.Size = New System.Drawing.Size(49, 22)
        Me.btnAccount.StyleController = Me.LayoutControl2
        Me.btnAccount.TabIndex = 3
        Me.btnAccount.Text = "Manage"
        '
        'btnClassification
        '
        Me.btnClassification.Location = New System.Drawing.Point(288, 43)
        Me.btnClassification.Name = "btnClassification"
        Me.btnClassification.Size = New System.Drawing.Size(49, 22)
        Me.btnClassification.StyleController = Me.LayoutControl2
        Me.btnClassification.TabIndex = 1
        Me.btnClassification.Text = "Manage"
        '
        'ckPMGroupMember
        '
        Me.ckPMGroupMember.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsWorkOrders, "PMMember", True))
        Me.ckPMGroupMember.Location = New System.Drawing.Point(653, 43)
        Me.ckPMGroupMember.Name = "ckPMGroupMember"
        Me.ckPMGroupMember.Properties.Caption = "PM Group Member"
        Me.ckPMGroupMember.Size = New System.Drawing.Size(119, 15)
        Me.ckPMGroupMember.StyleController = Me.LayoutControl2
        Me.ckPMGroupMember.TabIndex = 10
        '
        'txtAuditGroup
        '
        Me.txtAuditGroup.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsWorkOrders, "AuditGroupID", True))
        Me.txtAuditGroup.Location = New System.Drawing.Point(365, 43)
        Me.txtAuditGroup.Name = "txtAuditGroup"
        Me.txtAuditGroup.Properties.ReadOnly = True
        Me.txtAuditGroup.Size = New System.Drawing.Size(260, 20)
        Me.txtAuditGroup.StyleController = Me.LayoutControl2
        Me.txtAuditGroup.TabIndex = 6
        '
        'GridControl2
        '
        Me.GridControl2.DataSource = Me.bsWOAttach
        Me.GridControl2.Location = New System.Drawing.Point(177, 289)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(346, 129)
        Me.GridControl2.TabIndex = 24
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colAttachID, Me.colModule, Me.colLink, Me.colAttType, Me.colParentID, Me.colDescription1})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'colAttachID
        '
        Me.colAttachID.FieldName = "AttachID"
        Me.colAttachID.Name = "colAttachID"
        '
        'colModule
        '
        Me.colModule.FieldName = "Module"
        Me.colModule.Name = "colModule"
        '
        'colLink
        '
        Me.colLink.FieldName = "Link"
        Me.colLink.Name = "colLink"
        Me.colLink.Visible = True
        Me.colLink.VisibleIndex = 1
        '
        'colAttType
        '
        Me.colAttType.FieldName = "AttType"
        Me.colAttType.Name = "colAttType"
        '
        'colParentID
        '
        Me.colParentID.FieldName = "ParentID"
        Me.colParentID.Name = "colParentID"
        '
        'colDescription1
        '
        Me.colDescription1.FieldName = "Description"
        Me.colDescription1.Name = "colDescription1"
        Me.colDescription1.Visible = True
        Me.colDescription1.VisibleIndex = 0
        '
        'cboClassification
        '
        Me.cboClassification.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "Classification", True))
        Me.cboClassification.Location = New System.Drawing.Point(89, 43)
        Me.cboClassification.Name = "cboClassification"
        Me.cboClassification.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboClassification.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboClassification.Size = New System.Drawing.Size(195, 20)
        Me.cboClassification.StyleController = Me.LayoutControl2
        Me.cboClassification.TabIndex = 0
        '
        'cboAccount
        '
        Me.cboAccount.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWorkOrders, "Account", True))
        Me.cboAccount.Location = New System.Drawing.Point(89, 69)
        Me.cboAccount.Name = "cboAccount"
        Me.cboAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAccount.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAccount.Size = New System.Drawing.Size(195, 20)
        Me.cboAccount.StyleController = Me.LayoutControl2
        Me.cboAccount.TabIndex = 2
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.groupGeneral, Me.LayoutControlGroup3, Me.groupPMGroups, Me.LayoutControlGroup4, Me.groupRepairCodes, Me.groupCustomFields, Me.TabbedControlGroup1})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(1002, 477)
        Me.LayoutControlGroup2.Text = "LayoutControlGroup2"
        Me.LayoutControlGroup2.TextVisible = False
        '
        'groupGeneral
        '
        Me.groupGeneral.CustomizationFormText = "General Assignments"
        Me.groupGeneral.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblClassification, Me.lblAccount, Me.LayoutControlItem17, Me.LayoutControlItem18, Me.LayoutControlItem19, Me.lblProject})
        Me.groupGeneral.Location = New System.Drawing.Point(0, 0)
        Me.groupGeneral.Name = "groupGeneral"
        Me.groupGeneral.Size = New System.Drawing.Size(341, 121)
        Me.groupGeneral.Text = "General Assignments"
        '
        'lblClassification
        '
        Me.lblClassification.Control = Me.cboClassification
        Me.lblClassification.CustomizationFormText = "Classification"
        Me.lblClassification.Location = New System.Drawing.Point(0, 0)
        Me.lblClassification.Name = "lblClassification"
        Me.lblClassification.Size = New System.Drawing.Size(264, 26)
        Me.lblClassification.Text = "Classification"
        Me.lblClassification.TextSize = New System.Drawing.Size(62, 13)
        '
        'lblAccount
        '
        Me.lblAccount.Control = Me.cboAccount
        Me.lblAccount.CustomizationFormText = "Account"
        Me.lblAccount.Location = New System.Drawing.Point(0, 26)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(264, 26)
        Me.lblAccount.Text = "Account"
        Me.lblAccount.TextSize = New System.Drawing.Size(62, 13)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.btnClassification
        Me.LayoutControlItem17.CustomizationFormText = "LayoutControlItem17"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(264, 0)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(53, 26)
        Me.LayoutControlItem17.Text = "LayoutControlItem17"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextToControlDistance = 0
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.btnAccount
        Me.LayoutControlItem18.CustomizationFormText = "LayoutControlItem18"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(264, 26)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(53, 26)
        Me.LayoutControlItem18.Text = "LayoutControlItem18"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextToControlDistance = 0
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.btnProject
        Me.LayoutControlItem19.CustomizationFormText = "LayoutControlItem19"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(264, 52)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(53, 26)
        Me.LayoutControlItem19.Text = "LayoutControlItem19"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextToControlDistance = 0
        Me.LayoutControlItem19.TextVisible = False
        '
        'lblProject
        '
        Me.lblProject.Control = Me.cboProject
        Me.lblProject.CustomizationFormText = "Project"
        Me.lblProject.Location = New System.Drawing.Point(0, 52)
        Me.lblProject.Name = "lblProject"
        Me.lblProject.Size = New System.Drawing.Size(264, 26)
        Me.lblProject.Text = "Project"
        Me.lblProject.TextSize = New System.Drawing.Size(62, 13)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Work Order Audits"
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblAuditGroup, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.EmptySpaceItem10, Me.LayoutControlItem22})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(341, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(288, 119)
        Me.LayoutControlGroup3.Text = "Work Order Audits"
        '
        'lblAuditGroup
        '
        Me.lblAuditGroup.Control = Me.txtAuditGroup
        Me.lblAuditGroup.CustomizationFormText = "Audit Group"
        Me.lblAuditGroup.Location = New System.Drawing.Point(0, 0)
        Me.lblAuditGroup.Name = "lblAuditGroup"
        Me.lblAuditGroup.Size = New System.Drawing.Size(264, 24)
        Me.lblAuditGroup.Text = "Audit Group"
        Me.lblAuditGroup.TextSize = New System.Drawing.Size(0, 0)
        Me.lblAuditGroup.TextToControlDistance = 0
        Me.lblAuditGroup.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.btnClearAudit
        Me.LayoutControlItem20.CustomizationFormText = "LayoutControlItem20"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(76, 26)
        Me.LayoutControlItem20.Text = "LayoutControlItem20"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextToControlDistance = 0
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.btnSelectAudit
        Me.LayoutControlItem21.CustomizationFormText = "LayoutControlItem21"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(76, 24)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(81, 26)
        Me.LayoutControlItem21.Text = "LayoutControlItem21"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextToControlDistance = 0
        Me.LayoutControlItem21.TextVisible = False
        '
        'EmptySpaceItem10
        '
        Me.EmptySpaceItem10.AllowHotTrack = False
        Me.EmptySpaceItem10.CustomizationFormText = "EmptySpaceItem10"
        Me.EmptySpaceItem10.Location = New System.Drawing.Point(157, 24)
        Me.EmptySpaceItem10.Name = "EmptySpaceItem10"
        Me.EmptySpaceItem10.Size = New System.Drawing.Size(107, 52)
        Me.EmptySpaceItem10.Text = "EmptySpaceItem10"
        Me.EmptySpaceItem10.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.btnPerformAudit
        Me.LayoutControlItem22.CustomizationFormText = "LayoutControlItem22"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 50)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(157, 26)
        Me.LayoutControlItem22.Text = "LayoutControlItem22"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextToControlDistance = 0
        Me.LayoutControlItem22.TextVisible = False
        '
        'groupPMGroups
        '
        Me.groupPMGroups.CustomizationFormText = "PM Groups"
        Me.groupPMGroups.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16, Me.lblPMGroup, Me.LayoutControlItem25, Me.LayoutControlItem26, Me.EmptySpaceItem21})
        Me.groupPMGroups.Location = New System.Drawing.Point(629, 0)
        Me.groupPMGroups.Name = "groupPMGroups"
        Me.groupPMGroups.Size = New System.Drawing.Size(353, 119)
        Me.groupPMGroups.Text = "PM Groups"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.ckPMGroupMember
        Me.LayoutControlItem16.CustomizationFormText = "LayoutControlItem16"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(123, 26)
        Me.LayoutControlItem16.Text = "LayoutControlItem16"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextToControlDistance = 0
        Me.LayoutControlItem16.TextVisible = False
        '
        'lblPMGroup
        '
        Me.lblPMGroup.Control = Me.txtPMGroup
        Me.lblPMGroup.CustomizationFormText = "PM Group"
        Me.lblPMGroup.Location = New System.Drawing.Point(0, 26)
        Me.lblPMGroup.Name = "lblPMGroup"
        Me.lblPMGroup.Size = New System.Drawing.Size(329, 24)
        Me.lblPMGroup.Text = "PM Group"
        Me.lblPMGroup.TextSize = New System.Drawing.Size(62, 13)
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.btnGetSchedule
        Me.LayoutControlItem25.CustomizationFormText = "LayoutControlItem25"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(119, 50)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(210, 26)
        Me.LayoutControlItem25.Text = "LayoutControlItem25"
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextToControlDistance = 0
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.btnJoinGroup
        Me.LayoutControlItem26.CustomizationFormText = "LayoutControlItem26"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(123, 0)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(206, 26)
        Me.LayoutControlItem26.Text = "LayoutControlItem26"
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextToControlDistance = 0
        Me.LayoutControlItem26.TextVisible = False
        '
        'EmptySpaceItem21
        '
        Me.EmptySpaceItem21.AllowHotTrack = False
        Me.EmptySpaceItem21.CustomizationFormText = "EmptySpaceItem21"
        Me.EmptySpaceItem21.Location = New System.Drawing.Point(0, 50)
        Me.EmptySpaceItem21.Name = "EmptySpaceItem21"
        Me.EmptySpaceItem21.Size = New System.Drawing.Size(119, 26)
        Me.EmptySpaceItem21.Text = "EmptySpaceItem21"
        Me.EmptySpaceItem21.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Work Order Auto Email"
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem23, Me.LayoutControlItem24})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 121)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(341, 91)
        Me.LayoutControlGroup4.Text = "Work Order Auto Email"
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.ckUseAutoEmail
        Me.LayoutControlItem23.CustomizationFormText = "LayoutControlItem23"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(317, 19)
        Me.LayoutControlItem23.Text = "LayoutControlItem23"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextToControlDistance = 0
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.ckEmailSent
        Me.LayoutControlItem24.CustomizationFormText = "LayoutControlItem24"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 19)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(317, 29)
    End Sub

End Class
