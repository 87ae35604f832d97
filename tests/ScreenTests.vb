Imports ZalleVo

''' <summary>Each screen opened from its caller in the running scheduler.</summary>
Public Class ScreenTests

    <Fact>
    Public Sub ScreensOfTheRibbon_OpenWithoutError()
        Dim uc = Scheduler.Main()
        ' Order 18 is made current first, so every ribbon action below works on that order.
        uc.bsWorkOrders.Position = uc.bsWorkOrders.Find("UniqueID", 18)
        ' Each entry joins the captions of every window that one click opened, in opening order;
        ' the Complete button raises two windows, answered with No, so its entry holds a slash.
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
                                          ' The audit button sits on the options page, which is
                                          ' selected before the click.
                                          uc.TabControl.SelectedTabPage = uc.pageOptions
                                          uc.btnSelectAudit.PerformClick()
                                      End Sub)),
            String.Join(" / ", Opened(Sub() uc.btnRepairCode.PerformClick()))}
        ' One expected caption entry per click, in the same order; a missing or extra window in
        ' any step changes that entry and fails the comparison.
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
        ' Setting ActiveGroup alone must make the form put the planner control in GroupControl1,
        ' with no click needed.
        f.NavBarControl1.ActiveGroup = f.barPlanner
        Assert.IsType(Of ucWOPlanner)(f.GroupControl1.Controls(0))
        f.NavBarControl1.ActiveGroup = f.barOptions
        f.btnGoMechanics.PerformClick()
        Assert.IsType(Of ucEmployees)(f.GroupControl1.Controls(0))
        ' A new ucBudgets is shown directly through ShowControl, so its ribbon can be clicked
        ' without going through a Go item.
        Dim budgets As New ucBudgets
        f.ShowControl(budgets, "Budget Work Sheet")
        Assert.Equal({"Create New Budget"}, Opened(Sub() budgets.rbAddCategory.PerformClick()))
        f.NavBarControl1.ActiveGroup = f.barCalendar
        Assert.IsType(Of ucWOCalendar)(f.GroupControl1.Controls(0))
        ' Main restores the first group, so later tests find the scheduler control again.
        Scheduler.Main()
    End Sub

    <Fact>
    Public Sub PerformAudit_SavesTheFirstAnswer()
        ' Removing earlier answers for order 23 makes the row read at the end come only from this
        ' run.
        Scalar(WorkConn, "DELETE FROM WOAudits WHERE WorkID = 23")
        Dim uc = Scheduler.Main()
        Opened(Sub() uc.rbShowAll.PerformClick())
        uc.bsWorkOrders.Position = uc.bsWorkOrders.Find("UniqueID", 23)
        uc.TabControl.SelectedTabPage = uc.pageOptions
        Using Watch(Function(f)
                        Dim audit = TryCast(f, frmAuditPerform)
                        If audit Is Nothing Then Return False
                        ' Focus is moved before the choice and again before the click, as a user's
                        ' clicks would move it, so focus-driven events run in the same order.
                        audit.cboResponse.Focus()
                        ' FindStringExact gives the index of the item whose text is exactly "Yes",
                        ' or -1 if there is none, which would leave nothing selected.
                        audit.cboResponse.SelectedIndex = audit.cboResponse.FindStringExact("Yes")
                        audit.btnAccept.Focus()
                        audit.btnAccept.PerformClick()
                        ' True stops the watcher from also closing the audit form with Cancel
                        ' after Accept.
                        Return True
                    End Function)
            uc.btnPerformAudit.PerformClick()
        End Using
        ' Only the answered item is checked: its Initial column must hold the chosen text.
        Assert.Equal("Yes", CStr(Scalar(WorkConn, "SELECT Initial FROM WOAudits WHERE WorkID = 23 AND ItemID = 6")))
    End Sub

    <Fact>
    Public Sub InstructionLibrary_ListsOnlyTheTypeAskedFor()
        Dim titles As New List(Of String)
        Using Watch(Function(f)
                        ' Find with True searches nested controls as well, so a list grid inside
                        ' panels is found on any form that opens.
                        For Each grd In f.Controls.Find("grdList", True).OfType(Of DataGridView)()
                            ' Titles are collected in the grid's row order, so the comparison also
                            ' requires the list to be sorted by title.
                            titles.AddRange(grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Title").Value)))
                        Next
                        ' Returning False lets the watcher close the list with Cancel once the
                        ' titles are read.
                        Return False
                    End Function)
            modWorkFunctions.AddEditInstructions(2)
        End Using
        ' GROUP_CONCAT orders and joins the titles the same way String.Join does, so titles B and
        ' A on both sides give "A|B".
        Assert.Equal(CStr(Scalar(WorkConn, "SELECT GROUP_CONCAT(Title ORDER BY Title SEPARATOR '|') FROM Instructions WHERE InsType = 2")),
                     String.Join("|", titles))
    End Sub

    <Fact>
    Public Sub TimeCardByVendor_FindsTheTimeOfTheVendorChosenInTheTracker()
        Dim uc = Scheduler.Main()
        Dim report As String = ""
        Using Watch(Function(f)
                        Dim tracker = TryCast(f, frmTimeTracker)
                        If tracker IsNot Nothing Then
                            ' One step a tick, as a user clicks, so the tracker's own loop runs in between.
                            Dim steps As New Queue(Of Action)({
                                Sub() tracker.XtraTabControl1.SelectedTabPage = tracker.tabDetails,
                                Sub() tracker.btnAddNew.PerformClick(),
                                Sub() tracker.btnVendor.PerformClick(),
                                Sub() tracker.btnSaveRecord.PerformClick(),
                                Sub() tracker.XtraTabControl1.SelectedTabPage = tracker.tabReport,
                                Sub() tracker.btnRptVendor.PerformClick(),
                                Sub() tracker.ckAllDates.Checked = True,
                                Sub() tracker.btnCreateReport.PerformClick(),
                                Sub() tracker.Close()})
                            ' A Windows Forms Timer raises Tick on the UI thread, so each step
                            ' touches the tracker from its own thread, 300 ms after the last.
                            Dim clock As New Timer With {.Interval = 300, .Enabled = True}
                            AddHandler clock.Tick, Sub()
                                                       ' Stopped before the step runs, because a step may
                                                       ' open a modal window whose message loop would keep
                                                       ' firing ticks and start the next steps too early.
                                                       clock.Stop()
                                                       steps.Dequeue()()
                                                       ' Restarted only while steps remain, so after the
                                                       ' Close step the timer stays stopped.
                                                       If steps.Count > 0 Then clock.Start()
                                                   End Sub
                            ' True keeps the tracker open for the scripted steps; the last step
                            ' closes it.
                            Return True
                        End If
                        For Each grd In f.Controls.Find("grdList", True).OfType(Of DataGridView)()
                            ' In any list grid that opens, the row of the wanted vendor becomes
                            ' current at cell 1; First throws if no row matches, and the watcher
                            ' records that exception in Seen.
                            grd.CurrentCell = grd.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Company").Value) = "Summit Elevator Services").Cells(1)
                        Next
                        Dim preview = TryCast(f, PrintWO.frmPrintPreview)
                        ' The preview's text is kept for the final assertion, and the preview
                        ' itself then goes on to the button search or the Cancel close.
                        If preview IsNot Nothing Then report = preview.txtPreview.Text
                        ' This searches both btnOK anywhere in the form and top-level buttons
                        ' whose text is OK or No once the ampersand is removed; only the first
                        ' button found is clicked, and True stops the watcher from also cancelling
                        ' the form.
                        For Each b In f.Controls.Find("btnOK", True).Concat(f.Controls.OfType(Of Button).Where(Function(c) {"OK", "No"}.Contains(c.Text.Replace("&", "")))).OfType(Of Button)()
                            b.PerformClick()
                            Return True
                        Next
                        Return False
                    End Function)
            uc.rbTimeTracker.PerformClick()
        End Using
        Assert.Contains("Summit Elevator Services", report)
    End Sub

    <Fact>
    Public Sub Wizard_StaysOpenWhenTheInstructionsAreNotSaved()
        Dim uc = Scheduler.Main()
        Opened(Sub() uc.rbShowAll.PerformClick())
        uc.bsWorkOrders.Position = uc.bsWorkOrders.Find("UniqueID", 13)
        Dim result As DialogResult
        Using Watch(Function(f)
                        Dim wizard = TryCast(f, frmWOWizard)
                        If wizard Is Nothing Then Return False
                        ' The first instruction is edited and the order's WOInstructions rows are
                        ' deleted from the database before Accept, setting up the unsaved case the
                        ' test names.
                        CType(wizard.bsWOInstructions(0), DataRowView)("Title") = "Changed here"
                        Scalar(WorkConn, "DELETE FROM WOInstructions WHERE WorkID = 13")
                        wizard.btnAccept.PerformClick()
                        ' Read straight after the click; OK would mean the wizard accepted and
                        ' closed.
                        result = wizard.DialogResult
                        ' Only an OK result keeps the form from the watcher; any other result lets
                        ' the watcher close the wizard with Cancel.
                        Return result = DialogResult.OK
                    End Function)
            uc.rbOpenWizard.PerformClick()
            ' Pump lets the watcher's queued answers run on this thread before the watcher is
            ' disposed.
            Pump()
        End Using
        Assert.NotEqual(DialogResult.OK, result)
        ' Seen must show the wizard followed by a window captioned Save Instructions, which the
        ' watcher cancelled.
        Assert.Equal({"Work Order Wizard", "Save Instructions"}, Seen)
    End Sub

End Class
