<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduler
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(SplashScreen1), True, True)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScheduler))
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl()
        Me.barMainScheduler = New DevExpress.XtraNavBar.NavBarGroup()
        Me.NavBarGroupControlContainer1 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.grpWOShortcuts = New DevExpress.XtraEditors.GroupControl()
        Me.btnDefaultFilter = New System.Windows.Forms.Button()
        Me.ButtonImages = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCompleteWorkOrder = New System.Windows.Forms.Button()
        Me.btnExportWorkOrder = New System.Windows.Forms.Button()
        Me.btnPrintWorkOrder = New System.Windows.Forms.Button()
        Me.btnViewWORequests = New System.Windows.Forms.Button()
        Me.NavBarGroupControlContainer2 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.grpPlannerShortcuts = New DevExpress.XtraEditors.GroupControl()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnPlannerExcel = New System.Windows.Forms.Button()
        Me.btnPlannerPrint = New System.Windows.Forms.Button()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.NavBarGroupControlContainer3 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.DateNavigator1 = New DevExpress.XtraScheduler.DateNavigator()
        Me.NavBarGroupControlContainer4 = New DevExpress.XtraNavBar.NavBarGroupControlContainer()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.btnGoEmai = New System.Windows.Forms.Button()
        Me.btnGoDocs = New System.Windows.Forms.Button()
        Me.btnGoBudgets = New System.Windows.Forms.Button()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.btnGoParts = New System.Windows.Forms.Button()
        Me.btnGoMechanics = New System.Windows.Forms.Button()
        Me.btnGoAssets = New System.Windows.Forms.Button()
        Me.barPlanner = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barCalendar = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barOptions = New DevExpress.XtraNavBar.NavBarGroup()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavBarControl1.SuspendLayout()
        Me.NavBarGroupControlContainer1.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpWOShortcuts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWOShortcuts.SuspendLayout()
        Me.NavBarGroupControlContainer2.SuspendLayout()
        CType(Me.grpPlannerShortcuts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPlannerShortcuts.SuspendLayout()
        Me.NavBarGroupControlContainer3.SuspendLayout()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavBarGroupControlContainer4.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.NavBarControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1259, 682)
        Me.SplitContainerControl1.SplitterPosition = 223
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'NavBarControl1
        '
        Me.NavBarControl1.ActiveGroup = Me.barMainScheduler
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer1)
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer2)
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer3)
        Me.NavBarControl1.Controls.Add(Me.NavBarGroupControlContainer4)
        Me.NavBarControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.barMainScheduler, Me.barPlanner, Me.barCalendar, Me.barOptions})
        Me.NavBarControl1.LargeImages = Me.ButtonImages
        Me.NavBarControl1.Location = New System.Drawing.Point(0, 0)
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.OptionsNavPane.ExpandedWidth = 223
        Me.NavBarControl1.Size = New System.Drawing.Size(223, 682)
        Me.NavBarControl1.TabIndex = 0
        Me.NavBarControl1.Text = "NavBarControl1"
        Me.NavBarControl1.View = New DevExpress.XtraNavBar.ViewInfo.SkinNavigationPaneViewInfoRegistrator()
        '
        'barMainScheduler
        '
        Me.barMainScheduler.Caption = "Main Scheduler"
        Me.barMainScheduler.ControlContainer = Me.NavBarGroupControlContainer1
        Me.barMainScheduler.Expanded = True
        Me.barMainScheduler.GroupClientHeight = 80
        Me.barMainScheduler.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.barMainScheduler.LargeImageIndex = 2
        Me.barMainScheduler.Name = "barMainScheduler"
        '
        'NavBarGroupControlContainer1
        '
        Me.NavBarGroupControlContainer1.Controls.Add(Me.GroupControl5)
        Me.NavBarGroupControlContainer1.Controls.Add(Me.grpWOShortcuts)
        Me.NavBarGroupControlContainer1.Name = "NavBarGroupControlContainer1"
        Me.NavBarGroupControlContainer1.Size = New System.Drawing.Size(223, 455)
        Me.NavBarGroupControlContainer1.TabIndex = 0
        '
        'GroupControl5
        '
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl5.Location = New System.Drawing.Point(0, 259)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(223, 196)
        Me.GroupControl5.TabIndex = 2
        Me.GroupControl5.Text = "Open Work Orders"
        '
        'grpWOShortcuts
        '
        Me.grpWOShortcuts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWOShortcuts.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.grpWOShortcuts.Appearance.Options.UseBackColor = True
        Me.grpWOShortcuts.Controls.Add(Me.btnDefaultFilter)
        Me.grpWOShortcuts.Controls.Add(Me.btnCompleteWorkOrder)
        Me.grpWOShortcuts.Controls.Add(Me.btnExportWorkOrder)
        Me.grpWOShortcuts.Controls.Add(Me.btnPrintWorkOrder)
        Me.grpWOShortcuts.Controls.Add(Me.btnViewWORequests)
        Me.grpWOShortcuts.Location = New System.Drawing.Point(0, 0)
        Me.grpWOShortcuts.Name = "grpWOShortcuts"
        Me.grpWOShortcuts.Size = New System.Drawing.Size(223, 265)
        Me.grpWOShortcuts.TabIndex = 3
        Me.grpWOShortcuts.Text = "Shortcuts"
        '
        'btnDefaultFilter
        '
        Me.btnDefaultFilter.BackColor = System.Drawing.Color.Transparent
        Me.btnDefaultFilter.FlatAppearance.BorderSize = 0
        Me.btnDefaultFilter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDefaultFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefaultFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDefaultFilter.ImageIndex = 18
        Me.btnDefaultFilter.ImageList = Me.ButtonImages
        Me.btnDefaultFilter.Location = New System.Drawing.Point(12, 204)
        Me.btnDefaultFilter.Name = "btnDefaultFilter"
        Me.btnDefaultFilter.Size = New System.Drawing.Size(190, 26)
        Me.btnDefaultFilter.TabIndex = 11
        Me.btnDefaultFilter.Text = "          Default Filter/Sort"
        Me.btnDefaultFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDefaultFilter.UseVisualStyleBackColor = False
        '
        'ButtonImages
        '
        Me.ButtonImages.ImageStream = CType(resources.GetObject("ButtonImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ButtonImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ButtonImages.Images.SetKeyName(0, "PrintPreview24h.png")
        Me.ButtonImages.Images.SetKeyName(1, "ExportToXLS_24x24h.png")
        Me.ButtonImages.Images.SetKeyName(2, "WorkOrder_Scheduler24h.png")
        Me.ButtonImages.Images.SetKeyName(3, "2Work_Gannt_24h.png")
        Me.ButtonImages.Images.SetKeyName(4, "calendar_24h.png")
        Me.ButtonImages.Images.SetKeyName(5, "realvista_mobile_tools_24h.png")
        Me.ButtonImages.Images.SetKeyName(6, "Budget_24h.png")
        Me.ButtonImages.Images.SetKeyName(7, "mail_write_24h.ico")
        Me.ButtonImages.Images.SetKeyName(8, "Documents 24h.png")
        Me.ButtonImages.Images.SetKeyName(9, "dumper_24h.png")
        Me.ButtonImages.Images.SetKeyName(10, "transportation_mechanic_24h.png")
        Me.ButtonImages.Images.SetKeyName(11, "nut_and_bolt24h.png")
        Me.ButtonImages.Images.SetKeyName(12, "ExportToPDF_24x24h.png")
        Me.ButtonImages.Images.SetKeyName(13, "2Work_Repair_Request_24h.png")
        Me.ButtonImages.Images.SetKeyName(14, "export1_24h.png")
        Me.ButtonImages.Images.SetKeyName(15, "2WorkOrder_Finish_24h.png")
        Me.ButtonImages.Images.SetKeyName(16, "SignOff32h.png")
        Me.ButtonImages.Images.SetKeyName(17, "clipboards_32.png")
        Me.ButtonImages.Images.SetKeyName(18, "SortAndFilter24h.png")
        '
        'btnCompleteWorkOrder
        '
        Me.btnCompleteWorkOrder.BackColor = System.Drawing.Color.Transparent
        Me.btnCompleteWorkOrder.FlatAppearance.BorderSize = 0
        Me.btnCompleteWorkOrder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCompleteWorkOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompleteWorkOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCompleteWorkOrder.ImageIndex = 15
        Me.btnCompleteWorkOrder.ImageList = Me.ButtonImages
        Me.btnCompleteWorkOrder.Location = New System.Drawing.Point(11, 157)
        Me.btnCompleteWorkOrder.Name = "btnCompleteWorkOrder"
        Me.btnCompleteWorkOrder.Size = New System.Drawing.Size(190, 26)
        Me.btnCompleteWorkOrder.TabIndex = 10
        Me.btnCompleteWorkOrder.Text = "          Complete Work Order"
        Me.btnCompleteWorkOrder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCompleteWorkOrder.UseVisualStyleBackColor = False
        '
        'btnExportWorkOrder
        '
        Me.btnExportWorkOrder.BackColor = System.Drawing.Color.Transparent
        Me.btnExportWorkOrder.FlatAppearance.BorderSize = 0
        Me.btnExportWorkOrder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnExportWorkOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportWorkOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportWorkOrder.ImageIndex = 14
        Me.btnExportWorkOrder.ImageList = Me.ButtonImages
        Me.btnExportWorkOrder.Location = New System.Drawing.Point(12, 116)
        Me.btnExportWorkOrder.Name = "btnExportWorkOrder"
        Me.btnExportWorkOrder.Size = New System.Drawing.Size(190, 26)
        Me.btnExportWorkOrder.TabIndex = 9
        Me.btnExportWorkOrder.Text = "          Export Work Order"
        Me.btnExportWorkOrder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportWorkOrder.UseVisualStyleBackColor = False
        '
        'btnPrintWorkOrder
        '
        Me.btnPrintWorkOrder.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintWorkOrder.FlatAppearance.BorderSize = 0
        Me.btnPrintWorkOrder.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrintWorkOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintWorkOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintWorkOrder.ImageIndex = 0
        Me.btnPrintWorkOrder.ImageList = Me.ButtonImages
        Me.btnPrintWorkOrder.Location = New System.Drawing.Point(11, 75)
        Me.btnPrintWorkOrder.Name = "btnPrintWorkOrder"
        Me.btnPrintWorkOrder.Size = New System.Drawing.Size(190, 26)
        Me.btnPrintWorkOrder.TabIndex = 8
        Me.btnPrintWorkOrder.Text = "          Print Work Order"
        Me.btnPrintWorkOrder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintWorkOrder.UseVisualStyleBackColor = False
        '
        'btnViewWORequests
        '
        Me.btnViewWORequests.BackColor = System.Drawing.Color.Transparent
        Me.btnViewWORequests.FlatAppearance.BorderSize = 0
        Me.btnViewWORequests.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnViewWORequests.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewWORequests.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewWORequests.ImageIndex = 13
        Me.btnViewWORequests.ImageList = Me.ButtonImages
        Me.btnViewWORequests.Location = New System.Drawing.Point(11, 34)
        Me.btnViewWORequests.Name = "btnViewWORequests"
        Me.btnViewWORequests.Size = New System.Drawing.Size(190, 26)
        Me.btnViewWORequests.TabIndex = 7
        Me.btnViewWORequests.Text = "          View Work Requests"
        Me.btnViewWORequests.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewWORequests.UseVisualStyleBackColor = False
        '
        'NavBarGroupControlContainer2
        '
        Me.NavBarGroupControlContainer2.Controls.Add(Me.grpPlannerShortcuts)
        Me.NavBarGroupControlContainer2.Controls.Add(Me.MonthCalendar1)
        Me.NavBarGroupControlContainer2.Name = "NavBarGroupControlContainer2"
        Me.NavBarGroupControlContainer2.Size = New System.Drawing.Size(223, 455)
        Me.NavBarGroupControlContainer2.TabIndex = 1
        '
        'grpPlannerShortcuts
        '
        Me.grpPlannerShortcuts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPlannerShortcuts.Controls.Add(Me.Button1)
        Me.grpPlannerShortcuts.Controls.Add(Me.btnPlannerExcel)
        Me.grpPlannerShortcuts.Controls.Add(Me.btnPlannerPrint)
        Me.grpPlannerShortcuts.Location = New System.Drawing.Point(-3, 160)
        Me.grpPlannerShortcuts.Name = "grpPlannerShortcuts"
        Me.grpPlannerShortcuts.Size = New System.Drawing.Size(227, 297)
        Me.grpPlannerShortcuts.TabIndex = 6
        Me.grpPlannerShortcuts.Text = "Shortcuts"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageIndex = 12
        Me.Button1.ImageList = Me.ButtonImages
        Me.Button1.Location = New System.Drawing.Point(11, 135)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(190, 26)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "          Export to PDF"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnPlannerExcel
        '
        Me.btnPlannerExcel.BackColor = System.Drawing.Color.Transparent
        Me.btnPlannerExcel.FlatAppearance.BorderSize = 0
        Me.btnPlannerExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPlannerExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlannerExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlannerExcel.ImageIndex = 1
        Me.btnPlannerExcel.ImageList = Me.ButtonImages
        Me.btnPlannerExcel.Location = New System.Drawing.Point(11, 87)
        Me.btnPlannerExcel.Name = "btnPlannerExcel"
        Me.btnPlannerExcel.Size = New System.Drawing.Size(190, 26)
        Me.btnPlannerExcel.TabIndex = 5
        Me.btnPlannerExcel.Text = "          Export to Excel"
        Me.btnPlannerExcel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlannerExcel.UseVisualStyleBackColor = False
        '
        'btnPlannerPrint
        '
        Me.btnPlannerPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnPlannerPrint.FlatAppearance.BorderSize = 0
        Me.btnPlannerPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPlannerPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlannerPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlannerPrint.ImageIndex = 0
        Me.btnPlannerPrint.ImageList = Me.ButtonImages
        Me.btnPlannerPrint.Location = New System.Drawing.Point(11, 44)
        Me.btnPlannerPrint.Name = "btnPlannerPrint"
        Me.btnPlannerPrint.Size = New System.Drawing.Size(190, 26)
        Me.btnPlannerPrint.TabIndex = 4
        Me.btnPlannerPrint.Text = "          Print Preview Schedule"
        Me.btnPlannerPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlannerPrint.UseVisualStyleBackColor = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MonthCalendar1.Location = New System.Drawing.Point(0, 0)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 5
        '
        'NavBarGroupControlContainer3
        '
        Me.NavBarGroupControlContainer3.Controls.Add(Me.DateNavigator1)
        Me.NavBarGroupControlContainer3.Name = "NavBarGroupControlContainer3"
        Me.NavBarGroupControlContainer3.Size = New System.Drawing.Size(221, 462)
        Me.NavBarGroupControlContainer3.TabIndex = 2
        '
        'DateNavigator1
        '
        Me.DateNavigator1.DateTime = New Date(2010, 12, 9, 0, 0, 0, 0)
        Me.DateNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateNavigator1.HotDate = Nothing
        Me.DateNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.DateNavigator1.Name = "DateNavigator1"
        Me.DateNavigator1.Size = New System.Drawing.Size(221, 462)
        Me.DateNavigator1.TabIndex = 1
        '
        'NavBarGroupControlContainer4
        '
        Me.NavBarGroupControlContainer4.Controls.Add(Me.GroupControl2)
        Me.NavBarGroupControlContainer4.Controls.Add(Me.GroupControl3)
        Me.NavBarGroupControlContainer4.Name = "NavBarGroupControlContainer4"
        Me.NavBarGroupControlContainer4.Size = New System.Drawing.Size(223, 455)
        Me.NavBarGroupControlContainer4.TabIndex = 3
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl2.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.Controls.Add(Me.btnGoEmai)
        Me.GroupControl2.Controls.Add(Me.btnGoDocs)
        Me.GroupControl2.Controls.Add(Me.btnGoBudgets)
        Me.GroupControl2.Location = New System.Drawing.Point(-2, -2)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(227, 161)
        Me.GroupControl2.TabIndex = 11
        Me.GroupControl2.Text = "Support Tools"
        '
        'btnGoEmai
        '
        Me.btnGoEmai.BackColor = System.Drawing.Color.Transparent
        Me.btnGoEmai.FlatAppearance.BorderSize = 0
        Me.btnGoEmai.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnGoEmai.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGoEmai.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoEmai.ImageIndex = 7
        Me.btnGoEmai.ImageList = Me.ButtonImages
        Me.btnGoEmai.Location = New System.Drawing.Point(18, 118)
        Me.btnGoEmai.Name = "btnGoEmai"
        Me.btnGoEmai.Size = New System.Drawing.Size(180, 26)
        Me.btnGoEmai.TabIndex = 11
        Me.btnGoEmai.Text = "          E-Mail Composer"
        Me.btnGoEmai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoEmai.UseVisualStyleBackColor = False
        '
        'btnGoDocs
        '
        Me.btnGoDocs.BackColor = System.Drawing.Color.Transparent
        Me.btnGoDocs.FlatAppearance.BorderSize = 0
        Me.btnGoDocs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnGoDocs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGoDocs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoDocs.ImageIndex = 8
        Me.btnGoDocs.ImageList = Me.ButtonImages
        Me.btnGoDocs.Location = New System.Drawing.Point(18, 75)
        Me.btnGoDocs.Name = "btnGoDocs"
        Me.btnGoDocs.Size = New System.Drawing.Size(180, 26)
        Me.btnGoDocs.TabIndex = 10
        Me.btnGoDocs.Text = "          Maintenance Documents"
        Me.btnGoDocs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoDocs.UseVisualStyleBackColor = False
        '
        'btnGoBudgets
        '
        Me.btnGoBudgets.BackColor = System.Drawing.Color.Transparent
        Me.btnGoBudgets.FlatAppearance.BorderSize = 0
        Me.btnGoBudgets.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnGoBudgets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGoBudgets.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoBudgets.ImageIndex = 6
        Me.btnGoBudgets.ImageList = Me.ButtonImages
        Me.btnGoBudgets.Location = New System.Drawing.Point(18, 31)
        Me.btnGoBudgets.Name = "btnGoBudgets"
        Me.btnGoBudgets.Size = New System.Drawing.Size(180, 26)
        Me.btnGoBudgets.TabIndex = 9
        Me.btnGoBudgets.Text = "          Maintenance Budgets"
        Me.btnGoBudgets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoBudgets.UseVisualStyleBackColor = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.GroupControl3.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.Controls.Add(Me.btnGoParts)
        Me.GroupControl3.Controls.Add(Me.btnGoMechanics)
        Me.GroupControl3.Controls.Add(Me.btnGoAssets)
        Me.GroupControl3.Location = New System.Drawing.Point(-2, 160)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(225, 297)
        Me.GroupControl3.TabIndex = 12
        Me.GroupControl3.Text = "Support Databases"
        '
        'btnGoParts
        '
        Me.btnGoParts.BackColor = System.Drawing.Color.Transparent
        Me.btnGoParts.FlatAppearance.BorderSize = 0
        Me.btnGoParts.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnGoParts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGoParts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoParts.ImageIndex = 11
        Me.btnGoParts.ImageList = Me.ButtonImages
        Me.btnGoParts.Location = New System.Drawing.Point(18, 118)
        Me.btnGoParts.Name = "btnGoParts"
        Me.btnGoParts.Size = New System.Drawing.Size(180, 26)
        Me.btnGoParts.TabIndex = 11
        Me.btnGoParts.Text = "          Parts and Inventory"
        Me.btnGoParts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoParts.UseVisualStyleBackColor = False
        '
        'btnGoMechanics
        '
        Me.btnGoMechanics.BackColor = System.Drawing.Color.Transparent
        Me.btnGoMechanics.FlatAppearance.BorderSize = 0
        Me.btnGoMechanics.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnGoMechanics.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGoMechanics.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoMechanics.ImageIndex = 10
        Me.btnGoMechanics.ImageList = Me.ButtonImages
        Me.btnGoMechanics.Location = New System.Drawing.Point(18, 75)
        Me.btnGoMechanics.Name = "btnGoMechanics"
        Me.btnGoMechanics.Size = New System.Drawing.Size(180, 26)
        Me.btnGoMechanics.TabIndex = 10
        Me.btnGoMechanics.Text = "          Mechanics and Employees"
        Me.btnGoMechanics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoMechanics.UseVisualStyleBackColor = False
        '
        'btnGoAssets
        '
        Me.btnGoAssets.BackColor = System.Drawing.Color.Transparent
        Me.btnGoAssets.FlatAppearance.BorderSize = 0
        Me.btnGoAssets.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnGoAssets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGoAssets.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoAssets.ImageIndex = 9
        Me.btnGoAssets.ImageList = Me.ButtonImages
        Me.btnGoAssets.Location = New System.Drawing.Point(18, 31)
        Me.btnGoAssets.Name = "btnGoAssets"
        Me.btnGoAssets.Size = New System.Drawing.Size(180, 26)
        Me.btnGoAssets.TabIndex = 9
        Me.btnGoAssets.Text = "          Equipment and Assets"
        Me.btnGoAssets.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGoAssets.UseVisualStyleBackColor = False
        '
        'barPlanner
        '
        Me.barPlanner.Caption = "Work Order Planner"
        Me.barPlanner.ControlContainer = Me.NavBarGroupControlContainer2
        Me.barPlanner.GroupClientHeight = 80
        Me.barPlanner.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.barPlanner.LargeImageIndex = 3
        Me.barPlanner.Name = "barPlanner"
        '
        'barCalendar
        '
        Me.barCalendar.Caption = "Work Order Calendar"
        Me.barCalendar.ControlContainer = Me.NavBarGroupControlContainer3
        Me.barCalendar.GroupClientHeight = 80
        Me.barCalendar.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.barCalendar.LargeImageIndex = 4
        Me.barCalendar.Name = "barCalendar"
        '
        'barOptions
        '
        Me.barOptions.Caption = "Support Options"
        Me.barOptions.ControlContainer = Me.NavBarGroupControlContainer4
        Me.barOptions.GroupClientHeight = 80
        Me.barOptions.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.ControlContainer
        Me.barOptions.LargeImageIndex = 5
        Me.barOptions.Name = "barOptions"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1030, 682)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Maintenance Scheduler"
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2010 Blue"
        '
        'frmScheduler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1259, 682)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmScheduler"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Maintenance Scheduler"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavBarControl1.ResumeLayout(False)
        Me.NavBarGroupControlContainer1.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpWOShortcuts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWOShortcuts.ResumeLayout(False)
        Me.NavBarGroupControlContainer2.ResumeLayout(False)
        CType(Me.grpPlannerShortcuts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPlannerShortcuts.ResumeLayout(False)
        Me.NavBarGroupControlContainer3.ResumeLayout(False)
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavBarGroupControlContainer4.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ButtonImages As System.Windows.Forms.ImageList
    Friend WithEvents NavBarControl1 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents barMainScheduler As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barPlanner As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarGroupControlContainer1 As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpWOShortcuts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnCompleteWorkOrder As System.Windows.Forms.Button
    Friend WithEvents btnExportWorkOrder As System.Windows.Forms.Button
    Friend WithEvents btnPrintWorkOrder As System.Windows.Forms.Button
    Friend WithEvents btnViewWORequests As System.Windows.Forms.Button
    Friend WithEvents NavBarGroupControlContainer2 As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents grpPlannerShortcuts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnPlannerExcel As System.Windows.Forms.Button
    Friend WithEvents btnPlannerPrint As System.Windows.Forms.Button
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents NavBarGroupControlContainer3 As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents DateNavigator1 As DevExpress.XtraScheduler.DateNavigator
    Friend WithEvents NavBarGroupControlContainer4 As DevExpress.XtraNavBar.NavBarGroupControlContainer
    Friend WithEvents barCalendar As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barOptions As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnGoEmai As System.Windows.Forms.Button
    Friend WithEvents btnGoDocs As System.Windows.Forms.Button
    Friend WithEvents btnGoBudgets As System.Windows.Forms.Button
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnGoParts As System.Windows.Forms.Button
    Friend WithEvents btnGoMechanics As System.Windows.Forms.Button
    Friend WithEvents btnGoAssets As System.Windows.Forms.Button
    Friend WithEvents btnDefaultFilter As System.Windows.Forms.Button
End Class
