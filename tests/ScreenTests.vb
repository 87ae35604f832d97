Imports ZalleVo

''' <summary>Each screen opened from its caller in the running scheduler.</summary>
Public Class ScreenTests

    <Fact>
    Public Sub ScreensOfTheRibbon_OpenWithoutError()
        Dim uc = Scheduler.Main()
        uc.bsWorkOrders.Position = uc.bsWorkOrders.Find("UniqueID", 18)
        Dim shown = {
            String.Join(" / ", Opened(Sub() uc.rbWorkLabor.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbWorkParts.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbOpenRelatedWO.PerformClick())),
            String.Join(" / ", Opened(Sub() Scheduler.Open().btnCompleteWorkOrder.PerformClick(), "No")),
            String.Join(" / ", Opened(Sub() uc.rbRptMainSummary.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbRptDoneAnalysis.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbRptRepairCodes.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbWOSetup.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbGoToPMGroups.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbTimeTracker.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbGenerateToday.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbOpenWizard.PerformClick())),
            String.Join(" / ", Opened(Sub() uc.rbRptProjectManHours.PerformClick())),
            String.Join(" / ", Opened(Sub()
                                          uc.TabControl.SelectedTabPage = uc.pageOptions
                                          uc.btnSelectAudit.PerformClick()
                                      End Sub)),
            String.Join(" / ", Opened(Sub() uc.btnRepairCode.PerformClick()))}
        Assert.Equal({
            "Work Order Labor",
            "Work Order Parts",
            "Related Work Orders - Batch Actions",
            "Complete Work Orders / Complete Work Order",
            "Main Summary Report",
            "Work Orders Analysis",
            "Repair Codes Report",
            "Work Orders Settings",
            "PM Groups",
            "Time Tracker",
            "Generated Work Orders",
            "Work Order Wizard",
            "Projected Man Hours Report",
            "Work Order Audits",
            "Repair Codes"}, shown)
    End Sub

    <Fact>
    Public Sub PanelsOfTheNavigationBar_ShowTheirControls()
        Dim f = Scheduler.Open()
        f.NavBarControl1.ActiveGroup = f.barPlanner
        Assert.IsType(Of ucWOPlanner)(f.GroupControl1.Controls(0))
        f.NavBarControl1.ActiveGroup = f.barOptions
        f.btnGoMechanics.PerformClick()
        Assert.IsType(Of ucEmployees)(f.GroupControl1.Controls(0))
        Dim budgets As New ucBudgets
        f.ShowControl(budgets, "Budget Work Sheet")
        Assert.Equal({"Create New Budget"}, Opened(Sub() budgets.rbAddCategory.PerformClick()))
        f.NavBarControl1.ActiveGroup = f.barCalendar
        Assert.IsType(Of ucWOCalendar)(f.GroupControl1.Controls(0))
        Scheduler.Main()
    End Sub

End Class
