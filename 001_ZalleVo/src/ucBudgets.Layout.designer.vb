Partial Class ucBudgets
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucBudgets))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        ToolTipItem11 = New DevExpress.Utils.ToolTipItem()
        Me.txtActTotal = New DevExpress.XtraEditors.TextEdit()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu()
        Me.rbRemoveCategory = New DevExpress.XtraBars.BarButtonItem()
        Me.rbClose = New DevExpress.XtraBars.BarButtonItem()
        Me.SmallImages = New System.Windows.Forms.ImageList()
        Me.rbGetActuals = New DevExpress.XtraBars.BarButtonItem()
        Me.rbRefreshBudget = New DevExpress.XtraBars.BarButtonItem()
        Me.rbAddCategory = New DevExpress.XtraBars.BarButtonItem()
        Me.rbReportCurrent = New DevExpress.XtraBars.BarButtonItem()
        Me.rbReportAll = New DevExpress.XtraBars.BarButtonItem()
        Me.rbRecalulateTotals = New DevExpress.XtraBars.BarButtonItem()
        Me.rbSaveChanges = New DevExpress.XtraBars.BarButtonItem()
        Me.LargeImages = New System.Windows.Forms.ImageList()
        Me.rgExit = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rgCategories = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rgCurrentBudget = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rgReports = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpExit = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.txtBudTotal = New DevExpress.XtraEditors.TextEdit()
        Me.txtDifTotal = New DevExpress.XtraEditors.TextEdit()
        Me.txtDif_DEC = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_DEC = New DevExpress.XtraEditors.TextEdit()
        Me.bsBudgets = New System.Windows.Forms.BindingSource()
        Me.MCMainDataSet = New ZalleVo.MCMainDataSet()
        Me.txtBud_DEC = New DevExpress.XtraEditors.TextEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDif_NOV = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_NOV = New DevExpress.XtraEditors.TextEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDif_OCT = New DevExpress.XtraEditors.TextEdit()
        Me.colact_NOV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtAct_OCT = New DevExpress.XtraEditors.TextEdit()
        Me.txtBud_OCT = New DevExpress.XtraEditors.TextEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.colBudGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_OCT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBudType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_JAN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colBudgetCnt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_FEB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_MAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_APR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_MAY = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_JUN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_JUL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_AUG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_SEP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colact_DEC = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_JAN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_FEB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_MAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_APR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_MAY = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_JUN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_JUL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_AUG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_SEP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_OCT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_NOV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colbud_DEC = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBudYear = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBudCat = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.txtBud_NOV = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_SEP = New DevExpress.XtraEditors.TextEdit()
        Me.txtBud_SEP = New DevExpress.XtraEditors.TextEdit()
        Me.txtDif_SEP = New DevExpress.XtraEditors.TextEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDif_AUG = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_AUG = New DevExpress.XtraEditors.TextEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAccountingType = New DevExpress.XtraEditors.TextEdit()
        Me.txtBud_AUG = New DevExpress.XtraEditors.TextEdit()
        Me.txtExpenseType = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDif_JUL = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAct_JUL = New DevExpress.XtraEditors.TextEdit()
        Me.txtBud_JUL = New DevExpress.XtraEditors.TextEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDif_JUN = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_JUN = New DevExpress.XtraEditors.TextEdit()
        Me.txtBud_JUN = New DevExpress.XtraEditors.TextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDif_MAY = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_MAY = New DevExpress.XtraEditors.TextEdit()
        Me.txtBud_MAY = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.cboAccountingYear = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBud_JAN = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.gcBudget = New DevExpress.XtraEditors.GroupControl()
        Me.txtDif_APR = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_APR = New DevExpress.XtraEditors.TextEdit()
        Me.txtBud_APR = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDif_MAR = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_MAR = New DevExpress.XtraEditors.TextEdit()
        Me.txtBud_MAR = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDif_FEB = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_FEB = New DevExpress.XtraEditors.TextEdit()
        Me.txtBud_FEB = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDif_JAN = New DevExpress.XtraEditors.TextEdit()
        Me.txtAct_JAN = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.taBudgets = New ZalleVo.MCMainDataSetTableAdapters.BudgetsTableAdapter()
        CType(Me.txtActTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDifTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_DEC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_DEC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsBudgets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MCMainDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_DEC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_NOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_NOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_OCT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_OCT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_OCT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_NOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_SEP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_SEP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_SEP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_AUG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_AUG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountingType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_AUG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpenseType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_JUL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_JUL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_JUL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_JUN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_JUN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_JUN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_MAY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_MAY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_MAY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.cboAccountingYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_JAN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gcBudget, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcBudget.SuspendLayout()
        CType(Me.txtDif_APR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_APR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_APR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_MAR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_MAR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_MAR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_FEB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_FEB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBud_FEB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDif_JAN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAct_JAN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtActTotal
        '
        Me.txtActTotal.Location = New System.Drawing.Point(250, 373)
        Me.txtActTotal.MenuManager = Me.RibbonControl1
        Me.txtActTotal.Name = "txtActTotal"
        Me.txtActTotal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtActTotal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtActTotal.Properties.ReadOnly = True
        Me.txtActTotal.Size = New System.Drawing.Size(88, 20)
        Me.txtActTotal.TabIndex = 52
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonDropDownControl = Me.ApplicationMenu1
        Me.RibbonControl1.ApplicationButtonText = "File"
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.Images = Me.SmallImages
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.rbGetActuals, Me.rbRefreshBudget, Me.rbAddCategory, Me.rbRemoveCategory, Me.rbReportCurrent, Me.rbReportAll, Me.rbClose, Me.rbRecalulateTotals, Me.rbSaveChanges})
        Me.RibbonControl1.LargeImages = Me.LargeImages
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 10
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rgExit})
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
        Me.RibbonControl1.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.RibbonControl1.Size = New System.Drawing.Size(1008, 140)
        Me.RibbonControl1.StatusBar = Me.RibbonStatusBar1
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbSaveChanges)
        Me.RibbonControl1.Toolbar.ItemLinks.Add(Me.rbClose)
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.ItemLinks.Add(Me.rbRemoveCategory)
        Me.ApplicationMenu1.ItemLinks.Add(Me.rbClose, True)
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        Me.ApplicationMenu1.Ribbon = Me.RibbonControl1
        '
        'rbRemoveCategory
        '
        Me.rbRemoveCategory.Caption = "Remove"
        Me.rbRemoveCategory.Description = "Removes the selected budget"
        Me.rbRemoveCategory.Id = 4
        Me.rbRemoveCategory.LargeImageIndex = 6
        Me.rbRemoveCategory.Name = "rbRemoveCategory"
        '
        'rbClose
        '
        Me.rbClose.Caption = "Close Budgets"
        Me.rbClose.Description = "Closes the budgets screen"
        Me.rbClose.Id = 7
        Me.rbClose.ImageIndex = 0
        Me.rbClose.LargeImageIndex = 0
        Me.rbClose.Name = "rbClose"
        '
        'SmallImages
        '
        Me.SmallImages.ImageStream = CType(resources.GetObject("SmallImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SmallImages.TransparentColor = System.Drawing.Color.Transparent
        Me.SmallImages.Images.SetKeyName(0, "Close2_16h.png")
        Me.SmallImages.Images.SetKeyName(1, "Save_16x16h.png")
        '
        'rbGetActuals
        '
        Me.rbGetActuals.Caption = "Retrieve Actuals"
        Me.rbGetActuals.Id = 1
        Me.rbGetActuals.LargeImageIndex = 8
        Me.rbGetActuals.Name = "rbGetActuals"
        '
        'rbRefreshBudget
        '
        Me.rbRefreshBudget.Caption = "Refresh Budget"
        Me.rbRefreshBudget.Id = 2
        Me.rbRefreshBudget.LargeImageIndex = 1
        Me.rbRefreshBudget.Name = "rbRefreshBudget"
        Me.rbRefreshBudget.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'rbAddCategory
        '
        Me.rbAddCategory.Caption = "Add"
        Me.rbAddCategory.Description = "Creates a new budget"
        Me.rbAddCategory.Id = 3
        Me.rbAddCategory.LargeImageIndex = 5
        Me.rbAddCategory.Name = "rbAddCategory"
        '
        'rbReportCurrent
        '
        Me.rbReportCurrent.Caption = "Current Budget"
        Me.rbReportCurrent.Id = 5
        Me.rbReportCurrent.LargeImageIndex = 2
        Me.rbReportCurrent.Name = "rbReportCurrent"
        '
        'rbReportAll
        '
        Me.rbReportAll.Caption = "All Categories"
        Me.rbReportAll.Id = 6
        Me.rbReportAll.LargeImageIndex = 7
        Me.rbReportAll.Name = "rbReportAll"
        '
        'rbRecalulateTotals
        '
        Me.rbRecalulateTotals.Caption = "Recalulate Budget"
        Me.rbRecalulateTotals.Id = 8
        Me.rbRecalulateTotals.LargeImageIndex = 9
        Me.rbRecalulateTotals.Name = "rbRecalulateTotals"
        '
        'rbSaveChanges
        '
        Me.rbSaveChanges.Caption = "Save Changes"
        Me.rbSaveChanges.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rbSaveChanges.Id = 9
        Me.rbSaveChanges.ImageIndex = 1
        Me.rbSaveChanges.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S))
        Me.rbSaveChanges.Name = "rbSaveChanges"
        ToolTipTitleItem1.Text = "Save Changes"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Saves recent changes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem11)
        Me.rbSaveChanges.SuperTip = SuperToolTip1
        '
        'LargeImages
        '
        Me.LargeImages.ImageStream = CType(resources.GetObject("LargeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.LargeImages.Images.SetKeyName(0, "Close2_32h.png")
        Me.LargeImages.Images.SetKeyName(1, "Budget_Refresh_32h.png")
        Me.LargeImages.Images.SetKeyName(2, "Budget_Report_32h.png")
        Me.LargeImages.Images.SetKeyName(3, "Budget32.png")
        Me.LargeImages.Images.SetKeyName(4, "Categories_32.png")
        Me.LargeImages.Images.SetKeyName(5, "Budget_New_32h.png")
        Me.LargeImages.Images.SetKeyName(6, "Budget_Delete_32h.png")
        Me.LargeImages.Images.SetKeyName(7, "Categories_Report_32h.png")
        Me.LargeImages.Images.SetKeyName(8, "payment_32h.png")
        Me.LargeImages.Images.SetKeyName(9, "Budget_Recalulate_32h.png")
        '
        'rgExit
        '
        Me.rgExit.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rgCategories, Me.rgCurrentBudget, Me.rgReports, Me.rpExit})
        Me.rgExit.Name = "rgExit"
        Me.rgExit.Text = "Budget"
        '
        'rgCategories
        '
        Me.rgCategories.ItemLinks.Add(Me.rbAddCategory)
        Me.rgCategories.Name = "rgCategories"
        Me.rgCategories.ShowCaptionButton = False
        Me.rgCategories.Text = "Budgets"
        '
        'rgCurrentBudget
        '
        Me.rgCurrentBudget.ItemLinks.Add(Me.rbGetActuals)
        Me.rgCurrentBudget.ItemLinks.Add(Me.rbRefreshBudget)
        Me.rgCurrentBudget.ItemLinks.Add(Me.rbRecalulateTotals)
        Me.rgCurrentBudget.Name = "rgCurrentBudget"
        Me.rgCurrentBudget.ShowCaptionButton = False
        Me.rgCurrentBudget.Text = "Current Budget"
        '
        'rgReports
        '
        Me.rgReports.ItemLinks.Add(Me.rbReportCurrent)
        Me.rgReports.ItemLinks.Add(Me.rbReportAll)
        Me.rgReports.Name = "rgReports"
        Me.rgReports.ShowCaptionButton = False
        Me.rgReports.Text = "Reports"
        '
        'rpExit
        '
        Me.rpExit.ItemLinks.Add(Me.rbClose)
        Me.rpExit.Name = "rpExit"
        Me.rpExit.ShowCaptionButton = False
        Me.rpExit.Text = "Exit"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 649)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1008, 25)
        '
        'txtBudTotal
        '
        Me.txtBudTotal.Location = New System.Drawing.Point(133, 373)
        Me.txtBudTotal.MenuManager = Me.RibbonControl1
        Me.txtBudTotal.Name = "txtBudTotal"
        Me.txtBudTotal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBudTotal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBudTotal.Properties.ReadOnly = True
        Me.txtBudTotal.Size = New System.Drawing.Size(88, 20)
        Me.txtBudTotal.TabIndex = 51
        '
        'txtDifTotal
        '
        Me.txtDifTotal.Location = New System.Drawing.Point(366, 373)
        Me.txtDifTotal.MenuManager = Me.RibbonControl1
        Me.txtDifTotal.Name = "txtDifTotal"
        Me.txtDifTotal.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDifTotal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDifTotal.Properties.ReadOnly = True
        Me.txtDifTotal.Size = New System.Drawing.Size(88, 20)
        Me.txtDifTotal.TabIndex = 53
        '
        'txtDif_DEC
        '
        Me.txtDif_DEC.Location = New System.Drawing.Point(366, 347)
        Me.txtDif_DEC.MenuManager = Me.RibbonControl1
        Me.txtDif_DEC.Name = "txtDif_DEC"
        Me.txtDif_DEC.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_DEC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_DEC.Properties.ReadOnly = True
        Me.txtDif_DEC.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_DEC.TabIndex = 50
        '
        'txtAct_DEC
        '
        Me.txtAct_DEC.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_DEC", True))
        Me.txtAct_DEC.Location = New System.Drawing.Point(250, 347)
        Me.txtAct_DEC.MenuManager = Me.RibbonControl1
        Me.txtAct_DEC.Name = "txtAct_DEC"
        Me.txtAct_DEC.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_DEC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_DEC.Properties.ReadOnly = True
        Me.txtAct_DEC.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_DEC.TabIndex = 49
        '
        'bsBudgets
        '
        Me.bsBudgets.DataMember = "Budgets"
        Me.bsBudgets.DataSource = Me.MCMainDataSet
        '
        'MCMainDataSet
        '
        Me.MCMainDataSet.DataSetName = "MCMainDataSet"
        Me.MCMainDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtBud_DEC
        '
        Me.txtBud_DEC.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_DEC", True))
        Me.txtBud_DEC.Location = New System.Drawing.Point(133, 347)
        Me.txtBud_DEC.MenuManager = Me.RibbonControl1
        Me.txtBud_DEC.Name = "txtBud_DEC"
        Me.txtBud_DEC.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_DEC.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_DEC.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_DEC.TabIndex = 48
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(29, 350)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 13)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "DECEMBER"
        '
        'txtDif_NOV
        '
        Me.txtDif_NOV.Location = New System.Drawing.Point(366, 321)
        Me.txtDif_NOV.MenuManager = Me.RibbonControl1
        Me.txtDif_NOV.Name = "txtDif_NOV"
        Me.txtDif_NOV.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_NOV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_NOV.Properties.ReadOnly = True
        Me.txtDif_NOV.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_NOV.TabIndex = 46
        '
        'txtAct_NOV
        '
        Me.txtAct_NOV.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_NOV", True))
        Me.txtAct_NOV.Location = New System.Drawing.Point(250, 321)
        Me.txtAct_NOV.MenuManager = Me.RibbonControl1
        Me.txtAct_NOV.Name = "txtAct_NOV"
        Me.txtAct_NOV.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_NOV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_NOV.Properties.ReadOnly = True
        Me.txtAct_NOV.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_NOV.TabIndex = 45
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(29, 324)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "NOVEMBER:"
        '
        'txtDif_OCT
        '
        Me.txtDif_OCT.Location = New System.Drawing.Point(366, 295)
        Me.txtDif_OCT.MenuManager = Me.RibbonControl1
        Me.txtDif_OCT.Name = "txtDif_OCT"
        Me.txtDif_OCT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_OCT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_OCT.Properties.ReadOnly = True
        Me.txtDif_OCT.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_OCT.TabIndex = 42
        '
        'colact_NOV
        '
        Me.colact_NOV.FieldName = "act_NOV"
        Me.colact_NOV.Name = "colact_NOV"
        '
        'txtAct_OCT
        '
        Me.txtAct_OCT.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_OCT", True))
        Me.txtAct_OCT.Location = New System.Drawing.Point(250, 295)
        Me.txtAct_OCT.MenuManager = Me.RibbonControl1
        Me.txtAct_OCT.Name = "txtAct_OCT"
        Me.txtAct_OCT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_OCT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_OCT.Properties.ReadOnly = True
        Me.txtAct_OCT.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_OCT.TabIndex = 41
        '
        'txtBud_OCT
        '
        Me.txtBud_OCT.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_OCT", True))
        Me.txtBud_OCT.Location = New System.Drawing.Point(133, 295)
        Me.txtBud_OCT.MenuManager = Me.RibbonControl1
        Me.txtBud_OCT.Name = "txtBud_OCT"
        Me.txtBud_OCT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_OCT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_OCT.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_OCT.TabIndex = 40
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(29, 298)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "OCTOBER:"
        '
        'colBudGroup
        '
        Me.colBudGroup.FieldName = "BudGroup"
        Me.colBudGroup.Name = "colBudGroup"
        '
        'colact_OCT
        '
        Me.colact_OCT.FieldName = "act_OCT"
        Me.colact_OCT.Name = "colact_OCT"
        '
        'colBudType
        '
        Me.colBudType.FieldName = "BudType"
        Me.colBudType.Name = "colBudType"
        '
        'colact_JAN
        '
        Me.colact_JAN.FieldName = "act_JAN"
        Me.colact_JAN.Name = "colact_JAN"
        '
        'GridControl1
        '
        Me.GridControl1.DataSource = Me.bsBudgets
        Me.GridControl1.Location = New System.Drawing.Point(24, 125)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.RibbonControl1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(286, 267)
        Me.GridControl1.TabIndex = 6
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colBudgetCnt, Me.colBudType, Me.colBudGroup, Me.colact_JAN, Me.colact_FEB, Me.colact_MAR, Me.colact_APR, Me.colact_MAY, Me.colact_JUN, Me.colact_JUL, Me.colact_AUG, Me.colact_SEP, Me.colact_OCT, Me.colact_NOV, Me.colact_DEC, Me.colbud_JAN, Me.colbud_FEB, Me.colbud_MAR, Me.colbud_APR, Me.colbud_MAY, Me.colbud_JUN, Me.colbud_JUL, Me.colbud_AUG, Me.colbud_SEP, Me.colbud_OCT, Me.colbud_NOV, Me.colbud_DEC, Me.colBudYear, Me.colBudCat})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colBudgetCnt
        '
        Me.colBudgetCnt.FieldName = "BudgetCnt"
        Me.colBudgetCnt.Name = "colBudgetCnt"
        '
        'colact_FEB
        '
        Me.colact_FEB.FieldName = "act_FEB"
        Me.colact_FEB.Name = "colact_FEB"
        '
        'colact_MAR
        '
        Me.colact_MAR.FieldName = "act_MAR"
        Me.colact_MAR.Name = "colact_MAR"
        '
        'colact_APR
        '
        Me.colact_APR.FieldName = "act_APR"
        Me.colact_APR.Name = "colact_APR"
        '
        'colact_MAY
        '
        Me.colact_MAY.FieldName = "act_MAY"
        Me.colact_MAY.Name = "colact_MAY"
        '
        'colact_JUN
        '
        Me.colact_JUN.FieldName = "act_JUN"
        Me.colact_JUN.Name = "colact_JUN"
        '
        'colact_JUL
        '
        Me.colact_JUL.FieldName = "act_JUL"
        Me.colact_JUL.Name = "colact_JUL"
        '
        'colact_AUG
        '
        Me.colact_AUG.FieldName = "act_AUG"
        Me.colact_AUG.Name = "colact_AUG"
        '
        'colact_SEP
        '
        Me.colact_SEP.FieldName = "act_SEP"
        Me.colact_SEP.Name = "colact_SEP"
        '
        'colact_DEC
        '
        Me.colact_DEC.FieldName = "act_DEC"
        Me.colact_DEC.Name = "colact_DEC"
        '
        'colbud_JAN
        '
        Me.colbud_JAN.FieldName = "bud_JAN"
        Me.colbud_JAN.Name = "colbud_JAN"
        '
        'colbud_FEB
        '
        Me.colbud_FEB.FieldName = "bud_FEB"
        Me.colbud_FEB.Name = "colbud_FEB"
        '
        'colbud_MAR
        '
        Me.colbud_MAR.FieldName = "bud_MAR"
        Me.colbud_MAR.Name = "colbud_MAR"
        '
        'colbud_APR
        '
        Me.colbud_APR.FieldName = "bud_APR"
        Me.colbud_APR.Name = "colbud_APR"
        '
        'colbud_MAY
        '
        Me.colbud_MAY.FieldName = "bud_MAY"
        Me.colbud_MAY.Name = "colbud_MAY"
        '
        'colbud_JUN
        '
        Me.colbud_JUN.FieldName = "bud_JUN"
        Me.colbud_JUN.Name = "colbud_JUN"
        '
        'colbud_JUL
        '
        Me.colbud_JUL.FieldName = "bud_JUL"
        Me.colbud_JUL.Name = "colbud_JUL"
        '
        'colbud_AUG
        '
        Me.colbud_AUG.FieldName = "bud_AUG"
        Me.colbud_AUG.Name = "colbud_AUG"
        '
        'colbud_SEP
        '
        Me.colbud_SEP.FieldName = "bud_SEP"
        Me.colbud_SEP.Name = "colbud_SEP"
        '
        'colbud_OCT
        '
        Me.colbud_OCT.FieldName = "bud_OCT"
        Me.colbud_OCT.Name = "colbud_OCT"
        '
        'colbud_NOV
        '
        Me.colbud_NOV.FieldName = "bud_NOV"
        Me.colbud_NOV.Name = "colbud_NOV"
        '
        'colbud_DEC
        '
        Me.colbud_DEC.FieldName = "bud_DEC"
        Me.colbud_DEC.Name = "colbud_DEC"
        '
        'colBudYear
        '
        Me.colBudYear.Caption = "Year"
        Me.colBudYear.FieldName = "BudYear"
        Me.colBudYear.Name = "colBudYear"
        Me.colBudYear.Visible = True
        Me.colBudYear.VisibleIndex = 0
        Me.colBudYear.Width = 66
        '
        'colBudCat
        '
        Me.colBudCat.Caption = "Category"
        Me.colBudCat.FieldName = "BudCat"
        Me.colBudCat.Name = "colBudCat"
        Me.colBudCat.Visible = True
        Me.colBudCat.VisibleIndex = 1
        Me.colBudCat.Width = 199
        '
        'txtBud_NOV
        '
        Me.txtBud_NOV.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_NOV", True))
        Me.txtBud_NOV.Location = New System.Drawing.Point(133, 321)
        Me.txtBud_NOV.MenuManager = Me.RibbonControl1
        Me.txtBud_NOV.Name = "txtBud_NOV"
        Me.txtBud_NOV.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_NOV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_NOV.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_NOV.TabIndex = 44
        '
        'txtAct_SEP
        '
        Me.txtAct_SEP.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_SEP", True))
        Me.txtAct_SEP.Location = New System.Drawing.Point(250, 269)
        Me.txtAct_SEP.MenuManager = Me.RibbonControl1
        Me.txtAct_SEP.Name = "txtAct_SEP"
        Me.txtAct_SEP.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_SEP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_SEP.Properties.ReadOnly = True
        Me.txtAct_SEP.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_SEP.TabIndex = 37
        '
        'txtBud_SEP
        '
        Me.txtBud_SEP.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_SEP", True))
        Me.txtBud_SEP.Location = New System.Drawing.Point(133, 269)
        Me.txtBud_SEP.MenuManager = Me.RibbonControl1
        Me.txtBud_SEP.Name = "txtBud_SEP"
        Me.txtBud_SEP.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_SEP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_SEP.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_SEP.TabIndex = 36
        '
        'txtDif_SEP
        '
        Me.txtDif_SEP.Location = New System.Drawing.Point(366, 269)
        Me.txtDif_SEP.MenuManager = Me.RibbonControl1
        Me.txtDif_SEP.Name = "txtDif_SEP"
        Me.txtDif_SEP.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_SEP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_SEP.Properties.ReadOnly = True
        Me.txtDif_SEP.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_SEP.TabIndex = 38
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(29, 272)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "SEPTEMBER:"
        '
        'txtDif_AUG
        '
        Me.txtDif_AUG.Location = New System.Drawing.Point(366, 243)
        Me.txtDif_AUG.MenuManager = Me.RibbonControl1
        Me.txtDif_AUG.Name = "txtDif_AUG"
        Me.txtDif_AUG.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_AUG.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_AUG.Properties.ReadOnly = True
        Me.txtDif_AUG.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_AUG.TabIndex = 34
        '
        'txtAct_AUG
        '
        Me.txtAct_AUG.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_AUG", True))
        Me.txtAct_AUG.Location = New System.Drawing.Point(250, 243)
        Me.txtAct_AUG.MenuManager = Me.RibbonControl1
        Me.txtAct_AUG.Name = "txtAct_AUG"
        Me.txtAct_AUG.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_AUG.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_AUG.Properties.ReadOnly = True
        Me.txtAct_AUG.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_AUG.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(29, 246)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "AUGUST:"
        '
        'txtAccountingType
        '
        Me.txtAccountingType.EditValue = ""
        Me.txtAccountingType.Location = New System.Drawing.Point(135, 66)
        Me.txtAccountingType.Name = "txtAccountingType"
        Me.txtAccountingType.Properties.ReadOnly = True
        Me.txtAccountingType.Size = New System.Drawing.Size(118, 20)
        Me.txtAccountingType.TabIndex = 3
        '
        'txtBud_AUG
        '
        Me.txtBud_AUG.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_AUG", True))
        Me.txtBud_AUG.Location = New System.Drawing.Point(133, 243)
        Me.txtBud_AUG.MenuManager = Me.RibbonControl1
        Me.txtBud_AUG.Name = "txtBud_AUG"
        Me.txtBud_AUG.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_AUG.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_AUG.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_AUG.TabIndex = 32
        '
        'txtExpenseType
        '
        Me.txtExpenseType.EditValue = "Maintenance"
        Me.txtExpenseType.Location = New System.Drawing.Point(135, 40)
        Me.txtExpenseType.Name = "txtExpenseType"
        Me.txtExpenseType.Properties.ReadOnly = True
        Me.txtExpenseType.Size = New System.Drawing.Size(118, 20)
        Me.txtExpenseType.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(21, 95)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Accounting Year"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(21, 69)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Accounting Type"
        '
        'txtDif_JUL
        '
        Me.txtDif_JUL.Location = New System.Drawing.Point(366, 217)
        Me.txtDif_JUL.MenuManager = Me.RibbonControl1
        Me.txtDif_JUL.Name = "txtDif_JUL"
        Me.txtDif_JUL.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_JUL.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_JUL.Properties.ReadOnly = True
        Me.txtDif_JUL.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_JUL.TabIndex = 30
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(21, 43)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Expense Type"
        '
        'txtAct_JUL
        '
        Me.txtAct_JUL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_JUL", True))
        Me.txtAct_JUL.Location = New System.Drawing.Point(250, 217)
        Me.txtAct_JUL.MenuManager = Me.RibbonControl1
        Me.txtAct_JUL.Name = "txtAct_JUL"
        Me.txtAct_JUL.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_JUL.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_JUL.Properties.ReadOnly = True
        Me.txtAct_JUL.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_JUL.TabIndex = 29
        '
        'txtBud_JUL
        '
        Me.txtBud_JUL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_JUL", True))
        Me.txtBud_JUL.Location = New System.Drawing.Point(133, 217)
        Me.txtBud_JUL.MenuManager = Me.RibbonControl1
        Me.txtBud_JUL.Name = "txtBud_JUL"
        Me.txtBud_JUL.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_JUL.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_JUL.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_JUL.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(29, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "JULY:"
        '
        'txtDif_JUN
        '
        Me.txtDif_JUN.Location = New System.Drawing.Point(366, 191)
        Me.txtDif_JUN.MenuManager = Me.RibbonControl1
        Me.txtDif_JUN.Name = "txtDif_JUN"
        Me.txtDif_JUN.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_JUN.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_JUN.Properties.ReadOnly = True
        Me.txtDif_JUN.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_JUN.TabIndex = 26
        '
        'txtAct_JUN
        '
        Me.txtAct_JUN.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_JUN", True))
        Me.txtAct_JUN.Location = New System.Drawing.Point(250, 191)
        Me.txtAct_JUN.MenuManager = Me.RibbonControl1
        Me.txtAct_JUN.Name = "txtAct_JUN"
        Me.txtAct_JUN.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_JUN.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_JUN.Properties.ReadOnly = True
        Me.txtAct_JUN.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_JUN.TabIndex = 25
        '
        'txtBud_JUN
        '
        Me.txtBud_JUN.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_JUN", True))
        Me.txtBud_JUN.Location = New System.Drawing.Point(133, 191)
        Me.txtBud_JUN.MenuManager = Me.RibbonControl1
        Me.txtBud_JUN.Name = "txtBud_JUN"
        Me.txtBud_JUN.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_JUN.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_JUN.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_JUN.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(29, 194)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "JUNE:"
        '
        'txtDif_MAY
        '
        Me.txtDif_MAY.Location = New System.Drawing.Point(366, 165)
        Me.txtDif_MAY.MenuManager = Me.RibbonControl1
        Me.txtDif_MAY.Name = "txtDif_MAY"
        Me.txtDif_MAY.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_MAY.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_MAY.Properties.ReadOnly = True
        Me.txtDif_MAY.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_MAY.TabIndex = 22
        '
        'txtAct_MAY
        '
        Me.txtAct_MAY.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_MAY", True))
        Me.txtAct_MAY.Location = New System.Drawing.Point(250, 165)
        Me.txtAct_MAY.MenuManager = Me.RibbonControl1
        Me.txtAct_MAY.Name = "txtAct_MAY"
        Me.txtAct_MAY.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_MAY.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_MAY.Properties.ReadOnly = True
        Me.txtAct_MAY.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_MAY.TabIndex = 21
        '
        'txtBud_MAY
        '
        Me.txtBud_MAY.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_MAY", True))
        Me.txtBud_MAY.Location = New System.Drawing.Point(133, 165)
        Me.txtBud_MAY.MenuManager = Me.RibbonControl1
        Me.txtBud_MAY.Name = "txtBud_MAY"
        Me.txtBud_MAY.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_MAY.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_MAY.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_MAY.TabIndex = 20
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.cboAccountingYear)
        Me.GroupControl1.Controls.Add(Me.GridControl1)
        Me.GroupControl1.Controls.Add(Me.txtAccountingType)
        Me.GroupControl1.Controls.Add(Me.txtExpenseType)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(35, 15)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(335, 408)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Budgets"
        '
        'cboAccountingYear
        '
        Me.cboAccountingYear.Location = New System.Drawing.Point(134, 94)
        Me.cboAccountingYear.MenuManager = Me.RibbonControl1
        Me.cboAccountingYear.Name = "cboAccountingYear"
        Me.cboAccountingYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAccountingYear.Size = New System.Drawing.Size(118, 20)
        Me.cboAccountingYear.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(29, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "MAY:"
        '
        'txtBud_JAN
        '
        Me.txtBud_JAN.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_JAN", True))
        Me.txtBud_JAN.Location = New System.Drawing.Point(133, 61)
        Me.txtBud_JAN.MenuManager = Me.RibbonControl1
        Me.txtBud_JAN.Name = "txtBud_JAN"
        Me.txtBud_JAN.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_JAN.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_JAN.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_JAN.TabIndex = 4
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.gcBudget)
        Me.PanelControl1.Controls.Add(Me.GroupControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(48, 150)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(906, 454)
        Me.PanelControl1.TabIndex = 0
        '
        'gcBudget
        '
        Me.gcBudget.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcBudget.Controls.Add(Me.txtDifTotal)
        Me.gcBudget.Controls.Add(Me.txtActTotal)
        Me.gcBudget.Controls.Add(Me.txtBudTotal)
        Me.gcBudget.Controls.Add(Me.txtDif_DEC)
        Me.gcBudget.Controls.Add(Me.txtAct_DEC)
        Me.gcBudget.Controls.Add(Me.txtBud_DEC)
        Me.gcBudget.Controls.Add(Me.Label15)
        Me.gcBudget.Controls.Add(Me.txtDif_NOV)
        Me.gcBudget.Controls.Add(Me.txtAct_NOV)
        Me.gcBudget.Controls.Add(Me.txtBud_NOV)
        Me.gcBudget.Controls.Add(Me.Label14)
        Me.gcBudget.Controls.Add(Me.txtDif_OCT)
        Me.gcBudget.Controls.Add(Me.txtAct_OCT)
        Me.gcBudget.Controls.Add(Me.txtBud_OCT)
        Me.gcBudget.Controls.Add(Me.Label13)
        Me.gcBudget.Controls.Add(Me.txtDif_SEP)
        Me.gcBudget.Controls.Add(Me.txtAct_SEP)
        Me.gcBudget.Controls.Add(Me.txtBud_SEP)
        Me.gcBudget.Controls.Add(Me.Label12)
        Me.gcBudget.Controls.Add(Me.txtDif_AUG)
        Me.gcBudget.Controls.Add(Me.txtAct_AUG)
        Me.gcBudget.Controls.Add(Me.txtBud_AUG)
        Me.gcBudget.Controls.Add(Me.Label11)
        Me.gcBudget.Controls.Add(Me.txtDif_JUL)
        Me.gcBudget.Controls.Add(Me.txtAct_JUL)
        Me.gcBudget.Controls.Add(Me.txtBud_JUL)
        Me.gcBudget.Controls.Add(Me.Label10)
        Me.gcBudget.Controls.Add(Me.txtDif_JUN)
        Me.gcBudget.Controls.Add(Me.txtAct_JUN)
        Me.gcBudget.Controls.Add(Me.txtBud_JUN)
        Me.gcBudget.Controls.Add(Me.Label9)
        Me.gcBudget.Controls.Add(Me.txtDif_MAY)
        Me.gcBudget.Controls.Add(Me.txtAct_MAY)
        Me.gcBudget.Controls.Add(Me.txtBud_MAY)
        Me.gcBudget.Controls.Add(Me.Label8)
        Me.gcBudget.Controls.Add(Me.txtDif_APR)
        Me.gcBudget.Controls.Add(Me.txtAct_APR)
        Me.gcBudget.Controls.Add(Me.txtBud_APR)
        Me.gcBudget.Controls.Add(Me.Label7)
        Me.gcBudget.Controls.Add(Me.txtDif_MAR)
        Me.gcBudget.Controls.Add(Me.txtAct_MAR)
        Me.gcBudget.Controls.Add(Me.txtBud_MAR)
        Me.gcBudget.Controls.Add(Me.Label6)
        Me.gcBudget.Controls.Add(Me.txtDif_FEB)
        Me.gcBudget.Controls.Add(Me.txtAct_FEB)
        Me.gcBudget.Controls.Add(Me.txtBud_FEB)
        Me.gcBudget.Controls.Add(Me.Label5)
        Me.gcBudget.Controls.Add(Me.Label4)
        Me.gcBudget.Controls.Add(Me.Label3)
        Me.gcBudget.Controls.Add(Me.Label2)
        Me.gcBudget.Controls.Add(Me.txtDif_JAN)
        Me.gcBudget.Controls.Add(Me.txtAct_JAN)
        Me.gcBudget.Controls.Add(Me.txtBud_JAN)
        Me.gcBudget.Controls.Add(Me.Label1)
        Me.gcBudget.Location = New System.Drawing.Point(391, 15)
        Me.gcBudget.Name = "gcBudget"
        Me.gcBudget.Size = New System.Drawing.Size(482, 408)
        Me.gcBudget.TabIndex = 1
        Me.gcBudget.Text = "Budget Work Sheet"
        '
        'txtDif_APR
        '
        Me.txtDif_APR.Location = New System.Drawing.Point(366, 139)
        Me.txtDif_APR.MenuManager = Me.RibbonControl1
        Me.txtDif_APR.Name = "txtDif_APR"
        Me.txtDif_APR.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_APR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_APR.Properties.ReadOnly = True
        Me.txtDif_APR.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_APR.TabIndex = 18
        '
        'txtAct_APR
        '
        Me.txtAct_APR.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_APR", True))
        Me.txtAct_APR.Location = New System.Drawing.Point(250, 139)
        Me.txtAct_APR.MenuManager = Me.RibbonControl1
        Me.txtAct_APR.Name = "txtAct_APR"
        Me.txtAct_APR.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_APR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_APR.Properties.ReadOnly = True
        Me.txtAct_APR.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_APR.TabIndex = 17
        '
        'txtBud_APR
        '
        Me.txtBud_APR.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_APR", True))
        Me.txtBud_APR.Location = New System.Drawing.Point(133, 139)
        Me.txtBud_APR.MenuManager = Me.RibbonControl1
        Me.txtBud_APR.Name = "txtBud_APR"
        Me.txtBud_APR.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_APR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_APR.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_APR.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(29, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "APRIL:"
        '
        'txtDif_MAR
        '
        Me.txtDif_MAR.Location = New System.Drawing.Point(366, 113)
        Me.txtDif_MAR.MenuManager = Me.RibbonControl1
        Me.txtDif_MAR.Name = "txtDif_MAR"
        Me.txtDif_MAR.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_MAR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_MAR.Properties.ReadOnly = True
        Me.txtDif_MAR.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_MAR.TabIndex = 14
        '
        'txtAct_MAR
        '
        Me.txtAct_MAR.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_MAR", True))
        Me.txtAct_MAR.Location = New System.Drawing.Point(250, 113)
        Me.txtAct_MAR.MenuManager = Me.RibbonControl1
        Me.txtAct_MAR.Name = "txtAct_MAR"
        Me.txtAct_MAR.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_MAR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_MAR.Properties.ReadOnly = True
        Me.txtAct_MAR.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_MAR.TabIndex = 13
        '
        'txtBud_MAR
        '
        Me.txtBud_MAR.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_MAR", True))
        Me.txtBud_MAR.Location = New System.Drawing.Point(133, 113)
        Me.txtBud_MAR.MenuManager = Me.RibbonControl1
        Me.txtBud_MAR.Name = "txtBud_MAR"
        Me.txtBud_MAR.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_MAR.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_MAR.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_MAR.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "MARCH:"
        '
        'txtDif_FEB
        '
        Me.txtDif_FEB.Location = New System.Drawing.Point(366, 87)
        Me.txtDif_FEB.MenuManager = Me.RibbonControl1
        Me.txtDif_FEB.Name = "txtDif_FEB"
        Me.txtDif_FEB.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_FEB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_FEB.Properties.ReadOnly = True
        Me.txtDif_FEB.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_FEB.TabIndex = 10
        '
        'txtAct_FEB
        '
        Me.txtAct_FEB.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_FEB", True))
        Me.txtAct_FEB.Location = New System.Drawing.Point(250, 87)
        Me.txtAct_FEB.MenuManager = Me.RibbonControl1
        Me.txtAct_FEB.Name = "txtAct_FEB"
        Me.txtAct_FEB.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_FEB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_FEB.Properties.ReadOnly = True
        Me.txtAct_FEB.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_FEB.TabIndex = 9
        '
        'txtBud_FEB
        '
        Me.txtBud_FEB.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "bud_FEB", True))
        Me.txtBud_FEB.Location = New System.Drawing.Point(133, 87)
        Me.txtBud_FEB.MenuManager = Me.RibbonControl1
        Me.txtBud_FEB.Name = "txtBud_FEB"
        Me.txtBud_FEB.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBud_FEB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBud_FEB.Size = New System.Drawing.Size(88, 20)
        Me.txtBud_FEB.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(29, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "FEBRUARY:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(363, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "DIFFERENCE"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(247, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "ACTUAL"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(130, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "BUDGET"
        '
        'txtDif_JAN
        '
        Me.txtDif_JAN.Location = New System.Drawing.Point(366, 61)
        Me.txtDif_JAN.MenuManager = Me.RibbonControl1
        Me.txtDif_JAN.Name = "txtDif_JAN"
        Me.txtDif_JAN.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDif_JAN.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDif_JAN.Properties.ReadOnly = True
        Me.txtDif_JAN.Size = New System.Drawing.Size(88, 20)
        Me.txtDif_JAN.TabIndex = 6
        '
        'txtAct_JAN
        '
        Me.txtAct_JAN.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBudgets, "act_JAN", True))
        Me.txtAct_JAN.Location = New System.Drawing.Point(250, 61)
        Me.txtAct_JAN.MenuManager = Me.RibbonControl1
        Me.txtAct_JAN.Name = "txtAct_JAN"
        Me.txtAct_JAN.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAct_JAN.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAct_JAN.Properties.ReadOnly = True
        Me.txtAct_JAN.Size = New System.Drawing.Size(88, 20)
        Me.txtAct_JAN.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "JANUARY:"
        '
        'taBudgets
        '
        Me.taBudgets.ClearBeforeFill = True
        '
        'ucBudgets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RibbonControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Name = "ucBudgets"
        Me.Size = New System.Drawing.Size(1008, 674)
        CType(Me.txtActTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDifTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_DEC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_DEC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsBudgets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MCMainDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_DEC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_NOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_NOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_OCT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_OCT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_OCT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_NOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_SEP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_SEP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_SEP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_AUG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_AUG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountingType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_AUG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpenseType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_JUL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_JUL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_JUL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_JUN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_JUN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_JUN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_MAY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_MAY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_MAY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.cboAccountingYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_JAN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gcBudget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcBudget.ResumeLayout(False)
        Me.gcBudget.PerformLayout()
        CType(Me.txtDif_APR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_APR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_APR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_MAR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_MAR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_MAR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_FEB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_FEB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBud_FEB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDif_JAN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAct_JAN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
