Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Component Designer generated code"

#Region "Alternate Row Buttons"


    Friend WithEvents rbWOSetup As DevExpress.XtraBars.BarButtonItem

    Friend WithEvents rbExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbSaveGrid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbPrintGrid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmGridOptions As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnPrintOptions As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbPrintWorkOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbQuickPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbPrintPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbExportWorkOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbDBMoveFirst As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbDBMovePrevious As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbDBMoveNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbDBMoveLast As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbDBAddNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbDBDeleteRecord As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbDBPostChanges As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbDBCancelEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarRecordxOfx As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents rbMailWorkOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbCopyWorkOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbPasteWorkOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGoToMechanics As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGoToInventory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGoToAssets As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGoToWOPlanner As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGoToWOCalendar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGoToPMGroups As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGoToBudgets As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGoToDocs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGoToMailComposer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterRequests As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbDefaultFilter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbShowAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterPastDue As DevExpress.XtraBars.BarButtonItem
#End Region

#End Region


End Class
