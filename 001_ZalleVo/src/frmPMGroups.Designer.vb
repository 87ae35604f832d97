<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPMGroups
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Dim RecurXXLabel As System.Windows.Forms.Label
        Dim RecurranceInfoLabel As System.Windows.Forms.Label
        Dim EndTimeLabel As System.Windows.Forms.Label
        Dim StartTimeLabel As System.Windows.Forms.Label
        Dim EndDateLabel As System.Windows.Forms.Label
        Dim StartDateLabel As System.Windows.Forms.Label
        Dim TitleLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPMGroups))
        Me.TabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.bsPMGroups = New System.Windows.Forms.BindingSource(Me.components)
        Me.SyraTia = New ZalleVo.SyraTia()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colGroupID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStartDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEndDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStartTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEndTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGenerated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRecurranceInfo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colRecurXX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGenerateWhenDone = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colActive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.tabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.btnSaveChanges = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.spinRecurXX = New DevExpress.XtraEditors.SpinEdit()
        Me.cboFrequency = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckDoNotRegenerate = New System.Windows.Forms.CheckBox()
        Me.ckGenerateWhenDone = New System.Windows.Forms.CheckBox()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.dateGrpEndDate = New DevExpress.XtraEditors.DateEdit()
        Me.dateGroStartDate = New DevExpress.XtraEditors.DateEdit()
        Me.cboEndTime = New System.Windows.Forms.ComboBox()
        Me.cboStartTime = New System.Windows.Forms.ComboBox()
        Me.txtGroupTitle = New System.Windows.Forms.TextBox()
        Me.tabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.ckSavetoHistory = New DevExpress.XtraEditors.CheckEdit()
        Me.ckUpdateCompletion = New DevExpress.XtraEditors.CheckEdit()
        Me.btnUpdateStatus = New DevExpress.XtraEditors.SimpleButton()
        Me.dateCompletionDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cboStatus = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtStartDate = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.btnRescheduleNow = New DevExpress.XtraEditors.SimpleButton()
        Me.dateReschedule_NewEnd = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.dateReschedule_NewStart = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.dateReschedule_OldStart = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.dataPMGroups = New DevExpress.XtraEditors.DataNavigator()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.largeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSelect = New DevExpress.XtraEditors.SimpleButton()
        Me.taPMGroups = New ZalleVo.SyraTiaTableAdapters.PM_GroupsTableAdapter()
        RecurXXLabel = New System.Windows.Forms.Label()
        RecurranceInfoLabel = New System.Windows.Forms.Label()
        EndTimeLabel = New System.Windows.Forms.Label()
        StartTimeLabel = New System.Windows.Forms.Label()
        EndDateLabel = New System.Windows.Forms.Label()
        StartDateLabel = New System.Windows.Forms.Label()
        TitleLabel = New System.Windows.Forms.Label()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsPMGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPage2.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.spinRecurXX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFrequency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.dateGrpEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateGrpEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateGroStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateGroStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPage3.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.ckSavetoHistory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUpdateCompletion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateCompletionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateCompletionDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.dateReschedule_NewEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateReschedule_NewEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateReschedule_NewStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateReschedule_NewStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateReschedule_OldStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateReschedule_OldStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RecurXXLabel
        '
        RecurXXLabel.AutoSize = True
        RecurXXLabel.Location = New System.Drawing.Point(19, 73)
        RecurXXLabel.Name = "RecurXXLabel"
        RecurXXLabel.Size = New System.Drawing.Size(61, 13)
        RecurXXLabel.TabIndex = 2
        RecurXXLabel.Text = "XX Criteria:"
        '
        'RecurranceInfoLabel
        '
        RecurranceInfoLabel.AutoSize = True
        RecurranceInfoLabel.Location = New System.Drawing.Point(18, 42)
        RecurranceInfoLabel.Name = "RecurranceInfoLabel"
        RecurranceInfoLabel.Size = New System.Drawing.Size(62, 13)
        RecurranceInfoLabel.TabIndex = 0
        RecurranceInfoLabel.Text = "Frequency:"
        '
        'EndTimeLabel
        '
        EndTimeLabel.AutoSize = True
        EndTimeLabel.Location = New System.Drawing.Point(13, 128)
        EndTimeLabel.Name = "EndTimeLabel"
        EndTimeLabel.Size = New System.Drawing.Size(54, 13)
        EndTimeLabel.TabIndex = 6
        EndTimeLabel.Text = "End Time:"
        '
        'StartTimeLabel
        '
        StartTimeLabel.AutoSize = True
        StartTimeLabel.Location = New System.Drawing.Point(13, 95)
        StartTimeLabel.Name = "StartTimeLabel"
        StartTimeLabel.Size = New System.Drawing.Size(60, 13)
        StartTimeLabel.TabIndex = 4
        StartTimeLabel.Text = "Start Time:"
        '
        'EndDateLabel
        '
        EndDateLabel.AutoSize = True
        EndDateLabel.Location = New System.Drawing.Point(12, 65)
        EndDateLabel.Name = "EndDateLabel"
        EndDateLabel.Size = New System.Drawing.Size(55, 13)
        EndDateLabel.TabIndex = 2
        EndDateLabel.Text = "End Date:"
        '
        'StartDateLabel
        '
        StartDateLabel.AutoSize = True
        StartDateLabel.Location = New System.Drawing.Point(12, 31)
        StartDateLabel.Name = "StartDateLabel"
        StartDateLabel.Size = New System.Drawing.Size(61, 13)
        StartDateLabel.TabIndex = 0
        StartDateLabel.Text = "Start Date:"
        '
        'TitleLabel
        '
        TitleLabel.AutoSize = True
        TitleLabel.Location = New System.Drawing.Point(21, 23)
        TitleLabel.Name = "TitleLabel"
        TitleLabel.Size = New System.Drawing.Size(63, 13)
        TitleLabel.TabIndex = 0
        TitleLabel.Text = "Group Title:"
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(12, 43)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabPage = Me.tabPage1
        Me.TabControl1.Size = New System.Drawing.Size(462, 290)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPage1, Me.tabPage2, Me.tabPage3})
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.GridControl1)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Size = New System.Drawing.Size(456, 262)
        Me.tabPage1.Text = "Lookup"
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.bsPMGroups
        Me.GridControl1.Location = New System.Drawing.Point(18, 12)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(415, 235)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'bsPMGroups
        '
        Me.bsPMGroups.DataMember = "PM_Groups"
        Me.bsPMGroups.DataSource = Me.SyraTia
        '
        'SyraTia
        '
        Me.SyraTia.DataSetName = "SyraTia"
        Me.SyraTia.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colGroupID, Me.colStartDate, Me.colEndDate, Me.colStartTime, Me.colEndTime, Me.colTitle, Me.colGenerated, Me.colRecurranceInfo, Me.colRecurXX, Me.colGenerateWhenDone, Me.colActive})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colGroupID
        '
        Me.colGroupID.FieldName = "GroupID"
        Me.colGroupID.Name = "colGroupID"
        '
        'colStartDate
        '
        Me.colStartDate.FieldName = "StartDate"
        Me.colStartDate.Name = "colStartDate"
        '
        'colEndDate
        '
        Me.colEndDate.FieldName = "EndDate"
        Me.colEndDate.Name = "colEndDate"
        '
        'colStartTime
        '
        Me.colStartTime.FieldName = "StartTime"
        Me.colStartTime.Name = "colStartTime"
        '
        'colEndTime
        '
        Me.colEndTime.FieldName = "EndTime"
        Me.colEndTime.Name = "colEndTime"
        '
        'colTitle
        '
        Me.colTitle.Caption = "PM Groups"
        Me.colTitle.FieldName = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 0
        '
        'colGenerated
        '
        Me.colGenerated.FieldName = "Generated"
        Me.colGenerated.Name = "colGenerated"
        '
        'colRecurranceInfo
        '
        Me.colRecurranceInfo.FieldName = "RecurranceInfo"
        Me.colRecurranceInfo.Name = "colRecurranceInfo"
        '
        'colRecurXX
        '
        Me.colRecurXX.FieldName = "RecurXX"
        Me.colRecurXX.Name = "colRecurXX"
        '
        'colGenerateWhenDone
        '
        Me.colGenerateWhenDone.FieldName = "GenerateWhenDone"
        Me.colGenerateWhenDone.Name = "colGenerateWhenDone"
        '
        'colActive
        '
        Me.colActive.FieldName = "Active"
        Me.colActive.Name = "colActive"
        '
        'tabPage2
        '
        Me.tabPage2.AutoScroll = True
        Me.tabPage2.Controls.Add(Me.btnSaveChanges)
        Me.tabPage2.Controls.Add(Me.GroupControl2)
        Me.tabPage2.Controls.Add(Me.GroupControl1)
        Me.tabPage2.Controls.Add(TitleLabel)
        Me.tabPage2.Controls.Add(Me.txtGroupTitle)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Size = New System.Drawing.Size(456, 262)
        Me.tabPage2.Text = "Details"
        '
        'btnSaveChanges
        '
        Me.btnSaveChanges.Location = New System.Drawing.Point(329, 22)
        Me.btnSaveChanges.Name = "btnSaveChanges"
        Me.btnSaveChanges.Size = New System.Drawing.Size(100, 22)
        Me.btnSaveChanges.TabIndex = 7
        Me.btnSaveChanges.Text = "Save Changes"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.spinRecurXX)
        Me.GroupControl2.Controls.Add(Me.cboFrequency)
        Me.GroupControl2.Controls.Add(Me.ckDoNotRegenerate)
        Me.GroupControl2.Controls.Add(Me.ckGenerateWhenDone)
        Me.GroupControl2.Controls.Add(RecurXXLabel)
        Me.GroupControl2.Controls.Add(RecurranceInfoLabel)
        Me.GroupControl2.Location = New System.Drawing.Point(215, 59)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(228, 171)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.Text = "Group Recurrence"
        '
        'spinRecurXX
        '
        Me.spinRecurXX.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsPMGroups, "RecurXX", True))
        Me.spinRecurXX.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinRecurXX.Location = New System.Drawing.Point(93, 68)
        Me.spinRecurXX.Name = "spinRecurXX"
        Me.spinRecurXX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinRecurXX.Size = New System.Drawing.Size(78, 20)
        Me.spinRecurXX.TabIndex = 6
        '
        'cboFrequency
        '
        Me.cboFrequency.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsPMGroups, "RecurranceInfo", True))
        Me.cboFrequency.Location = New System.Drawing.Point(93, 39)
        Me.cboFrequency.Name = "cboFrequency"
        Me.cboFrequency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFrequency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFrequency.Size = New System.Drawing.Size(121, 20)
        Me.cboFrequency.TabIndex = 1
        '
        'ckDoNotRegenerate
        '
        Me.ckDoNotRegenerate.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", Me.bsPMGroups, "Generated", True))
        Me.ckDoNotRegenerate.Location = New System.Drawing.Point(21, 128)
        Me.ckDoNotRegenerate.Name = "ckDoNotRegenerate"
        Me.ckDoNotRegenerate.Size = New System.Drawing.Size(193, 24)
        Me.ckDoNotRegenerate.TabIndex = 5
        Me.ckDoNotRegenerate.Text = "Do Not Regenerate"
        Me.ckDoNotRegenerate.UseVisualStyleBackColor = True
        '
        'ckGenerateWhenDone
        '
        Me.ckGenerateWhenDone.DataBindings.Add(New System.Windows.Forms.Binding("CheckState", Me.bsPMGroups, "GenerateWhenDone", True))
        Me.ckGenerateWhenDone.Location = New System.Drawing.Point(22, 97)
        Me.ckGenerateWhenDone.Name = "ckGenerateWhenDone"
        Me.ckGenerateWhenDone.Size = New System.Drawing.Size(192, 24)
        Me.ckGenerateWhenDone.TabIndex = 4
        Me.ckGenerateWhenDone.Text = "Generate New When Done"
        Me.ckGenerateWhenDone.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.dateGrpEndDate)
        Me.GroupControl1.Controls.Add(Me.dateGroStartDate)
        Me.GroupControl1.Controls.Add(EndTimeLabel)
        Me.GroupControl1.Controls.Add(Me.cboEndTime)
        Me.GroupControl1.Controls.Add(StartTimeLabel)
        Me.GroupControl1.Controls.Add(Me.cboStartTime)
        Me.GroupControl1.Controls.Add(EndDateLabel)
        Me.GroupControl1.Controls.Add(StartDateLabel)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 59)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(197, 171)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "Group Scheduling"
        '
        'dateGrpEndDate
        '
        Me.dateGrpEndDate.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsPMGroups, "EndDate", True))
        Me.dateGrpEndDate.EditValue = Nothing
        Me.dateGrpEndDate.Location = New System.Drawing.Point(96, 58)
        Me.dateGrpEndDate.Name = "dateGrpEndDate"
        Me.dateGrpEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateGrpEndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateGrpEndDate.Size = New System.Drawing.Size(82, 20)
        Me.dateGrpEndDate.TabIndex = 9
        '
        'dateGroStartDate
        '
        Me.dateGroStartDate.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsPMGroups, "StartDate", True))
        Me.dateGroStartDate.EditValue = Nothing
        Me.dateGroStartDate.Location = New System.Drawing.Point(98, 24)
        Me.dateGroStartDate.Name = "dateGroStartDate"
        Me.dateGroStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateGroStartDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateGroStartDate.Size = New System.Drawing.Size(82, 20)
        Me.dateGroStartDate.TabIndex = 8
        '
        'cboEndTime
        '
        Me.cboEndTime.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsPMGroups, "EndTime", True))
        Me.cboEndTime.FormattingEnabled = True
        Me.cboEndTime.Location = New System.Drawing.Point(96, 128)
        Me.cboEndTime.Name = "cboEndTime"
        Me.cboEndTime.Size = New System.Drawing.Size(84, 21)
        Me.cboEndTime.TabIndex = 7
        '
        'cboStartTime
        '
        Me.cboStartTime.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsPMGroups, "StartTime", True))
        Me.cboStartTime.FormattingEnabled = True
        Me.cboStartTime.Location = New System.Drawing.Point(98, 95)
        Me.cboStartTime.Name = "cboStartTime"
        Me.cboStartTime.Size = New System.Drawing.Size(82, 21)
        Me.cboStartTime.TabIndex = 5
        '
        'txtGroupTitle
        '
        Me.txtGroupTitle.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsPMGroups, "Title", True))
        Me.txtGroupTitle.Location = New System.Drawing.Point(118, 23)
        Me.txtGroupTitle.Name = "txtGroupTitle"
        Me.txtGroupTitle.Size = New System.Drawing.Size(191, 21)
        Me.txtGroupTitle.TabIndex = 1
        '
        'tabPage3
        '
        Me.tabPage3.Controls.Add(Me.GroupControl4)
        Me.tabPage3.Controls.Add(Me.GroupControl3)
        Me.tabPage3.Name = "tabPage3"
        Me.tabPage3.Size = New System.Drawing.Size(456, 262)
        Me.tabPage3.Text = "Update Options"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.ckSavetoHistory)
        Me.GroupControl4.Controls.Add(Me.ckUpdateCompletion)
        Me.GroupControl4.Controls.Add(Me.btnUpdateStatus)
        Me.GroupControl4.Controls.Add(Me.dateCompletionDate)
        Me.GroupControl4.Controls.Add(Me.LabelControl6)
        Me.GroupControl4.Controls.Add(Me.cboStatus)
        Me.GroupControl4.Controls.Add(Me.LabelControl5)
        Me.GroupControl4.Controls.Add(Me.txtStartDate)
        Me.GroupControl4.Controls.Add(Me.LabelControl4)
        Me.GroupControl4.Location = New System.Drawing.Point(17, 117)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(420, 141)
        Me.GroupControl4.TabIndex = 1
        Me.GroupControl4.Text = "Update the Status of Work Orders in Current Group"
        '
        'ckSavetoHistory
        '
        Me.ckSavetoHistory.Location = New System.Drawing.Point(204, 118)
        Me.ckSavetoHistory.Name = "ckSavetoHistory"
        Me.ckSavetoHistory.Properties.Caption = "Save to History Log"
        Me.ckSavetoHistory.Size = New System.Drawing.Size(158, 15)
        Me.ckSavetoHistory.TabIndex = 8
        '
        'ckUpdateCompletion
        '
        Me.ckUpdateCompletion.EditValue = True
        Me.ckUpdateCompletion.Location = New System.Drawing.Point(16, 118)
        Me.ckUpdateCompletion.Name = "ckUpdateCompletion"
        Me.ckUpdateCompletion.Properties.Caption = "Update Completion Dates"
        Me.ckUpdateCompletion.Size = New System.Drawing.Size(160, 15)
        Me.ckUpdateCompletion.TabIndex = 6
        '
        'btnUpdateStatus
        '
        Me.btnUpdateStatus.Location = New System.Drawing.Point(301, 63)
        Me.btnUpdateStatus.Name = "btnUpdateStatus"
        Me.btnUpdateStatus.Size = New System.Drawing.Size(100, 22)
        Me.btnUpdateStatus.TabIndex = 7
        Me.btnUpdateStatus.Text = "Update Now"
        '
        'dateCompletionDate
        '
        Me.dateCompletionDate.EditValue = Nothing
        Me.dateCompletionDate.Location = New System.Drawing.Point(136, 90)
        Me.dateCompletionDate.Name = "dateCompletionDate"
        Me.dateCompletionDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateCompletionDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateCompletionDate.Size = New System.Drawing.Size(114, 20)
        Me.dateCompletionDate.TabIndex = 5
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(18, 92)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl6.TabIndex = 4
        Me.LabelControl6.Text = "Completion Date:"
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(137, 59)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStatus.Size = New System.Drawing.Size(113, 20)
        Me.cboStatus.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(18, 63)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(105, 13)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "New Status Indicator:"
        '
        'txtStartDate
        '
        Me.txtStartDate.Location = New System.Drawing.Point(135, 32)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(115, 20)
        Me.txtStartDate.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(18, 35)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Scheduled Start Date:"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.btnRescheduleNow)
        Me.GroupControl3.Controls.Add(Me.dateReschedule_NewEnd)
        Me.GroupControl3.Controls.Add(Me.LabelControl3)
        Me.GroupControl3.Controls.Add(Me.dateReschedule_NewStart)
        Me.GroupControl3.Controls.Add(Me.LabelControl2)
        Me.GroupControl3.Controls.Add(Me.dateReschedule_OldStart)
        Me.GroupControl3.Controls.Add(Me.LabelControl1)
        Me.GroupControl3.Location = New System.Drawing.Point(17, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(420, 108)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "Reschedule Work Order In Current Group"
        '
        'btnRescheduleNow
        '
        Me.btnRescheduleNow.Location = New System.Drawing.Point(303, 51)
        Me.btnRescheduleNow.Name = "btnRescheduleNow"
        Me.btnRescheduleNow.Size = New System.Drawing.Size(100, 22)
        Me.btnRescheduleNow.TabIndex = 6
        Me.btnRescheduleNow.Text = "Update Now"
        '
        'dateReschedule_NewEnd
        '
        Me.dateReschedule_NewEnd.EditValue = Nothing
        Me.dateReschedule_NewEnd.Location = New System.Drawing.Point(135, 83)
        Me.dateReschedule_NewEnd.Name = "dateReschedule_NewEnd"
        Me.dateReschedule_NewEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateReschedule_NewEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateReschedule_NewEnd.Size = New System.Drawing.Size(100, 20)
        Me.dateReschedule_NewEnd.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(18, 86)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "New End Date:"
        '
        'dateReschedule_NewStart
        '
        Me.dateReschedule_NewStart.EditValue = Nothing
        Me.dateReschedule_NewStart.Location = New System.Drawing.Point(135, 54)
        Me.dateReschedule_NewStart.Name = "dateReschedule_NewStart"
        Me.dateReschedule_NewStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateReschedule_NewStart.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateReschedule_NewStart.Size = New System.Drawing.Size(100, 20)
        Me.dateReschedule_NewStart.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(18, 57)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "New Start Date:"
        '
        'dateReschedule_OldStart
        '
        Me.dateReschedule_OldStart.EditValue = Nothing
        Me.dateReschedule_OldStart.Location = New System.Drawing.Point(135, 28)
        Me.dateReschedule_OldStart.Name = "dateReschedule_OldStart"
        Me.dateReschedule_OldStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateReschedule_OldStart.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dateReschedule_OldStart.Size = New System.Drawing.Size(100, 20)
        Me.dateReschedule_OldStart.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(18, 31)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Old Start Date:"
        '
        'dataPMGroups
        '
        Me.dataPMGroups.DataSource = Me.bsPMGroups
        Me.dataPMGroups.Location = New System.Drawing.Point(14, 333)
        Me.dataPMGroups.Name = "dataPMGroups"
        Me.dataPMGroups.Size = New System.Drawing.Size(242, 24)
        Me.dataPMGroups.TabIndex = 2
        Me.dataPMGroups.Text = "DataNavigator1"
        Me.dataPMGroups.TextLocation = DevExpress.XtraEditors.NavigatorButtonsTextLocation.Center
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImageIndex = 0
        Me.btnClose.ImageList = Me.largeImages
        Me.btnClose.Location = New System.Drawing.Point(349, 363)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(98, 36)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'largeImages
        '
        Me.largeImages.ImageStream = CType(resources.GetObject("largeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.largeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.largeImages.Images.SetKeyName(0, "Close2_32h.png")
        Me.largeImages.Images.SetKeyName(1, "CompleteOK2_32h.png")
        Me.largeImages.Images.SetKeyName(2, "PM_Group_32h.png")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.ImageIndex = 2
        Me.Label1.ImageList = Me.largeImages
        Me.Label1.Location = New System.Drawing.Point(9, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "      PM Groups"
        '
        'btnSelect
        '
        Me.btnSelect.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSelect.ImageIndex = 1
        Me.btnSelect.ImageList = Me.largeImages
        Me.btnSelect.Location = New System.Drawing.Point(42, 363)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(98, 36)
        Me.btnSelect.TabIndex = 3
        Me.btnSelect.Text = "Select"
        '
        'taPMGroups
        '
        Me.taPMGroups.ClearBeforeFill = True
        '
        'frmPMGroups
        '
        Me.AcceptButton = Me.btnSelect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(490, 414)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.dataPMGroups)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSelect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPMGroups"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PM Groups"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsPMGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SyraTia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPage2.ResumeLayout(False)
        Me.tabPage2.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.spinRecurXX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFrequency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.dateGrpEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateGrpEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateGroStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateGroStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPage3.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.ckSavetoHistory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUpdateCompletion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateCompletionDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateCompletionDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.dateReschedule_NewEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateReschedule_NewEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateReschedule_NewStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateReschedule_NewStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateReschedule_OldStart.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateReschedule_OldStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents bsPMGroups As System.Windows.Forms.BindingSource
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colGroupID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStartDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEndDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStartTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEndTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGenerated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRecurranceInfo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRecurXX As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGenerateWhenDone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colActive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboFrequency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ckDoNotRegenerate As System.Windows.Forms.CheckBox
    Friend WithEvents ckGenerateWhenDone As System.Windows.Forms.CheckBox
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboEndTime As System.Windows.Forms.ComboBox
    Friend WithEvents cboStartTime As System.Windows.Forms.ComboBox
    Friend WithEvents txtGroupTitle As System.Windows.Forms.TextBox
    Friend WithEvents tabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ckUpdateCompletion As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnUpdateStatus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dateCompletionDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtStartDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnRescheduleNow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dateReschedule_NewEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateReschedule_NewStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dateReschedule_OldStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dataPMGroups As DevExpress.XtraEditors.DataNavigator
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents largeImages As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SyraTia As ZalleVo.SyraTia
    Friend WithEvents taPMGroups As ZalleVo.SyraTiaTableAdapters.PM_GroupsTableAdapter
    Friend WithEvents ckSavetoHistory As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents spinRecurXX As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents dateGrpEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dateGroStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnSaveChanges As DevExpress.XtraEditors.SimpleButton
End Class
