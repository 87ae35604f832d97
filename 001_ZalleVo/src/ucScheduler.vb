Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports smcLookups.Lookups
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each rbRpt field is a BarButtonItem that raises ItemClick when clicked. Because the field is
    ''' WithEvents, a Handles clause naming it follows the field: if the field is assigned a new
    ''' item, the handler detaches from the old one and attaches to the new one.
    ''' </summary>
    Friend WithEvents rbRptOpenProjectedCosts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRptPastDue As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRptWorkRequest As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A RibbonPage holds RibbonPageGroups, and a group holds links to bar items. One BarButtonItem
    ''' can therefore appear in several groups while every link runs the same ItemClick handler.
    ''' </summary>
    Friend WithEvents rpHome As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rgRecords As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgRefresh As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' Hiding a RibbonPageGroup hides only that group's links. Hiding the BarItem itself hides
    ''' every link to it in every group.
    ''' </summary>
    Friend WithEvents rgGeneration As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgResources As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgRecur As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgMail As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgDuplicate As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' Unlike the rb fields that are buttons, rbGoTo is a RibbonPage.
    ''' </summary>
    Friend WithEvents rbGoTo As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rgGoToResources As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgWorkOrdersViews As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgSupportTools As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' rpageFilters and rpageInstructions are RibbonPages, even though their prefix differs from
    ''' that of rpHome and rpReports.
    ''' </summary>
    Friend WithEvents rpageFilters As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rgRequests As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgFilterDates As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgWizard As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgGeneralFilters As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgFilterRecur As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' rbFilterAssignments is a RibbonPageGroup, not a button. The BarSubItem with the matching
    ''' name is rmFilterAssignments.
    ''' </summary>
    Friend WithEvents rbFilterAssignments As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rpageInstructions As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rgAddEditInstructions As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rpReports As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rgRptWizards As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgRptCurrent As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgCompletedRpts As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgMechanics As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgRptOpened As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' RibbonPage1 through RibbonPageGroup11 and BarButtonItem1 through BarButtonItem25 are told
    ''' apart only by their numbers. VB binds a Handles clause by field name, so renaming one of
    ''' them means renaming every Handles clause and every reference that uses it.
    ''' </summary>
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Clicking BarSubItem1 or BarSubItem2 only opens a dropdown. The items linked inside each
    ''' raise their own ItemClick.
    ''' </summary>
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem11 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem12 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem14 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem15 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem16 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem17 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem18 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem19 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem20 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem21 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem22 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem23 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem24 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem25 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' bsWOAssets sits between the data and the bound controls. An edit in a bound editor reaches
    ''' the underlying DataRow only after EndEdit on the BindingSource, so a save must call EndEdit
    ''' before the table adapter's Update, or the last edit is left out.
    ''' </summary>
    Friend WithEvents bsWOAssets As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' A GridColumn shows data through its FieldName. A column whose FieldName is absent from the
    ''' bound list shows blank cells rather than throwing.
    ''' </summary>
    Friend WithEvents colWOAssetID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssetID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssetName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssetRef As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssetType As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' taWOAssets is a typed TableAdapter. Its Update writes only rows whose RowState is Added,
    ''' Modified or Deleted, then accepts them, so a second Update straight after the first sends
    ''' nothing.
    ''' </summary>
    Friend WithEvents taWOAssets As ZalleVo.SyraTiaTableAdapters.WOAssetsTableAdapter
    Friend WithEvents bsWOAttach As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' taWOAttachments and taWOInstructions fill their tables only when Fill is called. Until then
    ''' bsWOAttach and bsWOInstructions list no rows.
    ''' </summary>
    Friend WithEvents taWOAttachments As ZalleVo.SyraTiaTableAdapters.AttachmentsTableAdapter
    Friend WithEvents bsWOInstructions As System.Windows.Forms.BindingSource
    Friend WithEvents taWOInstructions As ZalleVo.SyraTiaTableAdapters.WOInstructionsTableAdapter
    ''' <summary>
    ''' ckDoNotRegenerate.Checked is a Boolean. When the editor is bound, though, its EditValue can
    ''' be DBNull.Value for a null column, so code reading EditValue must check for DBNull first.
    ''' </summary>
    Friend WithEvents ckDoNotRegenerate As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' richNotes is a RichEditControl, whose document content is separate from the plain text held
    ''' by the MemoEdits txtDelays and txtInstructions.
    ''' </summary>
    Friend WithEvents richNotes As DevExpress.XtraRichEdit.RichEditControl
    ''' <summary>
    ''' OpenFileDialog1 and SaveDialog return DialogResult.OK only when the user confirms. On
    ''' Cancel, no file was chosen.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' SaveDialog has OverwritePrompt on by default, so choosing an existing file asks the user to
    ''' confirm before OK is returned.
    ''' </summary>
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' btnCkeckID is a separate button from btnCheckID. Both fields exist, so a handler bound to
    ''' one does not fire for the other.
    ''' </summary>
    Friend WithEvents btnCkeckID As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' btnEditLink and btnOpenLink raise Click only while Enabled. A disabled button ignores the
    ''' click and no handler runs.
    ''' </summary>
    Friend WithEvents btnEditLink As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem55 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnOpenLink As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem56 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' A GridColumn belongs to exactly one view, so the same field shown in two grids needs two
    ''' column objects. The 1 suffix on colUniqueID1 and colWorkID1 only keeps the VB field names
    ''' unique.
    ''' </summary>
    Friend WithEvents colUniqueID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInstructID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSequence As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ApplicationMenu1 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    ''' <summary>
    ''' rbBatchActions, rbAddNew and rbSaveChanges are BarButtonItems. ItemClick passes the clicked
    ''' item in its arguments, so one handler can serve several of them by testing e.Item.
    ''' </summary>
    Friend WithEvents rbBatchActions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbAddNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbSaveChanges As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colAttachID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colModule As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLink As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAttType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colParentID As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' colDescription1 and colDescription are separate GridColumn objects. Changing the caption or
    ''' visibility of one leaves the other unchanged.
    ''' </summary>
    Friend WithEvents colDescription1 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' txtDelays is a MemoEdit, so its text can span several lines.
    ''' </summary>
    Friend WithEvents txtDelays As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LayoutControlItem61 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' txtContractor is a TextEdit. When bound to a null column, Text is an empty string while
    ''' EditValue is DBNull.Value, so a test on one and a test on the other can disagree.
    ''' </summary>
    Friend WithEvents btnSetVendor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtContractor As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Setting grpContractor's Visibility to Never hides the group together with every layout item
    ''' it holds, lblContractor included.
    ''' </summary>
    Friend WithEvents grpContractor As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblContractor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem62 As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' txtRecurXX is a SpinEdit, so its Value is Decimal. Convert it before using it as a whole
    ''' count.
    ''' </summary>
    Friend WithEvents txtRecurXX As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' lblCurrentRecord and lblRecordxOFx are BarStaticItems. They show whatever Caption was last
    ''' assigned and do not update by themselves when the focused grid row moves.
    ''' </summary>
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblCurrentRecord As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblRecordxOFx As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    ''' <summary>
    ''' SplitContainerControl1 has two panels. Collapsing one keeps its controls alive, so their
    ''' bindings and handlers stay in place while hidden.
    ''' </summary>
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    ''' <summary>
    ''' GridView4's row handles are view positions, not source indexes. After sorting or filtering,
    ''' handle 0 can point at any source row, so rows must be read through GetDataRow or
    ''' GetRowCellValue with the handle, never by indexing the bound list with it.
    ''' </summary>
    Friend WithEvents gridLookup As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colUniqueID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWOType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStartDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEndDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSubject As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLocation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLabel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colResourceID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReminderInfo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCustomField1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTaskID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPriority As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEstDownTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateCreated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStartTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEndTime As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' colRecurXX and the SpinEdit txtRecurXX are separate objects. A value edited in the grid
    ''' shows in the SpinEdit only if both are bound to the same row of the same source.
    ''' </summary>
    Friend WithEvents colRecurXX As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGenerateWhenDone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGenerated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssetID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssetType1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssetName1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssign1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssign2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAssign3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequester As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequesterEmail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequesterPhone As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClassification As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRepairCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAccount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colProject As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRequesterSendMail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAutoEmailAllow As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAutoEmailSent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPMMember As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPMGroupID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUserCap1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUserCap2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUserVal1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUserVal2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSafetyID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colComments1 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A DataTable gives DBNull.Value for an empty cell. A value read from colCompletionDate, or
    ''' from any column whose field allows nulls, must be tested before converting, because
    ''' CDate(DBNull.Value) throws.
    ''' </summary>
    Friend WithEvents colCompletionDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCompletedBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colInspectedBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAuditGroupID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMeterValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNextMeter As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colActualDownTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDelays As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHistory As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCostLabor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCostContractor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCostParts As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCostTaxes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCostOther As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCostTotal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colManagerID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMeterWarning As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colParentID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colChildID As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' ckShowGrouping and ckFilterRow are CheckEdits. Their Checked value holds until changed,
    ''' independent of any grid setting they may mirror.
    ''' </summary>
    Friend WithEvents ckShowGrouping As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckFilterRow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnBarcode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rbSearch As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rgFind As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rgExit As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' cboLocation, cboClassification, cboAccount and cboProject are ComboBoxEdits, which accept
    ''' typed text unless TextEditStyle forbids it. When a user types a value that is not in Items,
    ''' SelectedIndex is -1 and Text holds what was typed.
    ''' </summary>
    Friend WithEvents cboLocation As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblLocation As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboClassification As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboAccount As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboProject As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblProject As DevExpress.XtraLayout.LayoutControlItem
    ''' <summary>
    ''' TabbedControlGroup1 lives inside the layout control, separate from the XtraTabControl
    ''' TabControl. Selecting a tab in one does not change the other.
    ''' </summary>
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents groupWorkResources As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lgrpLaborParts As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem30 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents layTabAttachments As DevExpress.XtraLayout.LayoutControlGroup
    ''' <summary>
    ''' EmptySpaceItem7, EmptySpaceItem26 and EmptySpaceItem27 hold no control and only take up room
    ''' in the layout. Removing one moves its neighbours rather than hiding any editor.
    ''' </summary>
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem26 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem27 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnEmailList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents groupMailList As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents rbEmailSetup As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Clicking rmFilterDone, a BarSubItem, only opens its list. rbFilterDone30, rbFilterAllDone
    ''' and any other linked item each raise their own ItemClick.
    ''' </summary>
    Friend WithEvents rmFilterDone As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbFilterDone30 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterAllDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbEditCreationDate As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' btnFilterDoneWeek is a BarButtonItem, not a SimpleButton, despite its btn prefix. It raises
    ''' ItemClick rather than Click.
    ''' </summary>
    Friend WithEvents btnFilterDoneWeek As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtInstructions As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LayoutControlItem36 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents rbDatesSummany As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' txtPrimaryAsset is a ButtonEdit: pressing its button raises ButtonClick, not Click. The user
    ''' can still type into its text box unless TextEditStyle blocks it.
    ''' </summary>
    Friend WithEvents txtPrimaryAsset As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents rmFilterPMGroups As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbFilterPMGroupOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterPMGroupAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmDatabaseOptions As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbDeleteDateRange As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' The employee lookup gets its rows through bsEmployees from MCMainDataSet, while the work
    ''' order tables come from SyraTia. A DataRelation cannot span two DataSets, so no link
    ''' between an employee row and a work order row is enforced by either dataset's constraints.
    ''' </summary>
    Friend WithEvents EmployLookUpEdit As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    ''' <summary>
    ''' bsEmployees lists rows only after taEmployees1 fills the matching table in MCMainDataSet.
    ''' EmployLookUpEdit then shows the display member for each stored key, and a key with no
    ''' matching employee row shows as empty.
    ''' </summary>
    Friend WithEvents bsEmployees As System.Windows.Forms.BindingSource
    Friend WithEvents MCMainDataSet As ZalleVo.MCMainDataSet
    Friend WithEvents taEmployees1 As ZalleVo.MCMainDataSetTableAdapters.Employees1TableAdapter
    Friend WithEvents rbGenerateNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbOpenRelatedWO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmPrintInst As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbPrintPMIns As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbPrintSafeIns As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbPrintWorkIns As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rgInsPrint As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonMiniToolbar1 As DevExpress.XtraBars.Ribbon.RibbonMiniToolbar
    ''' <summary>
    ''' A repository item is shared by every column or in-place editor it is assigned to. Changing
    ''' the Items of gridcboTaskTypes therefore changes the choices in each of those editors at
    ''' once.
    ''' </summary>
    Friend WithEvents gridcboTaskTypes As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents rbAbout As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' txtBarcodeFind and txtTaskID are ButtonEdits. Their ButtonClick arguments carry the pressed
    ''' button, so one handler can tell several buttons apart through e.Button.
    ''' </summary>
    Friend WithEvents txtBarcodeFind As DevExpress.XtraEditors.ButtonEdit
    ''' <summary>
    ''' RepositoryTaskTypes and gridcboTaskTypes are two separate repository items of different
    ''' types. The image combo returns item Values, while the plain combo returns the item or the
    ''' typed text.
    ''' </summary>
    Friend WithEvents RepositoryTaskTypes As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents rbRptManHoursCompare As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbAssetLocationReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbWOAutoIndex As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtTaskID As DevExpress.XtraEditors.ButtonEdit
    ''' <summary>
    ''' rbAddToCurrent is a BarCheckItem. A click flips Checked, so its state carries over between
    ''' clicks, unlike the BarButtonItems around it.
    ''' </summary>
    Friend WithEvents rbAddToCurrent As DevExpress.XtraBars.BarCheckItem
    ''' <summary>
    ''' PopupMenu1 shows only when ShowPopup is called with a screen point. It needs a Ribbon or
    ''' BarManager assigned before it can display its item links.
    ''' </summary>
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu

#Region " Declarations "
    ''' <summary>
    ''' Private constants are substituted into each use at compile time. Changing a value here
    ''' changes every comparison in this class that uses the name, but it does not touch any value
    ''' already stored in a record. The named values are not contiguous: no name here covers 1 to 5
    ''' or 8.
    ''' </summary>
    Private Const WOStatusRequest As Integer = 0
    ''' <summary>
    ''' WOStatusDone is the largest named value. A test such as status &lt; WOStatusDone therefore
    ''' also admits the unnamed values 1 to 5 and 8, alongside 0, 6 and 7.
    ''' </summary>
    Private Const WOStatusOnHold As Integer = 6
    ''' <summary>
    ''' WOStatusOnHold and WOStatusReady are 6 and 7, which are adjacent, so a range test from 6 to
    ''' 7 covers exactly these two.
    ''' </summary>
    Private Const WOStatusReady As Integer = 7
    Private Const WOStatusDone As Integer = 9

    ''' <summary>
    ''' These four are Short, so any value added beside them must stay within -32768 to 32767. They
    ''' are spaced 100 apart, from 1100 to 1400.
    ''' </summary>
    Private Const qkClasses As Short = 1100
    ''' <summary>
    ''' Under Option Strict On, a qk constant widens to Integer without a cast. Narrowing an Integer
    ''' back into a Short needs CShort, which throws OverflowException above 32767.
    ''' </summary>
    Private Const qkLocations As Short = 1200
    Private Const qkProjects As Short = 1300
    Private Const qkAccounts As Short = 1400

    ''' <summary>
    ''' Task_ID starts at 0, as every Integer field does, so a value of 0 alone cannot tell a field
    ''' never assigned from one set to an id of 0.
    ''' </summary>
    Private Task_ID As Integer

    ''' <summary>
    ''' GridFile, GridSaveFile and regKey start as Nothing. VB's = "" and Len treat Nothing as
    ''' empty, but calling a String method on one of them before it is assigned throws.
    ''' </summary>
    Private GridFile As String

#End Region

End Class
