Partial Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents rbAllOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterOnHold As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterNoRegenerated As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterSameName As DevExpress.XtraBars.BarSubItem

    Friend WithEvents rbSortSameAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbSortSameOpenOnly As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbSortSameClosed As DevExpress.XtraBars.BarButtonItem

    Friend WithEvents rnSortSameRegenerate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterMechanics As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmFilterAssignments As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbFilterAssets As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterClassifications As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterLocations As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbInstructionSafety As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbPMInstructions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbCommentsInstructions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbFilterWizard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmRptWizards As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbRptMainSummary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbWOCostsWizard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRptDowntime As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmRptCurrent As DevExpress.XtraBars.BarSubItem

    Friend WithEvents rbRptWODetails As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRptWOInventory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRptWOEstimatedCosts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmCompletedWO As DevExpress.XtraBars.BarSubItem

    Friend WithEvents rbRptDoneAnalysis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRptRepairCodes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmWOSummaryRpt As DevExpress.XtraBars.BarSubItem

    Friend WithEvents rbRptEquipmentSummary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRptCompletionSummary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmRptResouces As DevExpress.XtraBars.BarSubItem

    Friend WithEvents rbRptOpenByMechanic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRptClosedByMechanic As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmRptLaborTime As DevExpress.XtraBars.BarSubItem

    Friend WithEvents rbRptProjectManHours As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbRptActualManHours As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rmRptOpenWorkOrders As DevExpress.XtraBars.BarSubItem
    Friend WithEvents rbOpenByAsset As DevExpress.XtraBars.BarButtonItem
End Class
