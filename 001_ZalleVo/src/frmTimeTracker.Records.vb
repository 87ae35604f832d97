' Manages time-tracking records that are bound through bsTimeTracker to the TimeTracker table in
' SyraTia, loaded by taTimeTracker.Fill and written back by taTimeTracker.Update. Lookup dialogs
' choose the employee, vendor, work order or project, either for the current record or for the
' report filters. The running clock is held in the form fields ClockRunning, ClockStartTime,
' ClockSavedTime and ClockRunTime, and copied into the row's ClockRunning, ClockStartTime and
' SavedTime columns. Times are stored as whole minutes: SaveChanges joins the hour and minute
' editors into EstTime and ActTime, and ShowAct_EstTimes splits them back out. Most record actions
' first check bsTimeTracker.Count, so they warn or do nothing when there is no current row.
#Region "Imports"
Imports Stubs.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.Utils
Imports smcWorkOrders.clsWorkOrders



#End Region


Partial Public Class frmTimeTracker
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declares"
   
    ''' <summary>
    ''' secCounter.Text is read as seconds and Fix turns it into whole minutes, so 150 becomes 2
    ''' minutes. Anything under 60, including text that Val reads as 0, shows the message and leaves
    ''' the clock state untouched.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        Dim secTimer As Integer = 0
        If Val(secCounter.Text) >= 60 Then
            secTimer = Fix(Val(secCounter.Text) / 60)
        Else
            Dim msg = "Elapsed time must be at least 1 minute in length to be applied."
            MessageBox.Show(msg, "Stop/Apply", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The clock fields are cleared before any prompt, so pressing Cancel later still stops the
        ' clock and resets the row's clock columns; only the ActTime change is skipped.
        ClockRunning = False
        ClockSavedTime = 0
        ' The default of No means a row with no recorded time takes the new minutes directly, with
        ' no question asked.
        Dim MBReply As Int16 = Windows.Forms.DialogResult.No
        If bsTimeTracker.Count > 0 Then
            Dim cntr As DataRowView
            cntr = bsTimeTracker.Current
            If cntr.Item("ActTime") > 0 Then
                Dim Msg As String = "Click 'Yes' if you want to add the current time with the time already recorded. " & vbNewLine & vbNewLine
                Msg = Msg & "A 'No' reply will replace the already recorded time with the new accumulated time."
                MBReply = MessageBox.Show(Msg, "Record Time", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            End If

            If MBReply = Windows.Forms.DialogResult.Yes Then
                ' Yes adds to what is already there: 30 recorded minutes plus 2 new minutes stores
                ' 32.
                Dim newTime As Integer = cntr.Item("ActTime") + secTimer
                cntr.Item("ActTime") = newTime
            ElseIf MBReply = Windows.Forms.DialogResult.No Then
                cntr.Item("ActTime") = secTimer
            Else
                'cancel pressed
            End If
            ' The hour and minute editors are refreshed from the new ActTime here, because
            ' SaveChanges later rebuilds ActTime from those editors and would otherwise overwrite
            ' it.
            ShowAct_EstTimes()
            cntr.Item("EndDateTime") = Now()
            cntr.Item("ClockRunTime") = 0

            ' These clock columns are set to DBNull, and bsTimeTracker_CurrentChanged checks them
            ' with IsDBNull before restoring a clock.
            cntr.Item("ClockStartTime") = DBNull.Value
            cntr.Item("StartDateTime") = DBNull.Value
            cntr.Item("SavedTime") = 0

            guageAccured.Text = "000:00:00"
            ClockStartTime = Nothing

            ClockRunTime = 0
            ' The completion prompt only appears for records not yet completed. The row column and
            ' the checkbox are set together so they agree; nothing is saved until SaveChanges
            ' runs.
            If Not ckCompleted.Checked Then
                Dim msg = "Do you want to mark this record as completed?"
                Dim reply As DialogResult = MessageBox.Show(msg, "Complete Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If reply = Windows.Forms.DialogResult.Yes Then
                    cntr.Item("Completed") = True
                    ckCompleted.Checked = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only on OK does the employee lookup write to the editor, with the name in Text and the
    ''' record UID in Tag. The row itself is not written here.
    ''' </summary>
    Private Sub btnMechanic_Click(sender As Object, e As EventArgs) Handles btnMechanic.Click
        If bsTimeTracker.Count > 0 Then
            Dim fLookup As New smcLookups.clsLookups
            If fLookup.ShowEmployees(WOData.MainConnect, True, False, "") = Windows.Forms.DialogResult.OK Then
                txtEmployee.Text = fLookup.recName
                txtEmployee.Tag = fLookup.recUID
            End If
            fLookup = Nothing
        Else
            MessageBox.Show("There is no current record. Action aborted.", "Time Tracker", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Works like the employee lookup, but takes the company name and UID from the vendor lookup.
    ''' </summary>
    Private Sub btnVendor_Click(sender As Object, e As EventArgs) Handles btnVendor.Click
        If bsTimeTracker.Count > 0 Then
            Dim fLook As New smcLookups.clsLookups
            If fLook.ShowVendors(WOData.MainConnect, True, False) = Windows.Forms.DialogResult.OK Then
                txtVendor.Text = fLook.recCompany
                txtVendor.Tag = fLook.recUID
            End If
            fLook = Nothing
        Else
            MessageBox.Show("There is no current record. Action aborted.", "Time Tracker", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
       
    End Sub

    ''' <summary>
    ''' On OK the work order lookup fills the task number, Tag and title editors, and it also writes
    ''' WOUid straight into the current row so the link is kept on the next save.
    ''' </summary>
    Private Sub btnSelectWO_Click(sender As Object, e As EventArgs) Handles btnSelectWO.Click
        If bsTimeTracker.Count > 0 Then
            Dim fWo As New smcWorkOrders.clsWorkOrders
            If fWo.ShowWOLookup(WOData.WOConnect, WOData.WOConnect) = Windows.Forms.DialogResult.OK Then
                Dim cntr As DataRowView = bsTimeTracker.Current
                txtTaskID.Text = fWo.WOTaskNo
                txtTaskID.Tag = fWo.WOCnt
                txtWOSubject.Text = fWo.WOTaskTitle

                cntr.Item("WOUid") = fWo.WOCnt

            End If
            fWo = Nothing
        Else
            MessageBox.Show("There is no current record. Action aborted.", "Time Tracker", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        
    End Sub

    ''' <summary>
    ''' The work order id is stored and both filter combos are reset to their first entry before
    ''' DoFilters runs. Because of On Error Resume Next, a failing step is skipped silently and the
    ''' report tab can still be hidden.
    ''' </summary>
    Public Sub LoadandConnect(ByVal woUID As String, Optional HideReport As Boolean = False)
        On Error Resume Next
        WOUniqueID = woUID
        cboFilterOptions.SelectedIndex = 0
        cboDatesFilter.SelectedIndex = 0
        DoFilters()
        If HideReport Then
            tabReport.PageVisible = False
        End If

    End Sub

    ''' <summary>
    ''' Hides the detail and lookup tabs along with the controls used for editing and saving, which
    ''' leaves only the report tab usable.
    ''' </summary>
    Public Sub ReportOnly()
        tabDetails.PageVisible = False
        tabLookup.PageVisible = False

        dataTracker.Visible = False
        btnSaveClose.Visible = False
        secCounter.Visible = False
    End Sub

    ''' <summary>
    ''' The ListChanged handler is attached before Fill, so NewRowCurrent also sees the changes that
    ''' the load makes. With On Error Resume Next, a Fill error is reported through Err, then
    ''' cleared, and loading carries on.
    ''' </summary>
    Private Sub frmTimeTracker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler bsTimeTracker.ListChanged, AddressOf NewRowCurrent
        On Error Resume Next

        cboFilterOptions.SelectedIndex = 0
        cboDatesFilter.SelectedIndex = 0
        Me.taTimeTracker.Fill(SyraTia.TimeTracker)
        If Err.Number <> 0 Then
            MessageBox.Show(Err.Description, "Time Tracker", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
        End If

        ' The entry combo and the report combo for projects are filled with the same arguments, so
        ' both offer the same list.
        FillWOQuickCombo(cboProjects, 1300, True)
        FillWOQuickCombo(rptProjects, 1300, True)

        ClockRunTime = 0

        ' With an empty table CurrentChanged never loads a clock state, so the clock is marked as
        ' not running here.
        If bsTimeTracker.Count < 1 Then
            ClockRunning = False
        End If
        ' Both report dates start at now, which means ValidateDates finds them equal.
        dateStart.EditValue = Now
        dateEnd.EditValue = Now
    End Sub

    ''' <summary>
    ''' The project picked in the quick lookup goes into cboProjects only; the row is not written
    ''' here.
    ''' </summary>
    Private Sub btnSelectProject_Click(sender As Object, e As EventArgs) Handles btnSelectProject.Click
        If bsTimeTracker.Count > 0 Then
            Dim frmLook As New smcWorkOrders.clsWorkOrders
            If frmLook.ShowQuick(WOData.WOConnect, smcWorkOrders.clsWorkOrders.QwkTypes.Projs, "Projects", False, False) = Windows.Forms.DialogResult.OK Then
                cboProjects.Text = frmLook.qwkText
            End If
            frmLook = Nothing
        Else
            MessageBox.Show("There is no current record. Action aborted.", "Time Tracker", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        
    End Sub

    ''' <summary>
    ''' Builds the description as "TaskID-Subject" and keeps at most 100 characters, so 1042 and
    ''' "Pump repair" give "1042-Pump repair". An ID alone leaves a trailing dash, a subject alone
    ''' has no dash, and when both are empty the description is cleared.
    ''' </summary>
    Private Sub btnUseWO_Click(sender As Object, e As EventArgs) Handles btnUseWO.Click
        Dim retStr As String = ""
        If bsTimeTracker.Count > 0 Then
            If Trim(txtTaskID.Text) <> "" Then
                retStr = Trim(txtTaskID.Text) + "-"
            End If

            If Trim(txtWOSubject.Text) <> "" Then
                retStr = retStr & Trim(txtWOSubject.Text)
            End If
            txtDescription.Text = Mid(retStr, 1, 100)
        Else
            MessageBox.Show("There is no current record. Action aborted.", "Time Tracker", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        
    End Sub


    ''' <summary>
    ''' Clearing the editor takes a confirmation and resets both Text and Tag; the row is not
    ''' written here.
    ''' </summary>
    Private Sub txtEmployee_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtEmployee.ButtonClick
        If bsTimeTracker.Count > 0 Then
            Dim msg = "Do you want to clear the current assignment?"
            Dim reply As DialogResult = MessageBox.Show(msg, "Clear Assignment", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If reply = Windows.Forms.DialogResult.Yes Then
                txtEmployee.Text = ""
                txtEmployee.Tag = Nothing
            End If
        End If
        
    End Sub

    Private Sub txtVendor_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtVendor.ButtonClick
        If bsTimeTracker.Count > 0 Then
            Dim msg = "Do you want to clear the current assignment?"
            Dim reply As DialogResult = MessageBox.Show(msg, "Clear Assignment", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If reply = Windows.Forms.DialogResult.Yes Then
                txtVendor.Text = ""
                txtVendor.Tag = Nothing
            End If
        End If
       
    End Sub

    ''' <summary>
    ''' Clearing the task also blanks the work order subject, so the two editors cannot show
    ''' different orders.
    ''' </summary>
    Private Sub txtTaskID_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtTaskID.ButtonClick
        If bsTimeTracker.Count > 0 Then
            Dim msg = "Do you want to clear the current assignment?"
            Dim reply As DialogResult = MessageBox.Show(msg, "Clear Assignment", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If reply = Windows.Forms.DialogResult.Yes Then
                txtTaskID.Text = ""
                txtTaskID.Tag = Nothing
                txtWOSubject.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides the form rather than closing it, so the caller can still read DialogResult and the
    ''' form's data afterwards.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

#Region "Reports"
    ''' <summary>
    ''' Picking one employee for the report unchecks "all employees"; the clear button further down
    ''' checks it again and empties Text and Tag.
    ''' </summary>
    Private Sub btnRptEmployee_Click(sender As Object, e As EventArgs) Handles btnRptEmployee.Click
        Dim fLookup As New smcLookups.clsLookups
        If fLookup.ShowEmployees(WOData.MainConnect, True, False, "") = Windows.Forms.DialogResult.OK Then
            rptEmployee.Text = fLookup.recName
            rptEmployee.Tag = fLookup.recUID
            ckAllEmployees.Checked = False
        End If
        fLookup = Nothing
    End Sub

    Private Sub rptEmployee_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles rptEmployee.ButtonClick
        rptEmployee.Text = ""
        rptEmployee.Tag = ""
        ckAllEmployees.Checked = True
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the employee filter, but for vendors and ckAllVendors.
    ''' </summary>
    Private Sub btnRptVendor_Click(sender As Object, e As EventArgs) Handles btnRptVendor.Click
        Dim fLook As New smcLookups.clsLookups
        If fLook.ShowVendors(WOData.MainConnect, True, False) = Windows.Forms.DialogResult.OK Then
            rptVendor.Text = fLook.recCompany
            rptVendor.Tag = fLook.recUID
            ckAllVendors.Checked = False
        End If
        fLook = Nothing
    End Sub

    Private Sub rptVendor_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles rptVendor.ButtonClick
        rptVendor.Text = ""
        rptVendor.Tag = ""
        ckAllVendors.Checked = True
    End Sub

    ''' <summary>
    ''' The chosen project text goes into the report combo and "all projects" is unchecked. No Tag
    ''' is kept for projects.
    ''' </summary>
    Private Sub btnRptProjects_Click(sender As Object, e As EventArgs) Handles btnRptProjects.Click
        Dim fLook As New smcWorkOrders.clsWorkOrders
        If fLook.ShowQuick(WOData.WOConnect, smcWorkOrders.clsWorkOrders.QwkTypes.Projs, "Projects", False, False) = Windows.Forms.DialogResult.OK Then
            rptProjects.Text = fLook.qwkText
            ckAllProjects.Checked = False
        End If
        fLook = Nothing
    End Sub

    ''' <summary>
    ''' Sets the work order filter number, UID (in Tag) and title display, and unchecks "all work
    ''' orders".
    ''' </summary>
    Private Sub btnRptWorkOrder_Click(sender As Object, e As EventArgs) Handles btnRptWorkOrder.Click
        Dim fWo As New smcWorkOrders.clsWorkOrders
        If fWo.ShowWOLookup(WOData.WOConnect, WOData.WOConnect) = Windows.Forms.DialogResult.OK Then
            rptWorkOrder.Text = fWo.WOTaskNo
            rptWorkOrder.Tag = fWo.WOCnt
            txtRptWODetails.Text = fWo.WOTaskTitle
            ckAllWorkOrders.Checked = False
        End If
        fWo = Nothing
    End Sub

    ''' <summary>
    ''' Clears the work order filter and its title, and checks "all work orders" again.
    ''' </summary>
    Private Sub rptWorkOrder_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles rptWorkOrder.ButtonClick
        rptWorkOrder.Text = ""
        rptWorkOrder.Tag = ""
        txtRptWODetails.Text = ""
        ckAllWorkOrders.Checked = True
    End Sub

#End Region

    ''' <summary>
    ''' DateValue compares dates only. A start at 14:00 and an end at 09:00 on the same day are left
    ''' alone, while a start on day 6 with an end on day 5 moves the end to day 6. That change fires
    ''' dateEnd_EditValueChanged again, which then finds the dates equal and stops.
    ''' </summary>
    Private Sub ValidateDates()
        '// evaluate to make sure the end date is not less than the start date
        '// if user is out of whack, set the end date to the start date

        If IsDate(dateStart.EditValue) And IsDate(dateEnd.EditValue) Then
            If DateValue(dateStart.EditValue) > DateValue(dateEnd.EditValue) Then
                dateEnd.EditValue = dateStart.EditValue
            End If
        End If
       
    End Sub

    ''' <summary>
    ''' A change in either date editor runs the same check.
    ''' </summary>
    Private Sub dateEnd_EditValueChanged(sender As Object, e As EventArgs) Handles dateEnd.EditValueChanged
        ValidateDates()
    End Sub

    Private Sub dateStart_EditValueChanged(sender As Object, e As EventArgs) Handles dateStart.EditValueChanged
        ValidateDates()
    End Sub

    ''' <summary>
    ''' Turns the hour and minute editors into minutes: 2 hours and 15 minutes is stored as 135. The
    ''' hour editor's Tag keeps the saved total. EndEdit must run before Update so that pending
    ''' edits reach the adapter. Any error is shown, and the cursor is restored either way.
    ''' </summary>
    Private Sub SaveChanges()
        If bsTimeTracker.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim recTime As Integer = 0
            Try
                Dim cntr As DataRowView = bsTimeTracker.Current


                ' When the hour editor is not numeric, only the minutes count toward the estimate.
                If IsNumeric(calcEstHrs.EditValue) Then
                    recTime = calcEstHrs.EditValue * 60 + spinEstMins.Value
                Else
                    recTime = Convert.ToInt32(spinEstMins.Value)
                End If
                cntr.Item("EstTime") = recTime
                calcEstHrs.Tag = recTime

                recTime = 0
                ' An actual-hours value of zero or less is ignored, so only the minutes are
                ' stored.
                If IsNumeric(calActualHrs.EditValue) Then
                    If calActualHrs.EditValue > 0 Then
                        recTime = calActualHrs.EditValue * 60 + spinActMins.EditValue
                    Else
                        recTime = spinActMins.EditValue
                    End If
                Else
                    recTime = spinActMins.EditValue
                End If
                cntr.Item("ActTime") = recTime
                calActualHrs.Tag = recTime

                ' ClockStartTime is written only while the clock runs; a stopped clock leaves the
                ' stored start as it was.
                cntr.Item("ClockRunning") = ClockRunning

                If ClockRunning Then
                    cntr.Item("ClockStartTime") = ClockStartTime
                End If

                bsTimeTracker.EndEdit()
                Me.taTimeTracker.Update(Me.SyraTia.TimeTracker)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Save Changes Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Me.Cursor = Cursors.Default
        Else
            MessageBox.Show("No current record", "Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Creates a row dated today. The Date is rebuilt from the short date string, so its time part
    ''' is midnight. The subject defaults to "New " plus that date. When WOUniqueID is set, the user
    ''' may link the row to that work order and use its subject instead; otherwise WOuid is -1.
    ''' </summary>
    Private Sub AddNew()
        Try
            Dim nWO As Integer = -1
            Dim MBReply As Integer = -1
            Dim dt As Date = Now.ToShortDateString
            Dim nSub As String = "New " & dt.ToShortDateString

            If WOUniqueID > -1 Then
                Dim wosubj As String = TaskSubject(WOUniqueID, False)
                Dim msg = "Would you like to use the current work order?" & vbNewLine & vbNewLine & wosubj
                MBReply = MessageBox.Show(msg, "Add New", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If MBReply = Windows.Forms.DialogResult.Yes Then
                    nWO = WOUniqueID
                    nSub = wosubj
                End If
            End If
            ' After AddNew, Current is the new row, which is filled column by column before being
            ' committed.
            bsTimeTracker.AddNew()
            Dim cntr As DataRowView = bsTimeTracker.Current
            cntr.Item("RecDate") = dt
            cntr.Item("Subject") = nSub
            cntr.Item("WOuid") = nWO
            txtTaskID.Tag = nWO
            cntr.Item("EstTime") = 0
            cntr.Item("ActTime") = 0
            cntr.Item("Updated") = False
            cntr.Item("ClockRunning") = False
            cntr.Item("Completed") = False
            cntr.Item("ClockRunTime") = 0
            cntr.Item("ClockStartTime") = Now()
            cntr.Item("EmployeeName") = ""
            cntr.Item("VendorName") = ""
            cntr.Item("SavedTime") = 0

            txtDescription.Text = cntr.Item("Subject")
            dateRec.EditValue = cntr.Item("RecDate")
            ' The row is saved, the filter is removed and the table is refilled so that the row
            ' appears with its database-assigned UniqueID. Because the refill replaces the rows,
            ' the new one has to be found again.
            bsTimeTracker.EndEdit()
            taTimeTracker.Update(SyraTia.TimeTracker)
            bsTimeTracker.RemoveFilter()
            taTimeTracker.Fill(SyraTia.TimeTracker)
            ' The newest row whose Subject matches is the one with the highest UniqueID. If there
            ' is no match, the position is set to -1.
            Dim newPos As Integer = -1
            Dim newID As Integer = -1
            ' With matching subjects at UniqueID 17 and 23, the loop ends on the position of 23.
            For i As Integer = 0 To bsTimeTracker.Count - 1
                Dim rv As DataRowView = bsTimeTracker.Item(i)
                If Not IsDBNull(rv.Item("Subject")) AndAlso rv.Item("Subject") = nSub AndAlso rv.Item("UniqueID") > newID Then
                    newID = rv.Item("UniqueID")
                    newPos = i
                End If
            Next
            bsTimeTracker.Position = newPos

            Dim St As String = TaskSubject(WOUniqueID, True)
            ' These resets come after Position changes, so they override any clock state that
            ' CurrentChanged loaded for the new row.
            ClockRunning = False
            ClockRunTime = 0
            ClockSavedTime = 0
            ClockTotalTime = 0
            guageAccured.Text = "000:00:00"
            ckCompleted.Checked = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Add New Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnAddNew_Click(sender As Object, e As EventArgs) Handles btnAddNew.Click
        AddNew()
    End Sub
    ''' <summary>
    ''' Saves only when there are rows, then returns OK and hides the form for the caller.
    ''' </summary>
    Private Sub btnSaveClose_Click(sender As Object, e As EventArgs) Handles btnSaveClose.Click
        Me.Cursor = Cursors.WaitCursor
        If bsTimeTracker.Count > 0 Then
            SaveChanges()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs whenever the current row changes. It shows the linked work order or clears those
    ''' editors, then rebuilds the clock, but only when ClockRunTime is not null. A running clock
    ''' that started 90 seconds ago gives ClockSavedTime 90; a stopped clock takes SavedTime from
    ''' the row. The timer is then enabled.
    ''' </summary>
    Private Sub bsTimeTracker_CurrentChanged(sender As Object, e As EventArgs) Handles bsTimeTracker.CurrentChanged
        If bsTimeTracker.Count > 0 Then
            Dim cntr As DataRowView = bsTimeTracker.Current
            If Not IsDBNull(cntr.Item("WOuid")) Then
                ShowWO(cntr.Item("WOuid"))
            Else
                txtTaskID.Text = ""
                txtTaskID.Tag = Nothing
                txtWOSubject.Text = ""
            End If

            If Not IsDBNull(cntr.Item("ClockRunTime")) Then
                ClockRunning = cntr.Item("ClockRunning")
                SetRunState(ClockRunning)
                If ClockRunning Then
                    If Not IsDBNull(cntr.Item("ClockStartTime")) Then
                        ClockStartTime = cntr.Item("ClockStartTime")
                        ClockSavedTime = DateDiff(DateInterval.Second, ClockStartTime, Now)
                    End If
                Else
                    ClockStartTime = Now
                    ClockSavedTime = cntr.Item("SavedTime")
                End If
                If ClockSavedTime > 0 Then
                    ShowTime(ClockSavedTime)
                End If
            End If

            ShowAct_EstTimes()

            Timer1.Enabled = True
            ShowTime(0)
        End If


    End Sub

    ''' <summary>
    ''' The integer UID is joined into the SQL text and only the first row is read. If no row
    ''' matches or a field is null, the editors keep whatever they showed before. The reader is
    ''' closed on every normal path.
    ''' </summary>
    Private Sub ShowWO(ByVal TaskUID As Integer)
        Dim SQL As String = "Select * FROM WorkOrders WHERE UniqueID = " & TaskUID.ToString
        Dim datareader As OleDb.OleDbDataReader = WOData.WODataReader(SQL)
        If datareader.HasRows Then
            datareader.Read()
            If Not IsDBNull(datareader("TaskID")) Then
                txtTaskID.Text = datareader("TaskID")
            End If
            If Not IsDBNull(datareader("Subject")) Then
                txtWOSubject.Text = datareader("Subject")
            End If
        End If
        datareader.Close()
    End Sub

    ''' <summary>
    ''' Reads Current without checking Count, so there must be a current row; both callers in this
    ''' class call it only when Count is above zero. hrs and mins are reset before the estimate so
    ''' the actual-time values cannot carry over.
    ''' </summary>
    Private Sub ShowAct_EstTimes()
        Dim hrs As Integer = 0
        Dim mins As Integer = 0
        Dim cntr As DataRowView = bsTimeTracker.Current
        If Not IsDBNull(cntr.Item("ActTime")) Then
            TimeHrsMins(cntr.Item("ActTime"), hrs, mins)
            spinActMins.Value = mins
            calActualHrs.EditValue = hrs
        Else
            spinActMins.Value = 0
            calActualHrs.EditValue = 0
        End If


        If Not IsDBNull(cntr.Item("EstTime")) Then
            hrs = 0
            mins = 0
            TimeHrsMins(cntr.Item("EstTime"), hrs, mins)
            spinEstMins.Value = mins
            calcEstHrs.EditValue = hrs
        Else
            spinEstMins.Value = 0
            calcEstHrs.EditValue = 0
        End If

    End Sub


    Private Sub btnSaveRecord_Click(sender As Object, e As EventArgs) Handles btnSaveRecord.Click
        SaveChanges()
    End Sub

    ''' <summary>
    ''' The confirmation defaults to No. The UID and the DataRow are captured before RemoveCurrent
    ''' because Current moves after the removal. AcceptChanges runs only when the database delete
    ''' reports success, so the adapter will not try that delete again. A failure exits before
    ''' SaveChanges.
    ''' </summary>
    Private Sub btnDeleteRecord_Click(sender As Object, e As EventArgs) Handles btnDeleteRecord.Click
        If bsTimeTracker.Count > 0 Then
            Dim msg = "Do you want to delete the current record?" & vbNewLine & vbNewLine & "WARNING: This action cannot be reversed!"
            Dim rep As DialogResult = MessageBox.Show(msg, "Delete Record", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If rep = Windows.Forms.DialogResult.Yes Then
                Dim cnt As DataRowView = bsTimeTracker.Current
                Dim delID As Integer = cnt.Item("UniqueID")
                Dim delRow As DataRow = cnt.Row
                Try
                    bsTimeTracker.RemoveCurrent()
                    If DeleteTimeTrack(delID) Then
                        delRow.AcceptChanges()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Remove Record", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

                SaveChanges()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False until the delete command succeeds. If the command throws, the error is shown,
    ''' the connection is closed and the function returns False. An error from da.Update is only
    ''' shown, and the function still returns True.
    ''' </summary>
    Private Function DeleteTimeTrack(ByVal RecID As Integer) As Boolean
        DeleteTimeTrack = False
        Dim CmdStr As String
        Dim ConnectStr As String = WOData.WOConnect()
        Dim SelectCmd As String = "SELECT UniqueID FROM TimeTracker WHERE UniqueID = " & RecID.ToString
        CmdStr = "DELETE TimeTracker WHERE UniqueID = @UniqueID_del"

        Dim da As New OleDbDataAdapter(SelectCmd, ConnectStr)
        Dim dt As New DataTable("TimeTracker")
        da.Fill(dt)

        Dim dbconn As New OleDbConnection(ConnectStr)
        dbconn.Open()

        Dim cmd As New OleDbCommand(CmdStr, dbconn)

        'Create parameter for command 
        cmd.Parameters.AddWithValue("UniqueID_del", RecID)
        Dim row As DataRow = dt.Rows(0)
        Try
            cmd.ExecuteNonQuery()
            row.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Tracker Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dbconn.Close()
            Exit Function
        End Try


        Try
            da.Update(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Tracker Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dbconn.Close()
        End Try


        DeleteTimeTrack = True
    End Function

    
#End Region


  

End Class
