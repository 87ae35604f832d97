<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBudgets
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents txtActTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents ApplicationMenu1 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents rbRemoveCategory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbClose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SmallImages As System.Windows.Forms.ImageList
    Friend WithEvents rbGetActuals As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRefreshBudget As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbAddCategory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbReportCurrent As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbReportAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRecalulateTotals As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LargeImages As System.Windows.Forms.ImageList
    Friend WithEvents rgExit As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rgCategories As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgCurrentBudget As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgReports As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rpExit As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents txtBudTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDifTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDif_DEC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_DEC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents bsBudgets As System.Windows.Forms.BindingSource
    Friend WithEvents txtBud_DEC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDif_NOV As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_NOV As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDif_OCT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents colact_NOV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtAct_OCT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBud_OCT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents colBudGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_OCT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBudType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_JAN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colBudgetCnt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_FEB As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_MAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_APR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_MAY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_JUN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_JUL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_AUG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_SEP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colact_DEC As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_JAN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_FEB As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_MAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_APR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_MAY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_JUN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_JUL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_AUG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_SEP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_OCT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_NOV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colbud_DEC As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBudYear As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBudCat As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtBud_NOV As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_SEP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBud_SEP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDif_SEP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDif_AUG As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_AUG As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAccountingType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBud_AUG As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExpenseType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDif_JUL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAct_JUL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBud_JUL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDif_JUN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_JUN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBud_JUN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDif_MAY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_MAY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBud_MAY As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtBud_JAN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gcBudget As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtDif_APR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_APR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBud_APR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDif_MAR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_MAR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBud_MAR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDif_FEB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_FEB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBud_FEB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDif_JAN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAct_JAN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MCMainDataSet As ZalleVo.MCMainDataSet
    Friend WithEvents taBudgets As ZalleVo.MCMainDataSetTableAdapters.BudgetsTableAdapter
    Friend WithEvents cboAccountingYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents rbSaveChanges As DevExpress.XtraBars.BarButtonItem
End Class
