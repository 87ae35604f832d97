Partial Class frmTimeTracker
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTimeTracker))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabLookup = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.btnFltSelectEmployee = New DevExpress.XtraEditors.SimpleButton()
        Me.txtFltEmployee = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblEmployee = New DevExpress.XtraEditors.LabelControl()
        Me.cboDatesFilter = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.cboFilterOptions = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.bsTimeTracker = New System.Windows.Forms.BindingSource()
        Me.SyraTia = New ZalleVo.SyraTia()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colUniqueID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWOuid = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEmployeeUID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colContactCnt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colProject = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSubject = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEstTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colActTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colUpdated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCompleted = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBillable = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStartDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEndDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCustUID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colClockStartTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colClockRunning = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colClockRunTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEmployeeName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVendorName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tabDetails = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.btnUpdateWO = New DevExpress.XtraEditors.SimpleButton()
        Me.medImages = New System.Windows.Forms.ImageList()
        Me.btnDeleteRecord = New DevExpress.XtraEditors.SimpleButton()
        Me.smallImages = New System.Windows.Forms.ImageList()
        Me.btnSaveRecord = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.btnStop = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPause = New DevExpress.XtraEditors.SimpleButton()
        Me.GaugeControl1 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.guageAccured = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalGauge()
        Me.DigitalBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent()
        Me.btnStart = New DevExpress.XtraEditors.SimpleButton()
        Me.grpSpecifics = New DevExpress.XtraEditors.GroupControl()
        Me.ckCompleted = New DevExpress.XtraEditors.CheckEdit()
        Me.spinActMins = New DevExpress.XtraEditors.SpinEdit()
        Me.spinEstMins = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.calActualHrs = New DevExpress.XtraEditors.CalcEdit()
        Me.lblActualTime = New DevExpress.XtraEditors.LabelControl()
        Me.calcEstHrs = New DevExpress.XtraEditors.CalcEdit()
        Me.lblEstTime = New DevExpress.XtraEditors.LabelControl()
        Me.btnUseWO = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.lblDescription = New DevExpress.XtraEditors.LabelControl()
        Me.DateRec = New DevExpress.XtraEditors.DateEdit()
        Me.lblDate = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtWOSubject = New DevExpress.XtraEditors.MemoEdit()
        Me.txtTaskID = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnSelectWO = New DevExpress.XtraEditors.SimpleButton()
        Me.cboProjects = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnSelectProject = New DevExpress.XtraEditors.SimpleButton()
        Me.txtVendor = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnVendor = New DevExpress.XtraEditors.SimpleButton()
        Me.txtEmployee = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnMechanic = New DevExpress.XtraEditors.SimpleButton()
        Me.tabReport = New DevExpress.XtraTab.XtraTabPage()
        Me.cboGroupBy = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblGroupBy = New DevExpress.XtraEditors.LabelControl()
        Me.btnCreateReport = New DevExpress.XtraEditors.SimpleButton()
        Me.grpDates = New DevExpress.XtraEditors.GroupControl()
        Me.ckAllDates = New DevExpress.XtraEditors.CheckEdit()
        Me.dateEnd = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.dateStart = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtRptWODetails = New DevExpress.XtraEditors.MemoEdit()
        Me.ckAllWorkOrders = New DevExpress.XtraEditors.CheckEdit()
        Me.ckAllProjects = New DevExpress.XtraEditors.CheckEdit()
        Me.ckAllVendors = New DevExpress.XtraEditors.CheckEdit()
        Me.ckAllEmployees = New DevExpress.XtraEditors.CheckEdit()
        Me.rptWorkOrder = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnRptWorkOrder = New DevExpress.XtraEditors.SimpleButton()
        Me.rptProjects = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnRptProjects = New DevExpress.XtraEditors.SimpleButton()
        Me.rptVendor = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnRptVendor = New DevExpress.XtraEditors.SimpleButton()
        Me.rptEmployee = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnRptEmployee = New DevExpress.XtraEditors.SimpleButton()
        Me.Timer1 = New System.Windows.Forms.Timer()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.secCounter = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCurrent = New DevExpress.XtraEditors.TextEdit()
        Me.btnSaveClose = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.taTimeTracker = New ZalleVo.SyraTiaTableAdapters.TimeTrackerTableAdapter()
        Me.dataTracker = New DevExpress.XtraEditors.DataNavigator()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabLookup.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.txtFltEmployee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDatesFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFilterOptions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsTimeTracker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetails.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.guageAccured, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSpecifics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSpecifics.SuspendLayout()
        CType(Me.ckCompleted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinActMins.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinEstMins.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.calActualHrs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.calcEstHrs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateRec.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateRec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtWOSubject.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProjects.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVendor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabReport.SuspendLayout()
        CType(Me.cboGroupBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDates.SuspendLayout()
        CType(Me.ckAllDates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtRptWODetails.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAllWorkOrders.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAllProjects.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAllVendors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAllEmployees.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptWorkOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptProjects.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptVendor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rptEmployee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtCurrent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabLookup
        Me.XtraTabControl1.Size = New System.Drawing.Size(731, 439)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabLookup, Me.tabDetails, Me.tabReport})
        '
        'tabLookup
        '
        Me.tabLookup.Controls.Add(Me.SplitContainerControl1)
        Me.tabLookup.Name = "tabLookup"
        Me.tabLookup.Size = New System.Drawing.Size(725, 411)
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnFltSelectEmployee)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtFltEmployee)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lblEmployee)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cboDatesFilter)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl9)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl8)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cboFilterOptions)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(725, 411)
        Me.SplitContainerControl1.SplitterPosition = 49
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'btnFltSelectEmployee
        '
        Me.btnFltSelectEmployee.Location = New System.Drawing.Point(657, 18)
        Me.btnFltSelectEmployee.Name = "btnFltSelectEmployee"
        Me.btnFltSelectEmployee.Size = New System.Drawing.Size(53, 17)
        Me.btnFltSelectEmployee.TabIndex = 6
        Me.btnFltSelectEmployee.Text = "Select"
        '
        'txtFltEmployee
        '
        Me.txtFltEmployee.EditValue = "View All"
        Me.txtFltEmployee.Location = New System.Drawing.Point(483, 15)
        Me.txtFltEmployee.Name = "txtFltEmployee"
        Me.txtFltEmployee.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFltEmployee.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtFltEmployee.Size = New System.Drawing.Size(168, 20)
        Me.txtFltEmployee.TabIndex = 5
        '
        'lblEmployee
        '
        Me.lblEmployee.Location = New System.Drawing.Point(418, 18)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(46, 13)
        Me.lblEmployee.TabIndex = 4
        Me.lblEmployee.Text = "Employee"
        '
        'cboDatesFilter
        '
        Me.cboDatesFilter.Location = New System.Drawing.Point(309, 15)
        Me.cboDatesFilter.Name = "cboDatesFilter"
        Me.cboDatesFilter.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDatesFilter.Properties.Items.AddRange(New Object() {"7", "14", "28", "View All"})
        Me.cboDatesFilter.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDatesFilter.Size = New System.Drawing.Size(87, 20)
        Me.cboDatesFilter.TabIndex = 3
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(234, 19)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "Dates Filter"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(14, 18)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl8.TabIndex = 1
        Me.LabelControl8.Text = "Filter Options"
        '
        'cboFilterOptions
        '
        Me.cboFilterOptions.Location = New System.Drawing.Point(84, 15)
        Me.cboFilterOptions.Name = "cboFilterOptions"
        Me.cboFilterOptions.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFilterOptions.Properties.Items.AddRange(New Object() {"Current Work Order", "All Open Records", "View All Records"})
        Me.cboFilterOptions.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFilterOptions.Size = New System.Drawing.Size(133, 20)
        Me.cboFilterOptions.TabIndex = 0
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.bsTimeTracker
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(725, 356)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'bsTimeTracker
        '
        Me.bsTimeTracker.DataMember = "TimeTracker"
        Me.bsTimeTracker.DataSource = Me.SyraTia
        '
        'SyraTia
        '
        Me.SyraTia.DataSetName = "SyraTia"
        Me.SyraTia.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colUniqueID, Me.colDate, Me.colWOuid, Me.colEmployeeUID, Me.colContactCnt, Me.colProject, Me.colSubject, Me.colEstTime, Me.colActTime, Me.colUpdated, Me.colCompleted, Me.colBillable, Me.colStartDateTime, Me.colEndDateTime, Me.colCustUID, Me.colClockStartTime, Me.colClockRunning, Me.colClockRunTime, Me.colEmployeeName, Me.colVendorName})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        '
        'colUniqueID
        '
        Me.colUniqueID.FieldName = "UniqueID"
        Me.colUniqueID.Name = "colUniqueID"
        Me.colUniqueID.OptionsColumn.AllowEdit = False
        '
        'colDate
        '
        Me.colDate.Caption = "Date"
        Me.colDate.FieldName = "RecDate"
        Me.colDate.Name = "colDate"
        Me.colDate.OptionsColumn.AllowEdit = False
        Me.colDate.Visible = True
        Me.colDate.VisibleIndex = 0
        Me.colDate.Width = 157
        '
        'colWOuid
        '
        Me.colWOuid.FieldName = "WOuid"
        Me.colWOuid.Name = "colWOuid"
        Me.colWOuid.OptionsColumn.AllowEdit = False
        '
        'colEmployeeUID
        '
        Me.colEmployeeUID.FieldName = "EmployeeUID"
        Me.colEmployeeUID.Name = "colEmployeeUID"
        Me.colEmployeeUID.OptionsColumn.AllowEdit = False
        '
        'colContactCnt
        '
        Me.colContactCnt.FieldName = "ContactCnt"
        Me.colContactCnt.Name = "colContactCnt"
        Me.colContactCnt.OptionsColumn.AllowEdit = False
        '
        'colProject
        '
        Me.colProject.FieldName = "Project"
        Me.colProject.Name = "colProject"
        Me.colProject.OptionsColumn.AllowEdit = False
        Me.colProject.Visible = True
        Me.colProject.VisibleIndex = 3
        Me.colProject.Width = 286
        '
        'colSubject
        '
        Me.colSubject.FieldName = "Subject"
        Me.colSubject.Name = "colSubject"
        Me.colSubject.OptionsColumn.AllowEdit = False
        Me.colSubject.Visible = True
        Me.colSubject.VisibleIndex = 4
        Me.colSubject.Width = 557
        '
        'colEstTime
        '
        Me.colEstTime.FieldName = "EstTime"
        Me.colEstTime.Name = "colEstTime"
        Me.colEstTime.OptionsColumn.AllowEdit = False
        '
        'colActTime
        '
        Me.colActTime.FieldName = "ActTime"
        Me.colActTime.Name = "colActTime"
        Me.colActTime.OptionsColumn.AllowEdit = False
        '
        'colUpdated
        '
        Me.colUpdated.FieldName = "Updated"
        Me.colUpdated.Name = "colUpdated"
        Me.colUpdated.OptionsColumn.AllowEdit = False
        '
        'colCompleted
        '
        Me.colCompleted.FieldName = "Completed"
        Me.colCompleted.Name = "colCompleted"
        Me.colCompleted.OptionsColumn.AllowEdit = False
        '
        'colBillable
        '
        Me.colBillable.FieldName = "Billable"
        Me.colBillable.Name = "colBillable"
        Me.colBillable.OptionsColumn.AllowEdit = False
        '
        'colStartDateTime
        '
        Me.colStartDateTime.FieldName = "StartDateTime"
        Me.colStartDateTime.Name = "colStartDateTime"
        Me.colStartDateTime.OptionsColumn.AllowEdit = False
        '
        'colEndDateTime
        '
        Me.colEndDateTime.FieldName = "EndDateTime"
        Me.colEndDateTime.Name = "colEndDateTime"
        Me.colEndDateTime.OptionsColumn.AllowEdit = False
        '
        'colCustUID
        '
        Me.colCustUID.FieldName = "CustUID"
        Me.colCustUID.Name = "colCustUID"
        Me.colCustUID.OptionsColumn.AllowEdit = False
        '
        'colClockStartTime
        '
        Me.colClockStartTime.FieldName = "ClockStartTime"
        Me.colClockStartTime.Name = "colClockStartTime"
        Me.colClockStartTime.OptionsColumn.AllowEdit = False
        '
        'colClockRunning
        '
        Me.colClockRunning.FieldName = "ClockRunning"
        Me.colClockRunning.Name = "colClockRunning"
        Me.colClockRunning.OptionsColumn.AllowEdit = False
        '
        'colClockRunTime
        '
        Me.colClockRunTime.FieldName = "ClockRunTime"
        Me.colClockRunTime.Name = "colClockRunTime"
        Me.colClockRunTime.OptionsColumn.AllowEdit = False
        '
        'colEmployeeName
        '
        Me.colEmployeeName.FieldName = "EmployeeName"
        Me.colEmployeeName.Name = "colEmployeeName"
        Me.colEmployeeName.OptionsColumn.AllowEdit = False
        Me.colEmployeeName.Visible = True
        Me.colEmployeeName.VisibleIndex = 1
        Me.colEmployeeName.Width = 297
        '
        'colVendorName
        '
        Me.colVendorName.FieldName = "VendorName"
        Me.colVendorName.Name = "colVendorName"
        Me.colVendorName.OptionsColumn.AllowEdit = False
        Me.colVendorName.Visible = True
        Me.colVendorName.VisibleIndex = 2
        Me.colVendorName.Width = 301
        '
        'tabDetails
        '
        Me.tabDetails.Controls.Add(Me.GroupControl3)
        Me.tabDetails.Controls.Add(Me.GroupControl2)
        Me.tabDetails.Controls.Add(Me.grpSpecifics)
        Me.tabDetails.Controls.Add(Me.GroupControl1)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Size = New System.Drawing.Size(725, 411)
        Me.tabDetails.Text = "Details"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.btnUpdateWO)
        Me.GroupControl3.Controls.Add(Me.btnDeleteRecord)
        Me.GroupControl3.Controls.Add(Me.btnSaveRecord)
        Me.GroupControl3.Controls.Add(Me.btnAddNew)
        Me.GroupControl3.Location = New System.Drawing.Point(499, 206)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(213, 183)
        Me.GroupControl3.TabIndex = 6
        Me.GroupControl3.Text = "Record"
        '
        'btnUpdateWO
        '
        Me.btnUpdateWO.ImageIndex = 3
        Me.btnUpdateWO.ImageList = Me.medImages
        Me.btnUpdateWO.Location = New System.Drawing.Point(35, 116)
        Me.btnUpdateWO.Name = "btnUpdateWO"
        Me.btnUpdateWO.Size = New System.Drawing.Size(139, 44)
        Me.btnUpdateWO.TabIndex = 3
        Me.btnUpdateWO.Text = "Update Work Order"
        '
        'medImages
        '
        Me.medImages.ImageStream = CType(resources.GetObject("medImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.medImages.TransparentColor = System.Drawing.Color.Transparent
        Me.medImages.Images.SetKeyName(0, "Close24h.png")
        Me.medImages.Images.SetKeyName(1, "Save 24h.png")
        Me.medImages.Images.SetKeyName(2, "Report24h.png")
        Me.medImages.Images.SetKeyName(3, "Maintenance24.png")
        Me.medImages.Images.SetKeyName(4, "Mechanic24.png")
        '
        'btnDeleteRecord
        '
        Me.btnDeleteRecord.ImageIndex = 4
        Me.btnDeleteRecord.ImageList = Me.smallImages
        Me.btnDeleteRecord.Location = New System.Drawing.Point(55, 67)
        Me.btnDeleteRecord.Name = "btnDeleteRecord"
        Me.btnDeleteRecord.Size = New System.Drawing.Size(99, 26)
        Me.btnDeleteRecord.TabIndex = 2
        Me.btnDeleteRecord.Text = "Delete Record"
        '
        'smallImages
        '
        Me.smallImages.ImageStream = CType(resources.GetObject("smallImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.smallImages.TransparentColor = System.Drawing.Color.Transparent
        Me.smallImages.Images.SetKeyName(0, "Pause16h.png")
        Me.smallImages.Images.SetKeyName(1, "Play16h.png")
        Me.smallImages.Images.SetKeyName(2, "Stop sign 16h.png")
        Me.smallImages.Images.SetKeyName(3, "Add 16h.png")
        Me.smallImages.Images.SetKeyName(4, "Delete 16h.png")
        Me.smallImages.Images.SetKeyName(5, "Save 16h.png")
        Me.smallImages.Images.SetKeyName(6, "Serviceman16.png")
        Me.smallImages.Images.SetKeyName(7, "Close2_16h.png")
        Me.smallImages.Images.SetKeyName(8, "Delete_16h.png")
        '
        'btnSaveRecord
        '
        Me.btnSaveRecord.ImageIndex = 5
        Me.btnSaveRecord.ImageList = Me.smallImages
        Me.btnSaveRecord.Location = New System.Drawing.Point(105, 35)
        Me.btnSaveRecord.Name = "btnSaveRecord"
        Me.btnSaveRecord.Size = New System.Drawing.Size(80, 26)
        Me.btnSaveRecord.TabIndex = 1
        Me.btnSaveRecord.Text = "Save"
        '
        'btnAddNew
        '
        Me.btnAddNew.ImageIndex = 3
        Me.btnAddNew.ImageList = Me.smallImages
        Me.btnAddNew.Location = New System.Drawing.Point(15, 35)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(80, 26)
        Me.btnAddNew.TabIndex = 0
        Me.btnAddNew.Text = "Add New"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.btnStop)
        Me.GroupControl2.Controls.Add(Me.btnPause)
        Me.GroupControl2.Controls.Add(Me.GaugeControl1)
        Me.GroupControl2.Controls.Add(Me.btnStart)
        Me.GroupControl2.Location = New System.Drawing.Point(499, 11)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(213, 187)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Time Clock"
        '
        'btnStop
        '
        Me.btnStop.ImageIndex = 2
        Me.btnStop.ImageList = Me.smallImages
        Me.btnStop.Location = New System.Drawing.Point(57, 148)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(88, 26)
        Me.btnStop.TabIndex = 9
        Me.btnStop.Text = "Apply Time"
        '
        'btnPause
        '
        Me.btnPause.ImageIndex = 0
        Me.btnPause.ImageList = Me.smallImages
        Me.btnPause.Location = New System.Drawing.Point(107, 114)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(80, 28)
        Me.btnPause.TabIndex = 8
        Me.btnPause.Text = "Pause"
        '
        'GaugeControl1
        '
        Me.GaugeControl1.AutoLayout = False
        Me.GaugeControl1.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.guageAccured})
        Me.GaugeControl1.Location = New System.Drawing.Point(17, 30)
        Me.GaugeControl1.Name = "GaugeControl1"
        Me.GaugeControl1.Size = New System.Drawing.Size(170, 78)
        Me.GaugeControl1.TabIndex = 7
        '
        'guageAccured
        '
        Me.guageAccured.AppearanceOff.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#233342")
        Me.guageAccured.AppearanceOn.ContentBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:#39A7CE")
        Me.guageAccured.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Digital.DigitalBackgroundLayerComponent() {Me.DigitalBackgroundLayerComponent1})
        Me.guageAccured.Bounds = New System.Drawing.Rectangle(6, 6, 158, 65)
        Me.guageAccured.DigitCount = 7
        Me.guageAccured.Name = "guageAccured"
        Me.guageAccured.Padding = New DevExpress.XtraGauges.Core.Base.TextSpacing(26, 20, 26, 20)
        Me.guageAccured.Text = "000:00:00"
        '
        'DigitalBackgroundLayerComponent1
        '
        Me.DigitalBackgroundLayerComponent1.BottomRight = New DevExpress.XtraGauges.Core.Base.PointF2D(361.7375!, 99.9625!)
        Me.DigitalBackgroundLayerComponent1.Name = "digitalBackgroundLayerComponent1"
        Me.DigitalBackgroundLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.DigitalBackgroundShapeSetType.GlassHorizontalCapsule
        Me.DigitalBackgroundLayerComponent1.TopLeft = New DevExpress.XtraGauges.Core.Base.PointF2D(26.0!, 0.0!)
        Me.DigitalBackgroundLayerComponent1.ZOrder = 1000
        '
        'btnStart
        '
        Me.btnStart.ImageIndex = 1
        Me.btnStart.ImageList = Me.smallImages
        Me.btnStart.Location = New System.Drawing.Point(17, 114)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(80, 28)
        Me.btnStart.TabIndex = 6
        Me.btnStart.Text = "Start"
        '
        'grpSpecifics
        '
        Me.grpSpecifics.Controls.Add(Me.ckCompleted)
        Me.grpSpecifics.Controls.Add(Me.spinActMins)
        Me.grpSpecifics.Controls.Add(Me.spinEstMins)
        Me.grpSpecifics.Controls.Add(Me.LabelControl6)
        Me.grpSpecifics.Controls.Add(Me.LabelControl7)
        Me.grpSpecifics.Controls.Add(Me.LabelControl5)
        Me.grpSpecifics.Controls.Add(Me.LabelControl4)
        Me.grpSpecifics.Controls.Add(Me.calActualHrs)
        Me.grpSpecifics.Controls.Add(Me.lblActualTime)
        Me.grpSpecifics.Controls.Add(Me.calcEstHrs)
        Me.grpSpecifics.Controls.Add(Me.lblEstTime)
        Me.grpSpecifics.Controls.Add(Me.btnUseWO)
        Me.grpSpecifics.Controls.Add(Me.txtDescription)
        Me.grpSpecifics.Controls.Add(Me.lblDescription)
        Me.grpSpecifics.Controls.Add(Me.DateRec)
        Me.grpSpecifics.Controls.Add(Me.lblDate)
        Me.grpSpecifics.Location = New System.Drawing.Point(14, 206)
        Me.grpSpecifics.Name = "grpSpecifics"
        Me.grpSpecifics.Size = New System.Drawing.Size(475, 183)
        Me.grpSpecifics.TabIndex = 1
        Me.grpSpecifics.Text = "Specifics"
        '
        'ckCompleted
        '
        Me.ckCompleted.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsTimeTracker, "Completed", True))
        Me.ckCompleted.Location = New System.Drawing.Point(301, 31)
        Me.ckCompleted.Name = "ckCompleted"
        Me.ckCompleted.Properties.Caption = "Completed"
        Me.ckCompleted.Size = New System.Drawing.Size(90, 15)
        Me.ckCompleted.TabIndex = 17
        '
        'spinActMins
        '
        Me.spinActMins.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinActMins.Location = New System.Drawing.Point(299, 143)
        Me.spinActMins.Name = "spinActMins"
        Me.spinActMins.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinActMins.Properties.IsFloatValue = False
        Me.spinActMins.Properties.Mask.EditMask = "N00"
        Me.spinActMins.Properties.MaxValue = New Decimal(New Integer() {59, 0, 0, 0})
        Me.spinActMins.Size = New System.Drawing.Size(59, 20)
        Me.spinActMins.TabIndex = 16
        '
        'spinEstMins
        '
        Me.spinEstMins.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinEstMins.Location = New System.Drawing.Point(299, 115)
        Me.spinEstMins.Name = "spinEstMins"
        Me.spinEstMins.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinEstMins.Properties.IsFloatValue = False
        Me.spinEstMins.Properties.Mask.EditMask = "N00"
        Me.spinEstMins.Properties.MaxValue = New Decimal(New Integer() {59, 0, 0, 0})
        Me.spinEstMins.Size = New System.Drawing.Size(59, 20)
        Me.spinEstMins.TabIndex = 15
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(373, 146)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl6.TabIndex = 14
        Me.LabelControl6.Text = "Minutes"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(248, 146)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl7.TabIndex = 13
        Me.LabelControl7.Text = "Hours"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(373, 118)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl5.TabIndex = 12
        Me.LabelControl5.Text = "Minutes"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(248, 118)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "Hours"
        '
        'calActualHrs
        '
        Me.calActualHrs.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsTimeTracker, "ActTime", True))
        Me.calActualHrs.Location = New System.Drawing.Point(164, 143)
        Me.calActualHrs.Name = "calActualHrs"
        Me.calActualHrs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.calActualHrs.Size = New System.Drawing.Size(69, 20)
        Me.calActualHrs.TabIndex = 8
        '
        'lblActualTime
        '
        Me.lblActualTime.Location = New System.Drawing.Point(17, 146)
        Me.lblActualTime.Name = "lblActualTime"
        Me.lblActualTime.Size = New System.Drawing.Size(59, 13)
        Me.lblActualTime.TabIndex = 7
        Me.lblActualTime.Text = "Actual Time:"
        '
        'calcEstHrs
        '
        Me.calcEstHrs.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsTimeTracker, "EstTime", True))
        Me.calcEstHrs.Location = New System.Drawing.Point(164, 115)
        Me.calcEstHrs.Name = "calcEstHrs"
        Me.calcEstHrs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.calcEstHrs.Size = New System.Drawing.Size(69, 20)
        Me.calcEstHrs.TabIndex = 6
        '
        'lblEstTime
        '
        Me.lblEstTime.Location = New System.Drawing.Point(17, 118)
        Me.lblEstTime.Name = "lblEstTime"
        Me.lblEstTime.Size = New System.Drawing.Size(76, 13)
        Me.lblEstTime.TabIndex = 5
        Me.lblEstTime.Text = "Estimated Time:"
        '
        'btnUseWO
        '
        Me.btnUseWO.Appearance.Options.UseTextOptions = True
        Me.btnUseWO.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnUseWO.Location = New System.Drawing.Point(403, 62)
        Me.btnUseWO.Name = "btnUseWO"
        Me.btnUseWO.Size = New System.Drawing.Size(56, 44)
        Me.btnUseWO.TabIndex = 4
        Me.btnUseWO.Text = "Use Work Order"
        '
        'txtDescription
        '
        Me.txtDescription.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsTimeTracker, "Subject", True))
        Me.txtDescription.Location = New System.Drawing.Point(164, 61)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(225, 45)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.UseOptimizedRendering = True
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(17, 62)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(53, 13)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Description"
        '
        'DateRec
        '
        Me.DateRec.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsTimeTracker, "RecDate", True))
        Me.DateRec.EditValue = Nothing
        Me.DateRec.Location = New System.Drawing.Point(162, 31)
        Me.DateRec.Name = "DateRec"
        Me.DateRec.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateRec.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateRec.Size = New System.Drawing.Size(100, 20)
        Me.DateRec.TabIndex = 1
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(17, 34)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(64, 13)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Record Date:"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtWOSubject)
        Me.GroupControl1.Controls.Add(Me.txtTaskID)
        Me.GroupControl1.Controls.Add(Me.btnSelectWO)
        Me.GroupControl1.Controls.Add(Me.cboProjects)
        Me.GroupControl1.Controls.Add(Me.btnSelectProject)
        Me.GroupControl1.Controls.Add(Me.txtVendor)
        Me.GroupControl1.Controls.Add(Me.btnVendor)
        Me.GroupControl1.Controls.Add(Me.txtEmployee)
        Me.GroupControl1.Controls.Add(Me.btnMechanic)
        Me.GroupControl1.Location = New System.Drawing.Point(15, 11)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(474, 187)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Assignments"
        '
        'txtWOSubject
        '
        Me.txtWOSubject.Location = New System.Drawing.Point(161, 138)
        Me.txtWOSubject.Name = "txtWOSubject"
        Me.txtWOSubject.Properties.ReadOnly = True
        Me.txtWOSubject.Size = New System.Drawing.Size(297, 44)
        Me.txtWOSubject.TabIndex = 9
        Me.txtWOSubject.UseOptimizedRendering = True
        '
        'txtTaskID
        '
        Me.txtTaskID.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsTimeTracker, "WOuid", True))
        Me.txtTaskID.Location = New System.Drawing.Point(160, 110)
        Me.txtTaskID.Name = "txtTaskID"
        Me.txtTaskID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.txtTaskID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtTaskID.Size = New System.Drawing.Size(144, 20)
        Me.txtTaskID.TabIndex = 8
        '
        'btnSelectWO
        '
        Me.btnSelectWO.Location = New System.Drawing.Point(16, 108)
        Me.btnSelectWO.Name = "btnSelectWO"
        Me.btnSelectWO.Size = New System.Drawing.Size(107, 19)
        Me.btnSelectWO.TabIndex = 7
        Me.btnSelectWO.Text = "Select Work Order"
        '
        'cboProjects
        '
        Me.cboProjects.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsTimeTracker, "Project", True))
        Me.cboProjects.Location = New System.Drawing.Point(161, 84)
        Me.cboProjects.Name = "cboProjects"
        Me.cboProjects.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProjects.Size = New System.Drawing.Size(228, 20)
        Me.cboProjects.TabIndex = 6
        '
        'btnSelectProject
        '
        Me.btnSelectProject.Location = New System.Drawing.Point(16, 83)
        Me.btnSelectProject.Name = "btnSelectProject"
        Me.btnSelectProject.Size = New System.Drawing.Size(107, 19)
        Me.btnSelectProject.TabIndex = 5
        Me.btnSelectProject.Text = "Select Project"
        '
        'txtVendor
        '
        Me.txtVendor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsTimeTracker, "VendorName", True))
        Me.txtVendor.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsTimeTracker, "ContactCnt", True))
        Me.txtVendor.Location = New System.Drawing.Point(161, 58)
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.txtVendor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtVendor.Size = New System.Drawing.Size(229, 20)
        Me.txtVendor.TabIndex = 4
        '
        'btnVendor
        '
        Me.btnVendor.Location = New System.Drawing.Point(16, 58)
        Me.btnVendor.Name = "btnVendor"
        Me.btnVendor.Size = New System.Drawing.Size(107, 19)
        Me.btnVendor.TabIndex = 3
        Me.btnVendor.Text = "Select Vendor"
        '
        'txtEmployee
        '
        Me.txtEmployee.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsTimeTracker, "EmployeeName", True))
        Me.txtEmployee.DataBindings.Add(New System.Windows.Forms.Binding("Tag", Me.bsTimeTracker, "EmployeeUID", True))
        Me.txtEmployee.Location = New System.Drawing.Point(161, 32)
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.txtEmployee.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtEmployee.Size = New System.Drawing.Size(229, 20)
        Me.txtEmployee.TabIndex = 2
        '
        'btnMechanic
        '
        Me.btnMechanic.Location = New System.Drawing.Point(16, 33)
        Me.btnMechanic.Name = "btnMechanic"
        Me.btnMechanic.Size = New System.Drawing.Size(107, 19)
        Me.btnMechanic.TabIndex = 1
        Me.btnMechanic.Text = "Select Employee"
        '
        'tabReport
        '
        Me.tabReport.Controls.Add(Me.cboGroupBy)
        Me.tabReport.Controls.Add(Me.lblGroupBy)
        Me.tabReport.Controls.Add(Me.btnCreateReport)
        Me.tabReport.Controls.Add(Me.grpDates)
        Me.tabReport.Controls.Add(Me.GroupControl4)
        Me.tabReport.Name = "tabReport"
        Me.tabReport.Size = New System.Drawing.Size(725, 411)
        Me.tabReport.Text = "Time Card Report"
        '
        'cboGroupBy
        '
        Me.cboGroupBy.EditValue = "Employee - Date"
        Me.cboGroupBy.Location = New System.Drawing.Point(284, 356)
        Me.cboGroupBy.Name = "cboGroupBy"
        Me.cboGroupBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGroupBy.Properties.Items.AddRange(New Object() {"Employee - Date", "Date - Employee", "Work Orders - Date", "Projects", "Vendors"})
        Me.cboGroupBy.Size = New System.Drawing.Size(132, 20)
        Me.cboGroupBy.TabIndex = 5
        '
        'lblGroupBy
        '
        Me.lblGroupBy.Location = New System.Drawing.Point(179, 359)
        Me.lblGroupBy.Name = "lblGroupBy"
        Me.lblGroupBy.Size = New System.Drawing.Size(84, 13)
        Me.lblGroupBy.TabIndex = 4
        Me.lblGroupBy.Text = "Group Report By:"
        '
        'btnCreateReport
        '
        Me.btnCreateReport.ImageIndex = 2
        Me.btnCreateReport.ImageList = Me.medImages
        Me.btnCreateReport.Location = New System.Drawing.Point(592, 27)
        Me.btnCreateReport.Name = "btnCreateReport"
        Me.btnCreateReport.Size = New System.Drawing.Size(111, 45)
        Me.btnCreateReport.TabIndex = 3
        Me.btnCreateReport.Text = "Create Report"
        '
        'grpDates
        '
        Me.grpDates.Controls.Add(Me.ckAllDates)
        Me.grpDates.Controls.Add(Me.dateEnd)
        Me.grpDates.Controls.Add(Me.LabelControl3)
        Me.grpDates.Controls.Add(Me.dateStart)
        Me.grpDates.Controls.Add(Me.LabelControl1)
        Me.grpDates.Location = New System.Drawing.Point(29, 241)
        Me.grpDates.Name = "grpDates"
        Me.grpDates.Size = New System.Drawing.Size(526, 99)
        Me.grpDates.TabIndex = 2
        Me.grpDates.Text = "Date Ranges"
        '
        'ckAllDates
        '
        Me.ckAllDates.Location = New System.Drawing.Point(227, 64)
        Me.ckAllDates.Name = "ckAllDates"
        Me.ckAllDates.Properties.Caption = "Include All Dates"
        Me.ckAllDates.Size = New System.Drawing.Size(138, 15)
        Me.ckAllDates.TabIndex = 4
        '
        'dateEnd
        '
        Me.dateEnd.EditValue = Nothing
        Me.dateEnd.Location = New System.Drawing.Point(389, 37)
        Me.dateEnd.Name = "dateEnd"
        Me.dateEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateEnd.Size = New System.Drawing.Size(100, 20)
        Me.dateEnd.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(280, 40)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "End Date:"
        '
        'dateStart
        '
        Me.dateStart.EditValue = Nothing
        Me.dateStart.Location = New System.Drawing.Point(160, 37)
        Me.dateStart.Name = "dateStart"
        Me.dateStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateStart.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateStart.Size = New System.Drawing.Size(100, 20)
        Me.dateStart.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(51, 40)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Start Date:"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.txtRptWODetails)
        Me.GroupControl4.Controls.Add(Me.ckAllWorkOrders)
        Me.GroupControl4.Controls.Add(Me.ckAllProjects)
        Me.GroupControl4.Controls.Add(Me.ckAllVendors)
        Me.GroupControl4.Controls.Add(Me.ckAllEmployees)
        Me.GroupControl4.Controls.Add(Me.rptWorkOrder)
        Me.GroupControl4.Controls.Add(Me.btnRptWorkOrder)
        Me.GroupControl4.Controls.Add(Me.rptProjects)
        Me.GroupControl4.Controls.Add(Me.btnRptProjects)
        Me.GroupControl4.Controls.Add(Me.rptVendor)
        Me.GroupControl4.Controls.Add(Me.btnRptVendor)
        Me.GroupControl4.Controls.Add(Me.rptEmployee)
        Me.GroupControl4.Controls.Add(Me.btnRptEmployee)
        Me.GroupControl4.Location = New System.Drawing.Point(27, 27)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(528, 196)
        Me.GroupControl4.TabIndex = 1
        Me.GroupControl4.Text = "Assignments"
        '
        'txtRptWODetails
        '
        Me.txtRptWODetails.Location = New System.Drawing.Point(162, 136)
        Me.txtRptWODetails.Name = "txtRptWODetails"
        Me.txtRptWODetails.Properties.ReadOnly = True
        Me.txtRptWODetails.Size = New System.Drawing.Size(297, 44)
        Me.txtRptWODetails.TabIndex = 14
        Me.txtRptWODetails.UseOptimizedRendering = True
        '
        'ckAllWorkOrders
        '
        Me.ckAllWorkOrders.EditValue = True
        Me.ckAllWorkOrders.Location = New System.Drawing.Point(414, 111)
        Me.ckAllWorkOrders.Name = "ckAllWorkOrders"
        Me.ckAllWorkOrders.Properties.Caption = "Include All"
        Me.ckAllWorkOrders.Size = New System.Drawing.Size(106, 15)
        Me.ckAllWorkOrders.TabIndex = 13
        '
        'ckAllProjects
        '
        Me.ckAllProjects.EditValue = True
        Me.ckAllProjects.Location = New System.Drawing.Point(414, 85)
        Me.ckAllProjects.Name = "ckAllProjects"
        Me.ckAllProjects.Properties.Caption = "Include All"
        Me.ckAllProjects.Size = New System.Drawing.Size(106, 15)
        Me.ckAllProjects.TabIndex = 12
        '
        'ckAllVendors
        '
        Me.ckAllVendors.EditValue = True
        Me.ckAllVendors.Location = New System.Drawing.Point(414, 59)
        Me.ckAllVendors.Name = "ckAllVendors"
        Me.ckAllVendors.Properties.Caption = "Include All"
        Me.ckAllVendors.Size = New System.Drawing.Size(106, 15)
        Me.ckAllVendors.TabIndex = 11
        '
        'ckAllEmployees
        '
        Me.ckAllEmployees.EditValue = True
        Me.ckAllEmployees.Location = New System.Drawing.Point(414, 33)
        Me.ckAllEmployees.Name = "ckAllEmployees"
        Me.ckAllEmployees.Properties.Caption = "Include All"
        Me.ckAllEmployees.Size = New System.Drawing.Size(106, 15)
        Me.ckAllEmployees.TabIndex = 10
        '
        'rptWorkOrder
        '
        Me.rptWorkOrder.Location = New System.Drawing.Point(161, 110)
        Me.rptWorkOrder.Name = "rptWorkOrder"
        Me.rptWorkOrder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.rptWorkOrder.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.rptWorkOrder.Size = New System.Drawing.Size(144, 20)
        Me.rptWorkOrder.TabIndex = 8
        '
        'btnRptWorkOrder
        '
        Me.btnRptWorkOrder.Location = New System.Drawing.Point(16, 108)
        Me.btnRptWorkOrder.Name = "btnRptWorkOrder"
        Me.btnRptWorkOrder.Size = New System.Drawing.Size(107, 19)
        Me.btnRptWorkOrder.TabIndex = 7
        Me.btnRptWorkOrder.Text = "Select Work Order"
        '
        'rptProjects
        '
        Me.rptProjects.Location = New System.Drawing.Point(161, 84)
        Me.rptProjects.Name = "rptProjects"
        Me.rptProjects.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rptProjects.Size = New System.Drawing.Size(228, 20)
        Me.rptProjects.TabIndex = 6
        '
        'btnRptProjects
        '
        Me.btnRptProjects.Location = New System.Drawing.Point(16, 83)
        Me.btnRptProjects.Name = "btnRptProjects"
        Me.btnRptProjects.Size = New System.Drawing.Size(107, 19)
        Me.btnRptProjects.TabIndex = 5
        Me.btnRptProjects.Text = "Select Project"
        '
        'rptVendor
        '
        Me.rptVendor.Location = New System.Drawing.Point(161, 58)
        Me.rptVendor.Name = "rptVendor"
        Me.rptVendor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.rptVendor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.rptVendor.Size = New System.Drawing.Size(229, 20)
        Me.rptVendor.TabIndex = 4
        '
        'btnRptVendor
        '
        Me.btnRptVendor.Location = New System.Drawing.Point(16, 58)
        Me.btnRptVendor.Name = "btnRptVendor"
        Me.btnRptVendor.Size = New System.Drawing.Size(107, 19)
        Me.btnRptVendor.TabIndex = 3
        Me.btnRptVendor.Text = "Select Vendor"
        '
        'rptEmployee
        '
        Me.rptEmployee.Location = New System.Drawing.Point(161, 32)
        Me.rptEmployee.Name = "rptEmployee"
        Me.rptEmployee.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.rptEmployee.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.rptEmployee.Size = New System.Drawing.Size(229, 20)
        Me.rptEmployee.TabIndex = 2
        '
        'btnRptEmployee
        '
        Me.btnRptEmployee.Location = New System.Drawing.Point(16, 33)
        Me.btnRptEmployee.Name = "btnRptEmployee"
        Me.btnRptEmployee.Size = New System.Drawing.Size(107, 19)
        Me.btnRptEmployee.TabIndex = 1
        Me.btnRptEmployee.Text = "Select Employee"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 900
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.secCounter)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.txtCurrent)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 504)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(750, 31)
        Me.PanelControl1.TabIndex = 1
        '
        'secCounter
        '
        Me.secCounter.Enabled = False
        Me.secCounter.Location = New System.Drawing.Point(682, 9)
        Me.secCounter.Name = "secCounter"
        Me.secCounter.Size = New System.Drawing.Size(56, 13)
        Me.secCounter.TabIndex = 8
        Me.secCounter.Text = "SecCounter"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(27, 9)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Current Date and Time"
        '
        'txtCurrent
        '
        Me.txtCurrent.Location = New System.Drawing.Point(163, 7)
        Me.txtCurrent.Name = "txtCurrent"
        Me.txtCurrent.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrent.Properties.Appearance.Options.UseFont = True
        Me.txtCurrent.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtCurrent.Properties.ReadOnly = True
        Me.txtCurrent.Size = New System.Drawing.Size(209, 18)
        Me.txtCurrent.TabIndex = 7
        '
        'btnSaveClose
        '
        Me.btnSaveClose.ImageIndex = 1
        Me.btnSaveClose.ImageList = Me.medImages
        Me.btnSaveClose.Location = New System.Drawing.Point(312, 457)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(118, 41)
        Me.btnSaveClose.TabIndex = 2
        Me.btnSaveClose.Text = "Save and Close"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageIndex = 0
        Me.btnCancel.ImageList = Me.medImages
        Me.btnCancel.Location = New System.Drawing.Point(620, 457)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(118, 41)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'taTimeTracker
        '
        Me.taTimeTracker.ClearBeforeFill = True
        '
        'dataTracker
        '
        Me.dataTracker.Buttons.Append.Visible = False
        Me.dataTracker.Buttons.CancelEdit.Visible = False
        Me.dataTracker.Buttons.EndEdit.Visible = False
        Me.dataTracker.Buttons.Remove.Visible = False
        Me.dataTracker.DataSource = Me.bsTimeTracker
        Me.dataTracker.Location = New System.Drawing.Point(27, 457)
        Me.dataTracker.Name = "dataTracker"
        Me.dataTracker.Size = New System.Drawing.Size(217, 24)
        Me.dataTracker.TabIndex = 4
        Me.dataTracker.Text = "DataNavigator1"
        Me.dataTracker.TextLocation = DevExpress.XtraEditors.NavigatorButtonsTextLocation.End
        '
        'frmTimeTracker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(750, 535)
        Me.ControlBox = False
        Me.Controls.Add(Me.dataTracker)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmTimeTracker"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Time Tracker"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabLookup.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.txtFltEmployee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDatesFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFilterOptions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsTimeTracker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.guageAccured, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSpecifics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSpecifics.ResumeLayout(False)
        Me.grpSpecifics.PerformLayout()
        CType(Me.ckCompleted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinActMins.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinEstMins.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.calActualHrs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.calcEstHrs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateRec.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateRec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.txtWOSubject.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProjects.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabReport.ResumeLayout(False)
        Me.tabReport.PerformLayout()
        CType(Me.cboGroupBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDates.ResumeLayout(False)
        Me.grpDates.PerformLayout()
        CType(Me.ckAllDates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.txtRptWODetails.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAllWorkOrders.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAllProjects.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAllVendors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAllEmployees.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptWorkOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptProjects.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptVendor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rptEmployee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtCurrent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
