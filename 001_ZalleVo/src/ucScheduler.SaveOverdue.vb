' Saves the scheduler's edited work-order data and handles many of the ucScheduler control's
' ribbon, grid and button actions. SaveAll first commits pending binding-source edits into the
' shared data set. It then writes vendors, work orders, attachments, assets and instructions back
' through their table adapters, each in its own error handler so that one failure does not stop
' the rest. Most actions check Rt_Edit, Rt_Delete and similar flags and call NotAllowed when a
' flag is False, and ApplyUserRights applies the same flags to control states for non-admins.
' CheckOverdue runs at most once per calendar day, counts past-due open work orders and then picks
' between the past-due and default filters.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports System.ComponentModel
Imports DevExpress.BarCode
Imports DevExpress.XtraReports
Imports DevExpress.Utils

Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Writes every child table and the work orders in a fixed order, then the instructions via
    ''' SaveWOInstructions. Each table has its own Try, so an exception in one table is reported and
    ''' the following tables are still saved.
    ''' </summary>
    Private Sub SaveAll()
        Dim Msg As String

        ' Users without edit rights leave here silently, so no pending changes are written.
        If Rt_Edit = False Then Exit Sub

        Try
            ' With ContinueUpdateOnError the adapter marks failing rows with an error and carries
            ' on with the rest, instead of stopping at the first failing row.
            taWOVendors.Adapter.ContinueUpdateOnError = True
            ' EndEdit pushes the row being edited in the bound controls into the DataTable;
            ' without it, the current edit would not be part of the Update.
            bsWOVendors.EndEdit()
            taWOVendors.Update(SyraTia.WOVendors)
        Catch ex As Exception
            Msg = Err.Description
            ' Errors whose text contains "DeleteCommand" are swallowed, and any other vendor save
            ' error is shown to the user.
            If InStr(Msg, "DeleteCommand") < 1 Then
                MessageBox.Show(Msg, "Save Vendor Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        Try
            taWorkOrders.Adapter.ContinueUpdateOnError = True
            bsWorkOrders.EndEdit()
            taWorkOrders.Update(SyraTia.WorkOrders)
        Catch ex As Exception
            Dim muDatex As String = ex.Message
            ' InStr finds "currency" inside "Concurrency", so concurrency-violation messages take
            ' this branch and get one more EndEdit and Update attempt.
            If InStr(muDatex, "currency") > 0 Then
                Try
                    SyraTia.WorkOrders.Merge(SyraTia.WorkOrders)
                    bsWorkOrders.EndEdit()
                    taWorkOrders.Update(SyraTia.WorkOrders)
                Catch ux As Exception
                    ' If the second attempt also fails, the message of the first exception (ex) is
                    ' shown, not the message of the retry's exception.
                    MessageBox.Show(ex.Message, "Merge Work Orders", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Other work-order errors are shown unless their text contains "Delete".
                If InStr(muDatex, "Delete") < 1 Then
                    MessageBox.Show(ex.Message, "Save Work Order Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End Try

        Try
            ' Unlike the vendor and work-order saves, the attachment and asset saves do not set
            ' ContinueUpdateOnError here.
            bsWOAttach.EndEdit()
            taWOAttachments.Update(SyraTia.Attachments)
        Catch ue As Exception
            MessageBox.Show(ue.Message, "Save Attachment Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        Try
            bsWOAssets.EndEdit()
            taWOAssets.Update(SyraTia.WOAssets)
        Catch ue As Exception
            MessageBox.Show(ue.Message, "Save Assets Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        SaveWOInstructions()

    End Sub
    ''' <summary>
    ''' Kept separate from SaveAll so that instructions can also be saved on their own; the adapter
    ''' is set to continue past failing rows before updating.
    ''' </summary>
    Private Sub SaveWOInstructions()
        taWOInstructions.Adapter.ContinueUpdateOnError = True
        Try
            bsWOInstructions.EndEdit()
            taWOInstructions.Update(SyraTia.WOInstructions)
        Catch ue As Exception
            MessageBox.Show(ue.Message, "Save Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnSetVendor_Click(sender As System.Object, e As System.EventArgs) Handles btnSetVendor.Click
        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If

        ' The Count check makes sure Current is a real row before VendorUID and Company are read
        ' from it.
        If bsWOVendors.Count > 0 Then
            Dim recView As DataRowView = bsWOVendors.Current
            Dim vendorID As Integer = recView("VendorUID")
            ' The vendor's ID and company name from the selected vendor row go to SetPrimaryVendor
            ' together with the value 1.
            SetPrimaryVendor(vendorID, recView("Company"), 1)
        End If
    End Sub

    Private Sub rbTimeTracker_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbTimeTracker.ItemClick
        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        Else
            OpenTimeTracker()
        End If

    End Sub

    Private Sub rbRptTimeCard_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptTimeCard.ItemClick
        ' Uses the form's default instance in report-only mode. Disposing it after the modal
        ' dialog closes means the next use of frmTimeTracker gets a new instance.
        With frmTimeTracker
            .Text = "Time Card Report"
            .ReportOnly()
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub ucScheduler_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        ' Hides the wait indicator on frmScheduler whenever this control loses focus, so it does
        ' not stay on screen.
        frmScheduler.HideWait()
    End Sub

    Private Sub rbRptMechanicOverdue_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptMechanicOverdue.ItemClick
        Dim Mech As New smcLookups.clsLookups
        ' ShowEmployees returns 1 only when an employee was picked; recUID and recName then
        ' describe that employee.
        If Mech.ShowEmployees(MainConnect(), True, True, "") = 1 Then
            Cursor = Cursors.WaitCursor
            Dim techID As Integer = Mech.recUID
            ' Matches work orders where the picked technician is in any of the three Assign slots,
            ' the Status is not 9, and the EndDate is earlier than the current time, ordered by
            ' StartDate.
            Dim Criteria As String = "SELECT * FROM WorkOrders WHERE (Assign1 = '" & techID.ToString & "' OR Assign2 = '" & techID.ToString & "' OR Assign3 = '" & techID.ToString & "') AND Status <> " & (9).ToString & " AND EndDate < '" & Now.ToString & "' ORDER BY StartDate"
            Dim Header As String = "Open Work Orders for" & vbCrLf & UCase(Mech.recName)
            rptMainWOSummary(Criteria, Header, False, False)
        End If
        Mech = Nothing
        ' The cursor is reset even when no employee was picked.
        Cursor = Cursors.Default
    End Sub

    Private Sub rbRecurMeter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRecurMeter.ItemClick
        Dim recView As DataRowView
        Dim curValue As String
        Dim enterText As String
        Dim newValue As String
        Dim errorStr As String
        Dim NextValue As Integer

        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If
        ' The next-meter value only applies to work orders whose frequency text, after trimming,
        ' is exactly "Every XX Units".
        If Trim(cboFrequency.Text) <> "Every XX Units" Then
            errorStr = "The recurring frequency of 'Every XX Units' must be selected to use this option."
            MessageBox.Show(errorStr, "Set Next Meter", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        recView = bsWorkOrders.Current
        NextValue = 0
        ' A NULL NextMeter is shown to the user as 0.
        If Not IsDBNull(recView("NextMeter")) Then NextValue = recView("NextMeter")
        curValue = NextValue.ToString
        enterText = "Please enter the meter value to satisfy before scheduling the next work order in the space provided. Then click OK."
        enterText = enterText & vbCrLf & vbCrLf & "Current Setting: " & curValue
        newValue = InputBox(enterText, "Next Meter Value", curValue)
        ' InputBox returns an empty string on Cancel, so Cancel and blank input both leave
        ' NextMeter unchanged. Non-numeric text is ignored without a message.
        If Trim(newValue) <> "" Then
            If IsNumeric(newValue) = True Then
                ' Val turns the text into a number, so an input of "1500" stores 1500 in the
                ' current row. The change is only written to the database by a later save.
                recView("NextMeter") = Val(newValue)
                MessageBox.Show("The Next Meter value has been updated.", "Next Meter Value", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    Private Sub gridLookup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridLookup.DoubleClick
        ' Double-clicking the lookup grid switches to the second tab page (index 1).
        TabControl.SelectedTabPageIndex = 1
    End Sub
    ''' <summary>
    ''' Runs the overdue check only when the "Check Over" setting is "True" and today's date differs
    ''' from the stored LastCheck date. Otherwise it applies the default filter, or, on a repeat run
    ''' the same day, leaves the filter as it is.
    ''' </summary>
    Public Sub CheckOverdue()
        If GetSetting("Maintenance Coordinator", "Scheduler", "Check Over", "True") <> "True" Then
            rbDefaultFilter.PerformClick()
            Exit Sub
        End If
        Dim lastDate As String = GetSetting("Maintenance Coordinator", "Over Due", "LastCheck", "None")
        Dim curDate As String
        ' The invariant-culture MM/dd/yyyy format gives the same text on every locale, both for
        ' the once-per-day comparison and for the #date# literal in the query.
        curDate = Now.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
        If lastDate = curDate Then Exit Sub
        ' The date is stored before the query runs, so a query that fails or finds nothing still
        ' counts as today's check.
        SaveSetting("Maintenance Coordinator", "Over Due", "LastCheck", curDate)
        Dim errStr As String = ""
        Dim sqlStr As String = "SELECT EndDate, Status FROM WorkOrders WHERE EndDate < #" & curDate & "# AND Status < 9 ORDER BY EndDate"
        Dim cnt As Integer = 0
        Dim datcon As String = WOConnect()
        Dim xscon As OleDb.OleDbConnection = New OleDb.OleDbConnection(datcon)

        Dim xsreader As OleDb.OleDbDataReader
        Dim cmd As OleDb.OleDbCommand
        Try
            xscon.Open()
            cmd = New OleDb.OleDbCommand(sqlStr, xscon)
            xsreader = cmd.ExecuteReader
        Catch ex As Exception
            xscon.Close()
            Exit Sub
        End Try
        ' An empty result also exits early, without clicking either filter button.
        If xsreader.HasRows = False Then
            xsreader.Close()
            xscon.Close()
            Exit Sub
        End If

        ' Rows are read only to count them; the EndDate and Status values themselves are not used.
        Do While xsreader.Read
            cnt = cnt + 1
        Loop
        xsreader.Close()
        xscon.Close()
        If cnt > 0 Then
            ' The splash screen is disposed before the modal past-due dialog is shown, so it
            ' cannot cover the dialog.
            SplashScreen1.Dispose()
            If frmPastDue.Visible = False Then
                frmPastDue.LoadandConnect(cnt)
                If frmPastDue.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Accepting the dialog filters to work orders ending before today with Status
                    ' < 10. The non-empty errStr then selects the past-due filter button below.
                    errStr = "EndDate < #" & curDate & "# AND Status < 10"
                    bsWorkOrders.Filter = errStr
                End If
                frmPastDue.Dispose()
            End If
        End If

        If Trim(errStr) <> "" Then
            rbFilterPastDue.PerformClick()
        Else
            rbDefaultFilter.PerformClick()
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim needtoGo As Boolean
        Dim AdvDate As Date
        ' The TimedGen value written here is read back at once. needtoGo is True only when that
        ' value is not "No", and the timer is switched off otherwise.
        SaveSetting("Maintenance Coordinator ACC", "Scheduler", "TimedGen", "No")
        needtoGo = GetSetting("Maintenance Coordinator ACC", "Scheduler", "TimedGen", "No") <> "No"
        If needtoGo = False Then
            Timer1.Enabled = False
            Exit Sub
        Else
            Timer1.Enabled = True
        End If

        ' Generation waits until TimerTicks is greater than 5. Afterwards the counter goes back to
        ' 0, so the test has to be met again before the next run.
        If TimerTicks > 5 Then
            frmScheduler.Text = "GENERATING NEW WORK ORDERS"
            ' New tasks are generated up to setDaysInAdvance days after now. GenErrors is cleared
            ' first, so it only collects errors from this run.
            AdvDate = DateAdd(DateInterval.Day, setDaysInAdvance, Now)
            GenErrors = ""
            GenerateNewTasks(AdvDate)
            TimerTicks = 0
            frmScheduler.Text = "Maintenance Scheduler"
        End If
    End Sub

    Private Sub rbGridReset_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbGridReset.ItemClick
        Dim msg As String = "Do you want to reset the Lookup grid to default settings?" & vbCrLf & vbCrLf
        msg &= "WARNING: Any customization will be lost."
        ' Only a Yes answer goes on; No and Cancel leave the saved layout setting as it is.
        If MessageBox.Show(msg, "Reset Grid", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' Only a RESET marker is stored; the grid on screen is not changed now.
        SaveSetting("Maintenance Coordinator", "Scheduler", "MainGrid", "RESET")
        MessageBox.Show("The default layout will be restored the next time the module is started. Be sure to save it after it loads.", "Restore Lookup Grid", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub gridLookup_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridLookup.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' MousePosition is in screen coordinates, which is what ShowPopup receives here, so
            ' the menu opens at the pointer.
            gridPopup.ShowPopup(MousePosition)
        End If
    End Sub

    Private Sub rbOpenWizard_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbOpenWizard.ItemClick
        If bsWorkOrders.Count > 0 Then
            Dim recView As DataRowView = bsWorkOrders.Current
            ' The UniqueID is saved before the wizard opens, so the same record can be found again
            ' after the data is refreshed.
            Dim uID As Integer = recView("UniqueID")
            frmWOWizard.LoadandConnect(False, uID, False)
            frmWOWizard.ShowDialog()
            If frmWOWizard.DialogResult = Windows.Forms.DialogResult.OK Then
                Try
                    RefreshData()
                    bsWorkOrders.Sort = "TaskID"
                    ' After RefreshData reloads the data, sorting by TaskID and then using Find on
                    ' UniqueID moves the binding position back to the record that was edited.
                    bsWorkOrders.Position = bsWorkOrders.Find("UniqueID", uID.ToString)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "rbOpenWizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
            frmWOWizard.Dispose()
        End If
    End Sub

    Private Sub rbCompleteWorkOrder_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbCompleteWorkOrder.ItemClick
        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If
        CompleteWorkOrder()

    End Sub

    Private Sub ReapplyFilters()

    End Sub

    Private Sub ApplyUserRights()
        ' Admins skip this whole block and keep the controls as they are; for everyone else each
        ' control follows one rights flag.
        If Rt_Admin = False Then

            AllowUpdate = Rt_Edit
            rbDBDeleteRecord.Enabled = Rt_Delete
            rbDBAddNew.Enabled = Rt_New
            rbAddNew.Enabled = Rt_New
            rbDBPostChanges.Enabled = AllowUpdate
            frmScheduler.btnCompleteWorkOrder.Enabled = AllowUpdate
            btnCompleted.Enabled = AllowUpdate
            frmScheduler.barOptions.Visible = AllowUpdate
            mnPrintOptions.Enabled = Rt_Print
            rpReports.Visible = Rt_Reports
            rbGridReset.Enabled = Rt_Grid
            rbSaveGrid.Enabled = Rt_Grid
            rbPrintGrid.Enabled = Rt_Reports
            rgRecords.Visible = Rt_Edit
            rgGeneration.Visible = Rt_Print
            rbWOSetup.Enabled = Rt_Setup
            rbEmailSetup.Enabled = Rt_Setup
            rbGoToWOPlanner.Enabled = Rt_Planner
            rbGoToBudgets.Enabled = Rt_Budgets
            rbGoToDocs.Enabled = Rt_Docs
            rbGoToWOCalendar.Enabled = Rt_Calendar
            rpageFilters.Visible = Rt_Filter
            frmScheduler.btnDefaultFilter.Visible = Rt_Filter
            ' Database options are always disabled for non-admins, whatever their other rights.
            rmDatabaseOptions.Enabled = False
            ' Batch actions need both print and edit rights; having only one of them disables the
            ' button.
            If Rt_Print = False Or Rt_Edit = False Then rbBatchActions.Enabled = False

            ' The four child-record navigators are passed False for every non-admin, whatever
            ' their edit rights.
            SetDataNavigator(dataAttachments, False)
            SetDataNavigator(dataInstructions, False)
            SetDataNavigator(dataWOAssets, False)
            SetDataNavigator(dataVendors, False)
        End If

    End Sub

    Private Sub rbHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbHelp.ItemClick
        ' Opens the scheduler help PDF from the HelpFiles folder under the application path.
        LaunchApp(AppPath() & "\HelpFiles\Maintenance Scheduler.pdf")
    End Sub

    Private Sub rbBrowseHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBrowseHelp.ItemClick
        With OpenFileDialog1
            .CheckPathExists = True
            .InitialDirectory = AppPath() & "\HelpFiles\"
            .FileName = "*.pdf"
            .Filter = "All Files (*.*)|*.*|PDF (*.pdf)|*.pdf"
            ' FilterIndex is 1-based, so 2 makes the PDF entry the starting filter.
            .FilterIndex = 2
        End With
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then LaunchApp(OpenFileDialog1.FileName)
    End Sub

    Private Sub cboStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.Click

    End Sub

    Private Sub rbFilterDone30_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilterDone30.ItemClick
        Dim cutoff As Date = DateAdd(DateInterval.Day, -30, Now)
        ' The cutoff is 30 days before now, written in invariant-culture form between # delimiters
        ' as a date literal for the work-order filter. Only completed work orders (Status 9) with
        ' a later CompletionDate pass.
        Dim filterSet As String = "Status = 9 AND CompletionDate > #" & cutoff.ToString(Globalization.CultureInfo.InvariantCulture) & "#"
        FilterWorkOrders(filterSet)
    End Sub

    Private Sub rbFilterAllDone_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilterAllDone.ItemClick
        FilterWorkOrders("Status = 9")
    End Sub

    Private Sub rbEditCreationDate_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbEditCreationDate.ItemClick
        Dim recView As DataRowView = bsWorkOrders.Current
        Dim selectDate As New smcLookups.clsLookups
        ' ShowSelDate starts with the record's current DateCreated and returns 1 only when the
        ' user confirms a date.
        If selectDate.ShowSelDate(recView("DateCreated"), "Edit Creation Date") = 1 Then
            recView("DateCreated") = selectDate.DateSelected
        End If
        selectDate = Nothing
    End Sub

    Private Sub btnFilterDoneWeek_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFilterDoneWeek.ItemClick
        ' An 8-day cutoff is used here; unlike the 30-day filter, the date goes in as quoted text
        ' in the current culture's format.
        Dim cutoff As Date = DateAdd(DateInterval.Day, -8, Now)
        Dim filterSet As String = "Status = 9 AND CompletionDate > '" & cutoff.ToString & "'"
        FilterWorkOrders(filterSet)
    End Sub
    Private Sub dataWOAssets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataWOAssets.Click

    End Sub
    Private Sub dataVendors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataVendors.Click

    End Sub

    Private Sub bsWorkOrders_PositionChanged(sender As System.Object, e As System.EventArgs) Handles bsWorkOrders.PositionChanged
    End Sub

#Region "CUSTOM REPORTS"

    Private Sub rbDatesSummany_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbDatesSummany.ItemClick
        Dim reptName As String = "Dates Summaries Report"
        Dim DateT As String
        Dim Ordered As String

        ' The dialog's FullSql, order-by text and date-type text are read before Dispose, because
        ' they come from the dialog's own controls.
        With frmRptSummary
            .LoadandConnect(reptName, False)
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                Cursor = Cursors.WaitCursor

                ' When the command-line text equals the given value, the assembled SQL is shown in
                ' a message box before the report runs.
                If Command() = "WelriTia" Then
                    MsgBox(frmRptSummary.FullSql, MsgBoxStyle.OkOnly, "Development")
                End If

                Ordered = frmRptSummary.cboOrderBy.Text
                DateT = frmRptSummary.cboDateTypes.Text

                SSDatesSummary(frmRptSummary.FullSql, Ordered, DateT, "Dates Summary Report")

                Cursor = Cursors.Default
            End If

            .Dispose()
        End With
    End Sub
#End Region

#Region "DORROVIO"


    Private Sub txtPrimaryAsset_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPrimaryAsset.ButtonClick
        ' Any button click on this editor with a non-blank asset asks whether to remove the
        ' assignment; a blank field does nothing.
        If Trim(txtPrimaryAsset.Text) <> "" Then
            Dim assetName As String = txtPrimaryAsset.Text
            If MessageBox.Show("Do you want to remove the primary asset assignment?" & vbCrLf & vbCrLf & assetName, "Remove Asset", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                txtPrimaryAsset.Text = ""
                Dim recView As DataRowView = bsWorkOrders.Current
                ' The asset link is cleared in the current work-order row by setting AssetID to
                ' DBNull and AssetName to an empty string. It is saved to the database later, with
                ' the other pending changes.
                recView("AssetID") = DBNull.Value
                recView("AssetName") = ""
            End If
        End If
    End Sub

#End Region

    Private Sub rbFilterPMGroupOpen_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilterPMGroupOpen.ItemClick
        FilterPMGroup(False)
    End Sub

    Private Sub rbFilterPMGroupAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilterPMGroupAll.ItemClick
        FilterPMGroup(True)
    End Sub
    Private Sub FilterPMGroup(ByVal ShowAll As Boolean)
        frmPMGroups.LoadandConnect(True, True)
        frmPMGroups.ShowDialog()
        If frmPMGroups.DialogResult = Windows.Forms.DialogResult.OK Then
            ' The PM groups dialog returns the chosen group ID in its Tag.
            Dim selectedGroup As Integer = frmPMGroups.Tag
            Dim filterIt As String = "PMMember = True AND PMGroupID = " & selectedGroup.ToString
            ' With ShowAll False, group 4 gives "PMMember = True AND PMGroupID = 4 AND Status <
            ' 9", which leaves out completed work orders.
            If ShowAll = False Then filterIt &= " AND Status < 9"
            FilterWorkOrders(filterIt)
        End If
        frmPMGroups.Dispose()
    End Sub

    Private Sub rbDeleteDateRange_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbDeleteDateRange.ItemClick
        Dim ddvalue1 As String
        Dim dvalue2 As String
        Dim msg As String

        ' Deleting by date range needs admin, edit and delete rights; missing any one of them
        ' stops here.
        If Rt_Admin = False Then
            NotAllowed()
            Exit Sub
        End If

        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If

        If Rt_Delete = False Then
            NotAllowed()
            Exit Sub
        End If

        frmDateRange.LoadandConnect(True, 0, "Delete Date Range")
        If frmDateRange.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' dvalue2 holds the start date and ddvalue1 the end date. They are passed in that
            ' order as short date text.
            dvalue2 = FormatDateTime(frmDateRange.dateStart.EditValue, DateFormat.ShortDate)
            ddvalue1 = FormatDateTime(frmDateRange.dateEnd.EditValue, DateFormat.ShortDate)

            msg = "Do you really want to delete all records between " & FormatDateTime(dvalue2, DateFormat.ShortDate)
            msg = msg & " and " & FormatDateTime(ddvalue1, DateFormat.ShortDate) & "?"
            msg = msg & vbCrLf & vbCrLf & "NOTE: This action has no affect on asset history logs."
            ' Button2 makes No the default button, so pressing Enter by mistake does not delete
            ' anything.
            If MessageBox.Show(msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                DelRange_WorkOrders(dvalue2, ddvalue1)
                ' The data is refreshed after the bulk delete so that deleted work orders
                ' disappear from the bound views.
                RefreshData()
            End If
        End If
    End Sub

End Class
