' Handles the scheduler control's ribbon commands, tab changes, status picker and Task ID button,
' plus a bulk delete of work orders in a date range. Most handlers act on the work order row that
' bsWorkOrders currently points to, edit its columns, and then persist through SaveAll or reload
' through RefreshData. Report and batch commands open a shared form instance, act only when it
' returns OK, and dispose it afterwards. Changing tabs saves pending edits before the page
' switches and rebinds once it has switched.
Imports System.IO
Imports Stubs.OleDb
Imports System.IO.IsolatedStorage
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data
Imports DevExpress.XtraBars
Imports smcModules.modStartup
Imports smcLookups
Imports smcDocs
Imports DevExpress.XtraEditors
Imports System.Net

Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Deletes every work order whose StartDate lies between SDate and EDate, both ends included,
    ''' and whose Status is above 8. It returns True only after the delete loop has run. If the
    ''' reader cannot be opened, or no rows match, it shows a message and leaves with the default
    ''' False.
    ''' </summary>
    Private Function DelRange_WorkOrders(ByVal SDate As Date, ByVal EDate As Date) As Boolean
        Dim adp As OleDbDataAdapter
        Dim cnt As OleDbConnection
        Dim da As OleDbDataReader
        Dim DelSQL As String
        Dim success As Boolean = False
        Dim SDTX As Date = SDate
        Dim EDTX As Date = EDate
        Dim x As Integer
        Dim ToConnect As String = WOConnect()

        DelSQL = "SELECT * FROM WorkOrders WHERE StartDate >= ? AND StartDate <= ? AND Status > 8 ORDER BY StartDate"
        adp = New OleDbDataAdapter(DelSQL, ToConnect)
        cnt = New OleDbConnection(ToConnect)
        Dim msg As String
        Try
            ' /* Open the connection to the database
            cnt.Open()
            ' OleDb binds the ? placeholders by position, not by name, so the start date must be
            ' added before the end date.
            Dim dr As New OleDbCommand(DelSQL, cnt)
            dr.Parameters.Add("@SDate", OleDbType.Date).Value = SDTX
            dr.Parameters.Add("@EDate", OleDbType.Date).Value = EDTX
            da = dr.ExecuteReader
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & DelSQL, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cnt.Close()
            Exit Function
        End Try
        ' Returning here with nothing deleted skips the refresh and the count message.
        If da.HasRows = False Then
            MessageBox.Show("There were no work orders found in the date range specified. Action aborted.", "Delete Date Range", MessageBoxButtons.OK, MessageBoxIcon.Information)
            da.Close()
            cnt.Close()
            Exit Function
        End If
        ' /* Cycle each record in the dataset and removed it.
        x = 0
        Cursor = Cursors.WaitCursor
        Try
            ' Each matching UniqueID goes through oleDeleteWorkOrder and then through a generic
            ' delete on the WorkOrders table. x counts the rows read, so the final message reports
            ' how many IDs were processed.
            Do While da.Read
                x = x + 1
                oleDeleteWorkOrder(CInt(da.Item("UniqueID")))
                oleDeleteRecs(WOConnect, "WorkOrders", "UniqueID", da.Item("UniqueID"))
            Loop
        Finally
            Cursor = Cursors.Default
            da.Close()
            cnt.Close()
        End Try
        ' /* Display the results of how many work orders were purged.
        RefreshData()
        msg = x.ToString & " work orders were removed from the database." & vbCrLf & vbCrLf & "A compact and repair operation will help to regain database space."
        MessageBox.Show(msg, "Delete Range", MessageBoxButtons.OK, MessageBoxIcon.Information)
        success = True
        Return success
    End Function

    ''' <summary>
    ''' On the first tab, scrolls the lookup grid to the current work order's TaskID. LocateByValue
    ''' searches from the given handle and returns Integer.MinValue when nothing more matches. With
    ''' matches at handles 3 and 7, the loop searches from 0 and finds 3, searches from 4 and finds
    ''' 7, then searches from 8 and stops.
    ''' </summary>
    Private Sub TabControl_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabControl.MouseClick
        ' /* Keep us on the same row as we exit out.
        If TabControl.SelectedTabPageIndex = 0 Then
            Dim row As DataRowView
            Dim gTaskID As String
            Dim gView As GridView
            Dim LookupRowHandle As Integer
            row = bsWorkOrders.Current
            ' This assumes bsWorkOrders has a current row. With an empty binding source, row would
            ' be Nothing.
            gTaskID = row("TaskID").ToString
            gView = gridLookup.MainView
            LookupRowHandle = -1
            Do
                LookupRowHandle = gView.LocateByValue(LookupRowHandle + 1, gView.Columns("TaskID"), gTaskID)
                gView.MakeRowVisible(LookupRowHandle, False)
            Loop Until LookupRowHandle = Integer.MinValue
        End If
    End Sub

    Private Sub TabControl_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles TabControl.SelectedPageChanged
        ' Passing True signals that the schema may have changed, so bound controls re-read their
        ' column metadata as well as their values.
        bsWorkOrders.ResetBindings(True)
        bsWorkOrders.ResumeBinding()
    End Sub

    Private Sub rbGenerateNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbGenerateNew.ItemClick
        Dim EndGen As Date
        Cursor = Cursors.WaitCursor
        ' Tasks are generated up to setDaysInAdvance days ahead of the current date and time. For
        ' example, a value of 30 covers the next 30 days.
        EndGen = DateAdd(DateInterval.Day, setDaysInAdvance, Now)
        ' GenErrors is cleared first, so any text it holds after GenerateNewTasks was added during
        ' this run.
        GenErrors = ""  ' /* Clear errors list
        GenerateNewTasks(EndGen)
        If Trim(GenErrors) <> "" Then
            ' The wait cursor is dropped before the report editor opens so the user can work in
            ' it.
            Cursor = Cursors.Default
            Dim errs As String = "WORK ORDER REGENERATION ISSUES" & vbCrLf & vbCrLf & Trim(GenErrors)
            Dim doc As New clsDocs
            doc.ShowTextEditor(errs, "Work Order Generation Report", "")
        End If
        RefreshData()
        Cursor = Cursors.Default
    End Sub

    Private Sub rbOpenRelatedWO_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbOpenRelatedWO.ItemClick
        ' /*
        ' /*    Opens a form with past, present and future work orders for the subject.
        ' /*
        Dim Subject As String
        Dim row As DataRowView
        row = bsWorkOrders.Current
        ' /* Capture the Subject to search for related WOs.
        Subject = row("Subject")
        ' Showing the dialog modally and then refreshing makes edits made to related work orders
        ' appear in this grid. Disposing the default instance means the next use gets a new form.
        With frmWOBatch
            .LoadSingleSubject(Subject)
            .ShowDialog()
            .Dispose()
        End With
        RefreshData()
    End Sub

    Private Sub rbPrintPMIns_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintPMIns.ItemClick
        ' The three print commands differ only in the code they pass to RptPrintInstructions.
        RptPrintInstructions(1)
    End Sub

    Private Sub rbPrintSafeIns_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintSafeIns.ItemClick
        RptPrintInstructions(2)
    End Sub

    Private Sub rbPrintWorkIns_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintWorkIns.ItemClick
        RptPrintInstructions(10)
    End Sub

    Private Sub ShowAbout()
        Dim title As String = "Planned Maintenance Scheduler"
        Dim appPath As String = modGeneralFunctions.AppPath() & "\ZalleVo.exe"
        ' The executable's last write time is shown as the build time. File.GetLastWriteTime does
        ' not throw for a missing file; it returns a fixed default time instead.
        Dim modDate As Date = File.GetLastWriteTime(appPath)
        Dim msg As String = "About Maintenance Coordinator ACC" & vbCrLf & vbCrLf
        msg = msg & "Current Module: " & title & vbCrLf & vbCrLf
        msg = msg & "Executable path: " & appPath & vbCrLf & vbCrLf
        msg = msg & "Last Build: " & FormatDateTime(modDate, vbGeneralDate)
        ' Both connection strings are shown in full, so the dialog reveals which databases this
        ' session is using.
        msg = msg & vbCrLf & vbCrLf & "Main Database:" & vbCrLf & connMain
        msg = msg & vbCrLf & vbCrLf & "Work Orders:" & vbCrLf & connWork
        MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub rbAbout_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbAbout.ItemClick
        ShowAbout()
    End Sub

    Private Sub rbRptManHoursCompare_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRptManHoursCompare.ItemClick
        Dim selDone As Boolean = False
        With frmRptProjections
            .LoadAndConnect("Man Hours Comparison Report", True, selDone, False, False)
            ' rptManHoursCompare gets its input from the dialog's Tag, so the report runs only
            ' when the dialog was closed with OK.
            If frmRptProjections.ShowDialog = Windows.Forms.DialogResult.OK Then
                Cursor = Cursors.WaitCursor
                rptManHoursCompare(CStr(frmRptProjections.Tag), "Man Hours Comparison Report")
                Cursor = Cursors.Default
            End If
        End With
        frmRptProjections.Dispose()
    End Sub

    Private Sub cboStatus_Closed(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles cboStatus.Closed
        Dim row As DataRowView
        Dim activity As String
        Dim pniUser As String
        Dim smcL As New smcLookups.clsLookups
        row = bsWorkOrders.Current
        ' The combo's SelectedIndex is stored directly as the status code. The order of the combo
        ' items must therefore match the codes used by WOStatus and by queries such as the Status
        ' > 8 filter.
        row("Status") = cboStatus.SelectedIndex
        pniUser = "???"
        pniUser = Trim(smcL.GetUserName(connMain, UserUID.ToString))
        ' The log entry records the task, the new status name, the machine name and the Windows
        ' account, so the change can be traced to a workstation.
        Dim compHost As String = ", PC: " & Dns.GetHostName & ", User: " & Environment.UserName
        activity = "SCHEDULER: Status Change for " & Trim(CStr(row("TaskID"))) & " to '" & WOStatus(cboStatus.SelectedIndex) & compHost
        AppendLogFile(activity, "")
    End Sub

    Private Sub cboStatus_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboStatus.MouseClick
    End Sub

    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Runs before the page switches, so pending edits to the current row are saved while the
    ''' current page's bindings are still active.
    ''' </summary>
    Private Sub TabControl_SelectedPageChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles TabControl.SelectedPageChanging
        bsWorkOrders.ResumeBinding()
        SaveAll()
    End Sub

    Private Sub rbAssetLocationReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbAssetLocationReport.ItemClick
        With frmRptSummary
            .LoadandConnect("Asset by Locations Summary Report", False)
            frmRptSummary.ShowDialog()
            If frmRptSummary.DialogResult = DialogResult.OK Then
                Cursor = Cursors.WaitCursor
                ' When the program is started with exactly "JQTester" as its command line, the
                ' generated SQL is shown before the report runs.
                If Command() = "JQTester" Then
                    MsgBox(frmRptSummary.FullSql)
                End If
                ssLocationSummary(frmRptSummary.FullSql, "Work Orders by Assets and Locations Summary Report")
                Cursor = Cursors.Default
            End If
        End With
        frmRptSummary.Dispose()
    End Sub

    Private Sub rbWOAutoIndex_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbWOAutoIndex.ItemClick
        Dim msg As String = "Do you want to try and set the 'WorkOrders' table's primary key?"
        ' Only Yes changes the table. No and Cancel both leave it as it is.
        Dim response As Integer = MessageBox.Show(msg, "Set Primary Key", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If response = DialogResult.Yes Then
            adSetAutoField(connWork, "WorkOrders", "UniqueID")
        End If
    End Sub

    ''' <summary>
    ''' Users without edit rights get the NotAllowed response. For others, only the editor's
    ''' Close-kind button acts, and only after a confirmation.
    ''' </summary>
    Private Sub txtTaskID_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTaskID.ButtonClick
        Dim msg As String
        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Close Then
            msg = "W A R N I N G" & vbCrLf
            msg = msg & "You are about to replace the existing Task ID with a new one! " & vbCrLf & vbCrLf & txtTaskID.Text
            msg = msg & vbCrLf & vbCrLf & "Are you sure you want to continue?"
            If MessageBox.Show(msg, "WARNING: New Task ID", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' A confirmed replacement only changes the text box. The new ID reaches the row
                ' through the editor's binding.
                txtTaskID.Text = NewTaskID(False)
            End If
        End If
    End Sub

    Private Sub rbAddToCurrent_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbAddToCurrent.ItemClick
        Dim row As DataRowView
        Dim msg As String
        Dim ans As Integer
        row = bsWorkOrders.Current
        msg = "Click 'NO' to have the 'XX Criteria' to be added and used for the NEXT METER when completed (DEFAULT). " & vbCrLf & vbCrLf
        msg = msg & "Click 'YES' to have the 'XX Criteria' be added to the Asset's Current Meter value and used for the NEXT METER value when completed." & vbCrLf & vbCrLf
        ' Cancel leaves the row unchanged and skips the save. Any answer other than Yes or Cancel
        ' is treated as No, which is the default behaviour of storing False.
        ans = MessageBox.Show(msg, "Next Meter Value", MessageBoxButtons.YesNoCancel)
        If ans = DialogResult.Cancel Then
            Exit Sub
        ElseIf ans = DialogResult.Yes Then
            row("MeterAddCurrent") = True
        Else    ' /* No button
            row("MeterAddCurrent") = False
        End If
        ' SaveAll persists the changed MeterAddCurrent flag immediately instead of waiting for a
        ' tab change.
        SaveAll()
    End Sub
End Class
