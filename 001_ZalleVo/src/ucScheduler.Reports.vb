' Builds the work-order completion flow, report menu handlers and downtime fields for the
' scheduler control. CompleteWorkOrder runs the whole completion: it asks whether to save first,
' prefills the completion dialog from the current row, then writes the results into both the form
' controls and the bound row before SaveAll. Most report handlers share one pattern: open a
' criteria dialog, read its FullSql, GroupBy or Tag when it returns OK, run the report under a
' wait cursor, and dispose the dialog so the next use starts with a new form. The other reports
' build their SQL here from status codes, where 9 is treated as completed.
Imports Stubs.OleDb
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.Services
Imports DevExpress.Utils.Menu

Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    '----- WorkOrders variables ------
    '=========================================================

    Public Sub CompleteWorkOrder()
        ' Errors jump to gotError, which shows the message and resumes at the statement after the
        ' failing one, so the rest of the completion still runs after an error.
        On Error GoTo gotError

        Dim ans As Integer
        Dim msg As String

        msg = "Do want to save any changes before proceeding?" & vbCrLf & vbCrLf
        msg = msg & "WARNING: If the status was changed, the work order could be removed from the current filter."
        ' Yes saves pending edits first, No continues without saving, and Cancel abandons the
        ' completion. The DialogResult values match vbYes and vbCancel numerically.
        ans = MessageBox.Show(msg, "Complete Work Orders", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If ans = vbYes Then
            SaveAll()
        ElseIf ans = vbCancel Then
            Exit Sub
        End If

        Dim dv As DataRowView = bsWorkOrders.Current
        Dim AssetID As Integer = -1
        ' The task ID is kept for the final message, and the UniqueID for the filter that can
        ' bring the record back into view afterwards.
        Dim s As String = CStr(dv.Item("TaskID"))
        Dim uid As String = dv.Item("UniqueID").ToString

        ' AssetID stays -1 when the work order has no asset.
        If IsDBNull(dv.Item("AssetID")) = False Then
            AssetID = CInt(dv.Item("AssetID"))
        End If

        Dim dateDone As String = ""

        ' With no linked assets there is nothing to write to history or meter, so both options are
        ' cleared and locked; with fewer than two, the all-assets choice would mean nothing and is
        ' hidden.
        If bsWOAssets.Count < 1 Then
            frmWOComplete.ckSavetoHistory.Checked = False
            frmWOComplete.ckSavetoHistory.Enabled = False
            frmWOComplete.ckUpdateMeter.Checked = False
            frmWOComplete.ckUpdateMeter.Enabled = False
        End If
        If bsWOAssets.Count < 2 Then frmWOComplete.ckAllAssets.Visible = False

        Dim from_Screen As String, to_Screen As String, WoNum As String
        With frmWOComplete
            .LoadandConnect(Task_ID, AssetID)
            .txtDelays.Text = txtDelays.Text
            .txtCompletedBy.Text = txtCompletedBy.Text
        End With

        ' The dialog is prefilled from the date control only when the row already has a completion
        ' date; otherwise it keeps its own default.
        If IsDBNull(dv.Item("CompletionDate")) = False Then
            frmWOComplete.dateDone.EditValue = dateCompleted.EditValue
        End If

        ' In the OK branch, each value is written to both the visible control and the bound row so
        ' they agree when the row is saved.
        If frmWOComplete.ShowDialog() = DialogResult.OK Then
            txtDelays.Text = frmWOComplete.txtDelays.Text
            dv.Item("Delays") = frmWOComplete.txtDelays.Text
            dateCompleted.EditValue = frmWOComplete.dateDone.EditValue
            dv.Item("CompletionDate") = frmWOComplete.dateDone.EditValue
            dateDone = frmWOComplete.dateDone.EditValue.ToString

            If frmWOComplete.ckUpdateMeter.Checked = True Then
                ' The meter button's handler runs first, and its value is then read back through
                ' GetCurrentMeter into the row.
                btnGetMeter.PerformClick()
                dv.Item("MeterValue") = GetCurrentMeter()
            End If
            If frmWOComplete.ckUpdateCosts.Checked = True Then
                CalculateWOCosts()
                btnCalculateCosts.PerformClick()
            End If
            If Trim(frmWOComplete.txtCompletedBy.Text) <> "" Then
                ' Only the first 40 characters are kept. A 45-character name is cut to 40, in both
                ' the row and the text box.
                dv.Item("CompletedBy") = Mid(frmWOComplete.txtCompletedBy.Text, 1, 40)
                txtCompletedBy.Text = Mid(frmWOComplete.txtCompletedBy.Text, 1, 40)
            End If
            If frmWOComplete.ckPercentage.Checked = True Then
                dv.Item("PercentDone") = 100
                SpinPercentage.Value = 100
            End If

            ' Setting these combos also fires their change handlers below, which recompute this
            ' control's downtime tag.
            cboActMinutes.EditValue = frmWOComplete.cboActMinutes.EditValue
            cboActHours.EditValue = frmWOComplete.cboActHours.EditValue
            dv.Item("ActualDownTime") = Val(frmWOComplete.cboActMinutes.Tag)
            ' Pending edits are committed to the row before the history save and status change
            ' read from it.
            bsWorkOrders.EndEdit()

            ' The two flags go to SaveToHistory either both True (all assets) or both False
            ' (current asset only). The row is then flagged as having history.
            If frmWOComplete.ckSavetoHistory.Checked = True Then
                If frmWOComplete.ckAllAssets.Checked = True Then
                    SaveToHistory(Task_ID, True, True, dateDone)
                Else
                    SaveToHistory(Task_ID, False, False, dateDone)
                End If
                dv.Item("History") = True
            End If

            If frmWOComplete.ckUpdateStatus.Checked = True Then
                ' Status 9 is the completed status. The combo and the row are set together, and a
                ' log line records the change with host and user name.
                cboStatus.SelectedIndex = 9
                dv.Item("Status") = 9
                from_Screen = "???"
                to_Screen = ", PC: " & System.Net.Dns.GetHostName & ", User: " & System.Environment.UserName
                WoNum = "COMPLETION WIZARD: Status Change for " & Trim(CStr(dv.Item("TaskID"))) & " to '" & WOStatus(9) & to_Screen
                AppendLogFile(WoNum, "")
            End If

            msg = s & " has been marked as completed and changes were saved. There is a good chance it was moved out of the current filter/sort."
            msg = msg & vbCrLf & vbCrLf & "Would like to view/edit the completed work order?"
            ' All row changes are saved at once here. Because a completed status can drop the
            ' record from the active filter, the user can narrow the list to its UniqueID, e.g.
            ' "UniqueID = '123'", to keep viewing it.
            SaveAll()
            If MessageBox.Show(msg, "Complete Work Order", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = DialogResult.Yes Then
                bsWorkOrders.Filter = "UniqueID = '" & uid & "'"
            End If

        End If
        ' Disposing the dialog means the next completion starts with a new form rather than the
        ' checkboxes left by this run.
        frmWOComplete.Dispose()

        Exit Sub
gotError:
        Dim msg2 As String
        msg2 = Err.Description
        ' Errors whose text mentions DeleteCommand are not shown. All other errors are displayed.
        If InStr(msg2, "DeleteCommand") < 1 Then
            MessageBox.Show(msg2, "CompleteWorkOrder-Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Resume Next
    End Sub


    Private Sub btnCompleted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompleted.Click
        CompleteWorkOrder()
    End Sub

    Private Sub rbInstructionSafety_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbInstructionSafety.ItemClick
        ' Every instruction editor needs edit rights. The number picks the kind: 1 for PM, 2 for
        ' safety, 3 for comments.
        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        AddEditInstructions(2)
        Cursor = Cursors.Default
    End Sub

    Private Sub rbPMInstructions_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPMInstructions.ItemClick
        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        AddEditInstructions(1)
        Cursor = Cursors.Default
    End Sub

    Private Sub rbCommentsInstructions_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbCommentsInstructions.ItemClick
        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        AddEditInstructions(3)
        Cursor = Cursors.Default
    End Sub

    Private Sub rbFilterWizard_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilterWizard.ItemClick
        With frmRptSummary
            .LoadandConnect("Work Orders Filter Wizard", False)
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                Try
                    ' The wizard's filter expression goes straight onto the binding source. An
                    ' invalid expression throws, and the message shows the expression itself.
                    ' Either way the current record display is refreshed.
                    bsWorkOrders.Filter = .FilterSql
                    ShowCurrentRecord()
                Catch ex As Exception
                    MessageBox.Show(ex.Message & vbCrLf & vbCrLf & .FilterSql, "Filter Wizard Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ShowCurrentRecord()
                End Try
            End If
            .Dispose()
        End With
    End Sub

    Private Sub rbRptMainSummary_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptMainSummary.ItemClick
        With frmRptSummary
            .LoadandConnect("Main Summary Report", True)
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                Cursor = Cursors.WaitCursor
                ' When the program is started with the command line "XYDeveloper", the generated
                ' SQL is shown before the report runs.
                If Command() = "XYDeveloper" Then MsgBox(.FullSql, , "Development")
                rptMainWOSummary(.FullSql, "Work Orders Summary", .ckInstructions.Checked, .ckDelays.Checked)
                Cursor = Cursors.Default
            End If
            .Dispose()
        End With
    End Sub

    Private Sub rbWOCostsWizard_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbWOCostsWizard.ItemClick
        With frmRptSummary
            .LoadandConnect("Work Orders Costs Report", False)
            ' Cost reports pass both the SQL and the grouping chosen in the dialog.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Cursor = Cursors.WaitCursor
                rptWOCosts(.FullSql, .GroupBy, "Work Orders Costs Report")
                Cursor = Cursors.Default
            End If
            frmCharts.Dispose()
            .Dispose()
        End With
    End Sub

    Private Sub cboActHours_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboActHours.EditValueChanged
        SaveActDownTime()
    End Sub
    ''' <summary>
    ''' Val turns blank or partly numeric text into a number (an empty box gives 0), so the result
    ''' is always an integer stored in the minutes combo's Tag. Hours recompute on any edit, while
    ''' minutes recompute only when the selected index changes.
    ''' </summary>
    Private Sub SaveActDownTime()
        'help me save in minutes
        cboActMinutes.Tag = TimeToInteger(CInt(Val(cboActHours.Text)), CInt(Val(cboActMinutes.Text)))
    End Sub
    Private Sub cboActMinutes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboActMinutes.SelectedIndexChanged
        SaveActDownTime()
    End Sub

    Private Sub cboEstTimeHours_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEstTimeHours.EditValueChanged
        SaveEstDownTime()
    End Sub
    ''' <summary>
    ''' Works the same way as SaveActDownTime, but for the estimated time fields, with the result
    ''' held in cboEstTimeMinutes.Tag.
    ''' </summary>
    Private Sub SaveEstDownTime()
        'help me save in minutes
        cboEstTimeMinutes.Tag = TimeToInteger(CInt(Val(cboEstTimeHours.Text)), CInt(Val(cboEstTimeMinutes.Text)))
    End Sub

    Private Sub cboEstTimeMinutes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEstTimeMinutes.SelectedIndexChanged
        SaveEstDownTime()
    End Sub

    Private Sub rbRptDowntime_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptDowntime.ItemClick
        With frmRptSummary
            .LoadandConnect("Down Time Report", False)
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                Cursor = Cursors.WaitCursor
                rptWODownTime(.FullSql, .GroupBy, "Down Time Report")
                Cursor = Cursors.Default
            End If
            .Dispose()
        End With
    End Sub

    Private Sub rbWorkLabor_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbWorkLabor.ItemClick
        WorkOrderLabor()
    End Sub

    Private Sub WorkOrderLabor()
        ' Nothing happens on an empty list. Otherwise the labor dialog opens for the current row's
        ' UniqueID.
        If bsWorkOrders.Count < 1 Then Exit Sub
        Dim dv As DataRowView = bsWorkOrders.Current
        frmWOLabor.LoadandConnect(CInt(dv.Item("UniqueID")), False)
        frmWOLabor.ShowDialog()
        frmWOLabor.Dispose()
    End Sub

    Private Sub rbRptWODetails_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptWODetails.ItemClick
        Cursor = Cursors.WaitCursor
        ' The details report is built by a new printer object for the current row, using both the
        ' main and work connections.
        If bsWorkOrders.Count > 0 Then
            Dim dv As DataRowView = bsWorkOrders.Current
            Dim printWO As New smcPrintWO.printWO

            printWO.rptWODetails(CInt(dv.Item("UniqueID")), connMain, connWork)
            printWO = Nothing
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub rbRptWOEstimatedCosts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptWOEstimatedCosts.ItemClick
        Cursor = Cursors.WaitCursor
        Dim printWO As New smcPrintWO.printWO
        ' Estimated-cost and inventory reports use Task_ID rather than the current row.
        printWO.rptWOEstimatedCosts(Task_ID)
        printWO = Nothing
        Cursor = Cursors.Default
    End Sub

    Private Sub rbRptWOInventory_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptWOInventory.ItemClick
        Cursor = Cursors.WaitCursor
        WOInventoryReport(Task_ID)
        Cursor = Cursors.Default
    End Sub

    Private Sub rbRptDoneAnalysis_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptDoneAnalysis.ItemClick
        Dim dateStart As Date, dateEnd As Date, Sql As String
        With frmDateRange
            .LoadandConnect(False, 0, "Work Orders Analysis")
            .ShowDialog()
        End With
        ' Choosing all dates ignores the range. Otherwise the dates are written in invariant
        ' MM/dd/yyyy inside # delimiters as date literals, so regional settings cannot reorder day
        ' and month. A row qualifies when it starts on or after the first date and ends on or
        ' before the last date.
        If frmDateRange.ckUseAllDates.Checked = True Then
            Sql = "SELECT * FROM WorkOrders ORDER BY StartDate"
        ElseIf frmDateRange.DialogResult = Windows.Forms.DialogResult.OK Then
            dateStart = CDate(frmDateRange.dateStart.EditValue).Date
            dateEnd = CDate(frmDateRange.dateEnd.EditValue).Date
            Sql = "SELECT * FROM WorkOrders WHERE StartDate >= #" & dateStart.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# "
            Sql = Sql & "AND EndDate <= #" & dateEnd.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "# ORDER BY StartDate"
        End If
        ' The report runs only when the dialog closed with OK.
        If frmDateRange.DialogResult = Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            RptCompletionAnalysis(Sql, "Work Order Completion Analysis")
        End If
        Cursor = Cursors.Default
        frmDateRange.Dispose()
    End Sub

    Private Sub rbRptRepairCodes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptRepairCodes.ItemClick
        ' The codes dialog returns its criteria in Tag, which is passed to CodesRpt when it closes
        ' with OK.
        If frmCodesReport.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CodesRpt(CStr(frmCodesReport.Tag), "Repair Codes Report")
        End If
        frmCodesReport.Dispose()
    End Sub


    Private Sub rbRptEquipmentSummary_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptEquipmentSummary.ItemClick
        With frmRptSummary
            .LoadandConnect("Equipment Summary Report", False)
            .ShowDialog()
            If .DialogResult = Windows.Forms.DialogResult.OK Then
                Cursor = Cursors.WaitCursor
                rptAssetSummary(.FullSql, "Equipment Summary Report")
                Cursor = Cursors.Default
            End If
            .Dispose()
        End With
    End Sub

    Private Sub rbRptCompletionSummary_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptCompletionSummary.ItemClick
        With frmRptSummary
            .LoadandConnect("Completion Summary Report", False)
            .cboStatus.SelectedIndex = 2        'completed
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Cursor = Cursors.WaitCursor
                rptWOCompletionSummary(.FullSql, "Work Orders Completion Summary Report")
                Cursor = Cursors.Default
            End If
            .Dispose()
        End With
    End Sub

    Private Sub rbRptOpenByMechanic_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptOpenByMechanic.ItemClick
        Dim lookups As New smcLookups.clsLookups, Sql As String, Title As String, mName As String
        Dim recUID As Integer
        ' A work order counts as the employee's if they are in any of the three assignment slots.
        ' For employee 17 the clause is "(Assign1 = 17 OR Assign2 = 17 OR Assign3 = 17) AND Status
        ' <> 9".
        If lookups.ShowEmployees(MainConnect(), True, True, "") = vbOK Then
            Cursor = Cursors.WaitCursor
            recUID = lookups.recUID
            mName = lookups.recName
            Dim statusCompleted As Integer = 9
            Sql = "SELECT * FROM WorkOrders WHERE (Assign1 = " & recUID.ToString & " OR Assign2 = " & recUID.ToString & " OR Assign3 = " & recUID.ToString & ")"
            Sql = Sql & " AND Status <> " & statusCompleted.ToString
            Sql = Sql & " ORDER BY StartDate"
            Title = "Open Work Orders for" & vbNewLine & UCase(mName)
            rptMainWOSummary(Sql, Title, False, False)
        End If
        lookups = Nothing
        Cursor = Cursors.Default
    End Sub

    Private Sub rbRptClosedByMechanic_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptClosedByMechanic.ItemClick
        With frmRptProjections
            .LoadAndConnect("Closed by Mechanic Report", False, True, False, True)
        End With
        If frmRptProjections.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Sql As String, MechanicName As String, Title As String
            Cursor = Cursors.WaitCursor
            ' The dialog's Tag supplies the leading SELECT and WHERE text. Since "AND" is appended
            ' with no space before it, the Tag text must end in a space and in a condition that
            ' AND can follow.
            Sql = frmRptProjections.Tag & "AND Status = 9 ORDER BY CompletionDate"
            If Command() = "XYDeveloper" Then MsgBox(Sql)
            MechanicName = frmRptProjections.txtMechanic.Text
            Title = "Closed Work Orders for" & vbNewLine & UCase(MechanicName)
            rptMainWOSummary(Sql, Title, False, False)
        End If
        Cursor = Cursors.Default
        frmRptProjections.Dispose()

    End Sub

    Private Sub rbRptPastDue_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptPastDue.ItemClick
        ' Past due means the end date is before today and the status is still below the completed
        ' value 9.
        Dim tDate As String = Now.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Dim Sql As String = "SELECT * FROM WorkOrders WHERE EndDate < #" & tDate & "# AND Status < 9 ORDER BY EndDate"
        Cursor = Cursors.WaitCursor
        rptMainWOSummary(Sql, "Past Due Work Orders", False, False)
        Cursor = Cursors.Default
    End Sub

    Private Sub rbRptWorkRequest_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptWorkRequest.ItemClick
        Dim tDate As String = Format(Now, "MM/dd/yyyy")
        ' Work requests are rows whose status is below 1, listed oldest first.
        Dim Sql As String = "SELECT * FROM WorkOrders WHERE Status < 1 ORDER BY DateCreated"
        Cursor = Cursors.WaitCursor
        rptMainWOSummary(Sql, "Work Requests Report", False, False)
        Cursor = Cursors.Default
    End Sub

    Private Sub rbOpenByAsset_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbOpenByAsset.ItemClick
        Dim lookups As New smcLookups.clsLookups, Sql As String, aName As String
        Dim recUID As Integer
        If lookups.ShowAssets(MainConnect(), True, True, "") = vbOK Then
            recUID = lookups.recUID
            aName = lookups.recDescription
            ' Open orders for the selected asset are those with any status below 9, titled with
            ' the asset's trimmed description.
            Sql = "SELECT * FROM WorkOrders WHERE AssetID = " & recUID.ToString & " AND Status < 9"
            Sql = Sql & " ORDER BY StartDate"
            Cursor = Cursors.WaitCursor
            rptMainWOSummary(Sql, "Open Work Orders for " & Trim(aName), False, False)
            Cursor = Cursors.Default
        End If
        lookups = Nothing
    End Sub

    Private Sub rbRptProjectManHours_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptProjectManHours.ItemClick
        With frmRptProjections
            ' The projected and actual reports share the dialog and rptManHours. They differ in
            ' the first LoadAndConnect flag and in the final rptManHours argument, which is True
            ' only for actual hours.
            .LoadAndConnect("Projected Man Hours Report", True, False, False, False)
        End With
        If frmRptProjections.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            rptManHours(CStr(frmRptProjections.Tag), "Projected Man Hours Report", False)
            Cursor = Cursors.Default
        End If
        frmRptProjections.Dispose()
    End Sub

    Private Sub rbRptActualManHours_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptActualManHours.ItemClick
        With frmRptProjections
            .LoadAndConnect("Actual Man Hours Report", False, False, False, False)
        End With
        If frmRptProjections.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            rptManHours(CStr(frmRptProjections.Tag), "Actual Man Hours Used Report", True)
            Cursor = Cursors.Default
        End If
        frmRptProjections.Dispose()
    End Sub

    Private Sub rbRptOpenProjectedCosts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptOpenProjectedCosts.ItemClick
        With frmRptSummary
            .LoadandConnect("Work Orders Projected Costs Report", False)
        End With
        ' Projected costs come from the same summary dialog's SQL and grouping as the costs
        ' report.
        If frmRptSummary.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Group As String, Sql As String
            Cursor = Cursors.WaitCursor
            Sql = frmRptSummary.FullSql
            Group = frmRptSummary.GroupBy
            rptWOProjectedCosts(Sql, Group, "Work Orders Projected Costs Report")
            Cursor = Cursors.Default
        End If
        frmCharts.Dispose()
        frmRptSummary.Dispose()

    End Sub

End Class
