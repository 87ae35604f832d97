''' <summary>
''' Hosts a navigation bar whose active group decides which user control fills GroupControl1, plus
''' buttons that forward work-order actions to the scheduler and planner controls or open lookup,
''' mail and document windows from other libraries. On load it reads settings, may generate upcoming
''' tasks, reports any generation errors, applies user rights and then switches the nav bar so the
''' scheduler is shown. The scheduler and planner controls live in fields for the form's lifetime:
''' RemoveControls detaches them so they keep their state, while controls built per click are
''' disposed when replaced. CreateChart rebuilds a pie chart of work-order counts inside
''' GroupControl5.
''' </summary>
Public Class frmScheduler

    ''' <summary>
    ''' Kept for the form's lifetime and re-added on each switch to the scheduler group, so the
    ''' buttons below always act on this same instance.
    ''' </summary>
    Private ucScheduler As New ucScheduler
    Private ucWOPlanner As New ucWOPlanner
    Private ucWOCalendar As New ucWOCalendar
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any failing step in this handler continues with the next line, so the form still opens
        ' if settings, task generation or the report fail.
        On Error Resume Next

        GetMCSet()
        DevExpress.UserSkins.BonusSkins.Register()
        Dim l As DevExpress.LookAndFeel.UserLookAndFeel = DevExpress.LookAndFeel.UserLookAndFeel.Default
        ' The skin name comes from the user's stored settings, falling back to the text of the
        ' default look-and-feel when nothing is stored.
        DefaultLookAndFeel1.LookAndFeel.SkinName = GetSetting("Maintenance Coordinator", "LookandFeel", "Skin", l.ToString)
        Me.Cursor = Cursors.WaitCursor
        GetTaskTypes()

        ' Generation horizon: with setDaysInAdvance = 14 and today being the 1st, fDate is the
        ' 15th at the current time of day.
        Dim fDate As Date = DateAdd(DateInterval.Day, setDaysInAdvance, Now)

        ' A missing setting counts as "Yes", so generation runs unless some other value has been
        ' stored.
        If GetSetting("Maintenance Coordinator ACC", "Scheduler", "AutoGen", "Yes") = "Yes" Then
            GenerateNewTasks(fDate)
        End If

        ' The report opens only when GenErrors has text; newly generated work orders are appended
        ' to it but never produce a report by themselves.
        If Trim(GenErrors) <> "" Then
            ' Closes the wait form before the report editor opens.
            HideWait()
            Dim cDocs As smcDocs.clsDocs
            Dim dError As String = "WORK ORDER REGENERATION ISSUES" + vbNewLine + vbNewLine + Trim(GenErrors)
            If Trim(GenNewWOs) <> "" Then dError += vbNewLine + "GENERATED WORK ORDERS" + vbNewLine + vbNewLine + GenNewWOs
            cDocs = New smcDocs.clsDocs
            cDocs.ShowTextEditor(dError, "Work Order Generation Report", "")
        End If

        ApplyUserRights()
        ' Activating group 3 and then group 0 makes ActiveGroupChanged fire for group 0 even if it
        ' was already active, which loads the scheduler and runs its overdue check.
        NavBarControl1.ActiveGroup = NavBarControl1.Groups(3)
        NavBarControl1.ActiveGroup = NavBarControl1.Groups(0)

        HideWait()
        Me.Cursor = Cursors.Default
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Clears GroupControl1 through RemoveControls, then adds ctrl only if it is not already a
    ''' child, so a reused control is never added twice, and docks it to fill the panel.
    ''' </summary>
    Public Sub ShowControl(ctrl As Control, ctrlTitle As String)
        RemoveControls()

        If GroupControl1.Controls.Contains(ctrl) Then
        Else
            GroupControl1.Controls.Add(ctrl)
        End If
        ctrl.Dock = DockStyle.Fill
        GroupControl1.Text = ctrlTitle
    End Sub
    Private Sub HideControl(ctrl As Control, Optional ctrlDispose As Boolean = False)
        ctrl.Dock = DockStyle.None
        ctrl.Location = New Point(5000, 5000)
        If ctrlDispose = True Then
            Try
                If TypeOf ctrl Is ucWOPlanner Then
                    GroupControl1.Controls.Remove(ctrl)
                    ctrl.Dock = DockStyle.None
                    Exit Sub
                End If
                For Each cnt In GroupControl1.Controls
                    cnt.dispose()
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Hide Control")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Scheduler and planner controls are only detached, not disposed, so their fields stay usable;
    ''' any other child is disposed. The loop stops at the first scheduler or planner it finds.
    ''' </summary>
    Private Sub RemoveControls()
        Try
            For Each c In GroupControl1.Controls
                If TypeOf c Is ucWOPlanner Or TypeOf c Is ucScheduler Then
                    c.Dock = DockStyle.None
                    GroupControl1.Controls.Remove(c)
                    Exit Sub
                End If
                c.dispose()
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Hide Control")
        End Try

    End Sub

    Private Sub NavBarControl1_ActiveGroupChanged(sender As Object, e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles NavBarControl1.ActiveGroupChanged
        Me.Cursor = Cursors.WaitCursor
        Dim sBudgets As New ucBudgets

        ' Dispatch is by group name, not index; "barOptions" has no action, so the control already
        ' shown stays in place.
        Select Case NavBarControl1.ActiveGroup.Name
            Case "barMainScheduler"
                ShowControl(ucScheduler, "Work Orders and Planned Maintenance Scheduler")
                ' The overdue check runs each time the scheduler group is activated, not only on
                ' first display.
                ucScheduler.CheckOverdue()

            Case "barPlanner"
                ShowControl(ucWOPlanner, "Work Orders Planner")

            Case "barCalendar"
                ' The calendar is built anew on every activation instead of using the form's
                ' calendar field, so RemoveControls disposes it on the next switch.
                Dim ucCalendar As New ucWOCalendar
                ShowControl(ucCalendar, "Work Orders Calendar")

            Case "barOptions"

        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MonthCalendar1_DateSelected(sender As System.Object, e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        ' Goes to the planner field even when another control is on screen, so the planner already
        ' shows that date when it is next displayed.
        ucWOPlanner.ChangeDate(MonthCalendar1.SelectionStart)
    End Sub

    Private Sub btnPlannerPrint_Click_1(sender As System.Object, e As System.EventArgs) Handles btnPlannerPrint.Click
        ucWOPlanner.PreviewPlanner()
    End Sub

    Private Sub btnPlannerExcel_Click_1(sender As System.Object, e As System.EventArgs) Handles btnPlannerExcel.Click
        ucWOPlanner.SaveFileAS(2)
    End Sub


    Private Sub btnGoAssets_Click(sender As System.Object, e As System.EventArgs) Handles btnGoAssets.Click
        Me.Cursor = Cursors.WaitCursor
        Dim cAssets As New smcLookups.clsLookups
        ' Each lookup window gets the shared connection from WOData.MainConnect and runs inside
        ' the external library.
        cAssets.ShowAssets(WOData.MainConnect(), False, False, "")
        cAssets = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnGoMechanics_Click(sender As System.Object, e As System.EventArgs) Handles btnGoMechanics.Click
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor
        Dim uc As New ucEmployees
        ShowControl(uc, "Mechanics and Employees")
        ' Activating group 3 fires ActiveGroupChanged; the employees control stays visible only if
        ' that group's case replaces nothing.
        NavBarControl1.ActiveGroup = NavBarControl1.Groups(3)
        Me.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnGoParts_Click(sender As System.Object, e As System.EventArgs) Handles btnGoParts.Click
        Me.Cursor = Cursors.WaitCursor
        Dim cParts As New smcLookups.clsLookups
        cParts.ShowParts(WOData.MainConnect(), False, False, "")
        cParts = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnGoEmai_Click(sender As System.Object, e As System.EventArgs) Handles btnGoEmai.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oMail As New smcMail.clsMail
        oMail.ShowComposer(WOData.MainConnect(), "", "", "", "")
        oMail = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnGoBudgets_Click(sender As System.Object, e As System.EventArgs) Handles btnGoBudgets.Click
        Me.Cursor = Cursors.WaitCursor
        Dim uc As New ucBudgets
        ShowControl(uc, "Budget Work Sheet")
        NavBarControl1.ActiveGroup = NavBarControl1.Groups(3)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnGoDocs_Click(sender As System.Object, e As System.EventArgs) Handles btnGoDocs.Click
        Me.Cursor = Cursors.WaitCursor
        Dim cDocs As New smcDocs.clsDocs
        cDocs.ShowDocs(WOData.MainConnect(), smcDocs.clsDocs.mods.WOs, "", False, "", "")
        cDocs = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Disposes whatever GroupControl5 holds, then builds a new pie chart with four points. Labels
    ''' show argument and share at zero decimals, e.g. counts 2, 5, 1, 2 give Req's: 20%, Open: 50%,
    ''' Late: 10%, Hold: 20%.
    ''' </summary>
    Public Sub CreateChart(cReqs As Integer, cOpen As Integer, cLate As Integer, cHold As Integer)
        Dim chartControl = New DevExpress.XtraCharts.ChartControl()
        For Each itm In GroupControl5.Controls
            itm.dispose()
        Next
        Dim nSeries As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series("", DevExpress.XtraCharts.ViewType.Pie)

        nSeries.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Req's", New Double() {cReqs}))
        nSeries.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Open", New Double() {cOpen}))
        nSeries.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Late", New Double() {cLate}))
        nSeries.Points.Add(New DevExpress.XtraCharts.SeriesPoint("Hold", New Double() {cHold}))

        chartControl.Series.Add(nSeries)
        CType(nSeries.Label, DevExpress.XtraCharts.PieSeriesLabel).TextPattern = "{A}: {VP:P0}"
        CType(nSeries.Label, DevExpress.XtraCharts.PieSeriesLabel).ResolveOverlappingMode = DevExpress.XtraCharts.ResolveOverlappingMode.Default
        Dim piePointOptions As DevExpress.XtraCharts.PieSeriesView = CType(nSeries.View, DevExpress.XtraCharts.PieSeriesView)
        piePointOptions.Titles.Add(New DevExpress.XtraCharts.SeriesTitle())
        ' The series is created with an empty name, so this title is blank.
        piePointOptions.Titles(0).Text = nSeries.Name
        chartControl.Legend.Visible = False
        chartControl.BackColor = Color.Transparent
        chartControl.BorderOptions.Color = Color.Transparent
        GroupControl5.Controls.Add(chartControl)
        chartControl.Dock = DockStyle.Fill
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ucWOPlanner.ExportPDF()
    End Sub

    Private Sub btnViewWORequests_Click(sender As System.Object, e As System.EventArgs) Handles btnViewWORequests.Click
        ucScheduler.ShowRequestsOnly()
    End Sub

    Private Sub btnPrintWorkOrder_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintWorkOrder.Click
        Me.Cursor = Cursors.WaitCursor
        ucScheduler.PreviewWorkOrder()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnExportWorkOrder_Click(sender As System.Object, e As System.EventArgs) Handles btnExportWorkOrder.Click
        Me.Cursor = Cursors.WaitCursor
        ucScheduler.ExportWorkOrder()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCompleteWorkOrder_Click(sender As System.Object, e As System.EventArgs) Handles btnCompleteWorkOrder.Click
        ucScheduler.CompleteWorkOrder()
    End Sub

    ''' <summary>
    ''' Widths of 40 and 228 pixels fit the collapsed and expanded nav pane; any other pane state
    ''' leaves the splitter where it is.
    ''' </summary>
    Private Sub NavBarControl1_NavPaneStateChanged(sender As Object, e As System.EventArgs) Handles NavBarControl1.NavPaneStateChanged
        If NavBarControl1.OptionsNavPane.NavPaneState = DevExpress.XtraNavBar.NavPaneState.Collapsed Then
            SplitContainerControl1.SplitterPosition = 40
        ElseIf NavBarControl1.OptionsNavPane.NavPaneState = DevExpress.XtraNavBar.NavPaneState.Expanded Then
            SplitContainerControl1.SplitterPosition = 228
        End If
    End Sub
    ''' <summary>
    ''' Shows WaitForm1 over this form and sets its description only when text is given; HideWait
    ''' closes it again.
    ''' </summary>
    Public Sub ShowWait(Optional txtWait As String = "")
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitForm1), True, True, False)
        If txtWait <> "" Then DevExpress.XtraSplashScreen.SplashScreenManager.Default.SetWaitFormDescription(txtWait)
    End Sub
    Public Sub HideWait()
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
    End Sub

    Private Sub frmScheduler_LostFocus(sender As Object, e As System.EventArgs) Handles Me.LostFocus

    End Sub

    ''' <summary>
    ''' Permission flags hide the planner and calendar groups and disable printing, budgets and
    ''' documents for users lacking those rights.
    ''' </summary>
    Private Sub ApplyUserRights()
        btnPrintWorkOrder.Enabled = Rt_Print
        barPlanner.Visible = Rt_Planner
        barCalendar.Visible = Rt_Calendar
        btnGoBudgets.Enabled = Rt_Budgets
        btnGoDocs.Enabled = Rt_Docs
    End Sub

    Private Sub btnDefaultFilter_Click(sender As System.Object, e As System.EventArgs) Handles btnDefaultFilter.Click
        ' Resets the scheduler's filter through the persistent scheduler instance.
        ucScheduler.DefaultFilter()
    End Sub
End Class
