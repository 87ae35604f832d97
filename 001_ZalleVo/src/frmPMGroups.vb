' Shows the PM groups from the PM_Groups table of the form's SyraTia dataset through bsPMGroups.
' taPMGroups loads the table on Load, and SaveChanges writes it back. HasChanges is raised by a
' few editor events and by Append, cleared by a successful save, and checked on close and on
' Select. AddingNew sets AddingRecord, and the next CurrentChanged passes the new row to AddGroup,
' which fills defaults and stores it at once; any other current change prefills the reschedule and
' status controls. The two WorkOrders buttons fetch the group's member orders by start date, edit
' them and save them through SQLSave.
Imports Stubs.OleDb

Public Class frmPMGroups
    ''' <summary>
    ''' Set by AddingNew before the new row becomes current; CurrentChanged reads it to route to
    ''' AddGroup, which clears it first so later CurrentChanged events take the normal path.
    ''' </summary>
    Dim AddingRecord As Boolean = False
    ''' <summary>
    ''' Raised by Append and by the keypress/click handlers below; edits made through other controls
    ''' leave it unchanged. Cleared only by a save without errors, or by CancelEdit when the table
    ''' has no pending changes.
    ''' </summary>
    Dim HasChanges As Boolean = False

    Private Sub frmPMGroups_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'stop from closing if changes have been made that are not saved
        If HasChanges Then
            ' Button2 is No, so pressing Enter keeps the form open; answering Yes closes it and
            ' discards the unsaved edits.
            If MessageBox.Show("You have unsaved changes. Do you still want to exit?", "Unsaved Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub frmPMGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Attached before the Fill at the end of Load, so the handler also sees the list changes
        ' from the initial load.
        AddHandler bsPMGroups.ListChanged, AddressOf NewRowCurrent
        CheckStateBindings(Me)
        ' Indexes 0 to 15 are read, so RecurFrequencies must hold at least 16 entries.
        For i As Int16 = 0 To 15
            cboFrequency.Properties.Items.Add(RecurFrequencies(i))
        Next
        cboFrequency.SelectedIndex = 0

        FillComboTimes(cboStartTime, 30)
        FillComboTimes(cboEndTime, 30)

        ' WOStatus entries are added in index order, so the combo's SelectedIndex equals the
        ' status code written by btnUpdateStatus_Click.
        For i As Int16 = 0 To 11 'statuses
            cboStatus.Properties.Items.Add(WOStatus(i))
        Next

        'load the data
        taPMGroups.Fill(SyraTia.PM_Groups)
    End Sub

    ''' <summary>
    ''' Called by the opener to set the mode. Turning dialogReadOnly on hides the editing buttons of
    ''' the navigator; passing False never shows them again.
    ''' </summary>
    Public Sub LoadandConnect(ByVal IsLookup As Boolean, Optional ByVal dialogReadOnly As Boolean = False)
        'setting the form as a Lookup or not
        'setting up form buttons for lookup mode
        Dim NavButtons As DevExpress.XtraEditors.DataNavigatorButtons

        If IsLookup Then
            Me.btnSelect.Visible = True
            tabPage3.PageVisible = False
        Else
            Me.btnSelect.Visible = False
            tabPage3.PageVisible = True
        End If

        If dialogReadOnly = True Then
            NavButtons = dataPMGroups.Buttons
            NavButtons.Remove.Visible = False
            NavButtons.Append.Visible = False
            NavButtons.EndEdit.Visible = False
            NavButtons.CancelEdit.Visible = False

            NavButtons = Nothing
        End If

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        If HasChanges Then
            ' The save result is not checked, so the selection below goes ahead even if the save
            ' reported errors.
            If MessageBox.Show("Do you want to save changes before exiting?", "Unsaved Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            End If
        End If

        ' With no rows the form stays open and DialogResult is not set.
        If bsPMGroups.Count < 1 Then
            Exit Sub
        End If

        Dim row As DataRowView = bsPMGroups.Current
        ' The caller reads the chosen ID from the form's Tag and the title from btnSelect.Tag
        ' after the OK result.
        Me.Tag = row.Item("GroupID")
        btnSelect.Tag = row.Item("Title")
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()

    End Sub

    Private Sub dataPMGroups_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs) Handles dataPMGroups.ButtonClick
        If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
            ' Marking the click handled stops the navigator's own removal; DeleteRecord asks for
            ' confirmation and removes the row itself.
            e.Handled = True
            DeleteRecord()
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Append Then
            Dim result As Integer = MessageBox.Show("Do you want to create a new PM Group?", "New Group", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' No and Cancel both suppress the append; only Yes lets the navigator add the row,
            ' which raises AddingNew and then CurrentChanged.
            If result <> DialogResult.Yes Then
                e.Handled = True
                Exit Sub
            End If
            HasChanges = True
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.EndEdit Then
            SaveChanges()
        Else
            ' Cancelling does not undo edits already pushed into the rows, so the flag stays while
            ' any are pending.
            If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.CancelEdit Then
                ' GetChanges returns Nothing when no row is added, modified or deleted, which is
                ' the only case that clears the flag.
                HasChanges = SyraTia.PM_Groups.GetChanges() IsNot Nothing
            End If
        End If

    End Sub
    Private Sub SaveChanges()

        Try
            ' With ContinueUpdateOnError, rows that fail get a RowError instead of an exception,
            ' so the HasErrors check below is where those failures show up.
            taPMGroups.Adapter.ContinueUpdateOnError = True
            bsPMGroups.EndEdit()
            taPMGroups.Update(SyraTia.PM_Groups)

            If SyraTia.PM_Groups.HasErrors Then
                ' Only the first failing row's message is shown, and HasChanges stays True so the
                ' close and select prompts still appear.
                MessageBox.Show(SyraTia.PM_Groups.GetErrors()(0).RowError, "Save PM Groups Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            HasChanges = False
        Catch ex As Exception
            Dim msg As String = ex.Message
            ' InStr returns 0 when the text is absent. An exception message containing "currency"
            ' gets one retry: the table is merged into itself and then ended and updated again.
            If InStr(msg, "currency") > 0 Then
                'ignore
                Try
                    'try to refill table - that apparently fixes it
                    SyraTia.PM_Groups.Merge(CType(SyraTia.PM_Groups, System.Data.DataTable))
                    bsPMGroups.EndEdit() 'takes care of current row

                    taPMGroups.Update(SyraTia.PM_Groups)
                    HasChanges = False
                Catch exA As Exception
                    MessageBox.Show(ex.Message, "Merge PM Groups", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try


            ElseIf InStr(msg, "Delete") < 1 Then
                'when deleted, an error appears, but it is fake

                MessageBox.Show(ex.Message, "Save PM Groups Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        End Try

    End Sub

    ''' <summary>
    ''' AddingRecord is cleared before anything else so that CurrentChanged events raised by the
    ''' EndEdit and Update below do not call AddGroup again. The defaults are stored as short date
    ''' strings: run on the 10th, StartDate is the 11th and EndDate the 12th.
    ''' </summary>
    Private Sub AddGroup()
        Dim row As DataRowView
        'adds and initializes a new record

        AddingRecord = False

        Try
            row = bsPMGroups.Current

            row.Item("Title") = "New PM Group"
            row.Item("StartDate") = FormatDateTime(DateAdd(DateInterval.Day, 1, Now), vbShortDate)
            row.Item("EndDate") = FormatDateTime(DateAdd(DateInterval.Day, 2, Now), vbShortDate)
            row.Item("Generated") = False
            row.Item("GenerateWhenDone") = False
            row.Item("RecurranceInfo") = "None"
            row.Item("StartTime") = "8:00 AM"
            row.Item("EndTime") = "5:00 PM"
            row.Item("Active") = True

            bsPMGroups.EndEdit()
            ' The new group is written to the database right away, without waiting for the user to
            ' press save.
            taPMGroups.Update(SyraTia.PM_Groups)

            TabControl1.SelectedTabPage = tabPage2 ' switch to details tab
            txtGroupTitle.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Add Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub bsPMGroups_AddingNew(ByVal sender As Object, ByVal e As System.ComponentModel.AddingNewEventArgs) Handles bsPMGroups.AddingNew
        ' Only raises the flag; the row does not exist yet, so the defaults are filled when it
        ' becomes current.
        AddingRecord = True
    End Sub

    Private Sub bsPMGroups_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsPMGroups.CurrentChanged
        If AddingRecord Then
            AddGroup()
        Else
            Dim row As DataRowView
            Dim NumDays As Integer

            'this will populate the reschedule elements with current info when user changes groups
            On Error Resume Next

            ' Under Resume Next, a missing current row or a null field just skips the failing
            ' lines, so controls may keep values from the previous group.
            row = bsPMGroups.Current

            cboFrequency.Text = row.Item("RecurranceInfo")
            txtStartDate.Text = row.Item("StartDate")

            ' The span counts both ends: StartDate 1 March and EndDate 3 March give DateDiff 2,
            ' plus 1 makes 3 days.
            NumDays = DateDiff("d", row.Item("StartDate"), row.Item("EndDate")) + 1

            Dim newStart As System.DateTime = DateAdd("d", 1, row.Item("StartDate"))
            ' The new range starts one day later and keeps the same length: 1–3 March becomes 2–4
            ' March.
            Dim NewEnd As System.DateTime = DateAdd("d", NumDays, row.Item("StartDate"))

            dateReschedule_OldStart.EditValue = row.Item("StartDate")
            dateReschedule_NewStart.EditValue = newStart
            dateReschedule_NewEnd.EditValue = NewEnd

            ' The completion controls default to now and to "Completed" each time the group
            ' changes.
            dateCompletionDate.EditValue = Now
            cboStatus.Text = "Completed"
        End If
    End Sub

    Private Sub DeleteRecord()
        'delete the current record
        Dim row As DataRowView

        Dim GroupID As Integer
        Dim Title As String
        Dim msg As String

        ' Title is read before the confirmation so that the prompt can show which group will be
        ' removed.
        row = bsPMGroups.Current

        GroupID = row.Item("GroupID")
        Title = row.Item("Title")

        msg = "Do you really want to delete the selected PM Group?" & vbCrLf & vbCrLf & Title

        Try
            If MessageBox.Show(msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' RemoveCurrent marks the row deleted in PM_Groups, and SaveChanges sends the
                ' delete through taPMGroups; a "Delete" error from that save is silenced there.
                bsPMGroups.RemoveCurrent()
                SaveChanges()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the group's row into a separate table, runs a DELETE on its own connection, then
    ''' updates that table. Returns False only when the DELETE command throws; a failure in the
    ''' later Update still returns True.
    ''' </summary>
    Private Function DelGroup(ByVal GroupID As Integer) As Boolean
        'deletes the PM Group with the ID given
        Dim strSQL As String
        Dim connect As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim cmd As OleDbCommand

        DelGroup = False

        Me.Cursor = Cursors.WaitCursor
        Dim dr As DataRow
        Dim cs As String = My.Settings.MCWorkConnectionString
        ' GroupID is an Integer, so the concatenated SELECT contains only its digits.
        Dim fillsql As String = "SELECT GroupID FROM PM_Groups WHERE GroupID = " & GroupID.ToString
        Dim delSQL As String = "DELETE PM_Groups WHERE GroupID = @GroupID_del"

        da = New OleDbDataAdapter(fillsql, cs)
        Dim dt As New DataTable("PM_Groups")
        da.Fill(dt)

        connect = New OleDbConnection(cs)
        connect.Open()

        'The right one is selected by using the parameters set below
        cmd = New OleDbCommand(delSQL, connect)
        ' OleDb binds parameters by position, so this single value fills the one placeholder
        ' whatever its name.
        cmd.Parameters.AddWithValue("GroupID_del", GroupID)

        'need to set the DataRow or nobody else knows to ignore this deleted row
        dr = dt.Rows(0)

        Try
            cmd.ExecuteNonQuery()
            dr.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete PM Group Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            connect.Close()
            Me.Cursor = Cursors.Default
            Exit Function

        End Try

        Try
            'now update the dataadapter so it knows this record is deleted.
            'when you try to change the status to Delete in the dataadapter manually
            'it generates an error, so this is a workaround
            da.Update(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete PM Group Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            connect.Close()
            Me.Cursor = Cursors.Default
        End Try


        DelGroup = True

    End Function
    ''' <summary>
    ''' Only these keypress and click events raise HasChanges; they mark the form dirty even when no
    ''' value ends up changing.
    ''' </summary>
    Private Sub txtGroupTitle_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGroupTitle.KeyPress
        HasChanges = True
    End Sub

    Private Sub dateGrpStartDate_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        HasChanges = True
    End Sub

    Private Sub dateGrpEndDate_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        HasChanges = True
    End Sub

    Private Sub cboStartTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStartTime.Click
        HasChanges = True
    End Sub

    Private Sub cboEndTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEndTime.Click
        HasChanges = True
    End Sub

    Private Sub txtRecurXX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        HasChanges = True
    End Sub

    Private Sub ckGenerateWhenDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckGenerateWhenDone.Click
        HasChanges = True
    End Sub

    Private Sub ckDoNotRegenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckDoNotRegenerate.Click
        HasChanges = True
    End Sub

    Private Sub btnRescheduleNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRescheduleNow.Click
        On Error GoTo ErrorHandler

        ' Each exit before the cursor change below leaves the cursor as it was.
        If Not IsDate(dateReschedule_OldStart.EditValue) Then
            MessageBox.Show("Invaild old scheduled start date value entered. Action canceled.", "Update Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Not IsDate(dateReschedule_NewStart.EditValue) Or Not IsDate(dateReschedule_NewEnd.EditValue) Then
            MessageBox.Show("Invaild date value entered. Action canceled.", "Update Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim row As DataRowView
        Dim GroupID As String
        Dim strSQL As String

        row = bsPMGroups.Current

        GroupID = row.Item("GroupID").ToString

        ' The match covers orders of this group that are flagged as PM members, have Status below
        ' 9 and start exactly on the old start date.
        strSQL = "SELECT * FROM WorkOrders WHERE PMGroupID = ? AND PMMember = True"
        strSQL += " AND Status < 9 AND StartDate = ? ORDER BY Subject"

        ' Command() gives the program's command-line arguments; only the exact text DevTester
        ' shows the query.
        If Command() = "DevTester" Then 'development        
            MsgBox(strSQL, , "Development")
        End If


        Me.Cursor = Cursors.WaitCursor

        'create a dataset
        Dim daWO As New OleDbDataAdapter(strSQL, WOConnect)
        ' The ? placeholders are positional, so the group parameter must be added before the start
        ' date to match the SQL.
        daWO.SelectCommand.Parameters.Add("PMGroupID", OleDbType.Integer).Value = CInt(GroupID)
        daWO.SelectCommand.Parameters.Add("StartDate", OleDbType.Date).Value = CDate(dateReschedule_OldStart.EditValue)
        Dim dsWO As New SyraTia
        ' The orders go into a new SyraTia instance, so the form's own dataset and its PM_Groups
        ' are not touched.
        daWO.Fill(dsWO, "WorkOrders")

        If dsWO.Tables("WorkOrders").Rows.Count > 0 Then

            Dim dr As DataRow
            For Each dr In dsWO.Tables("WorkOrders").Rows

                dr.BeginEdit()

                ' Every matched order gets the same new start and end dates, whatever its own span
                ' was.
                dr.Item("StartDate") = dateReschedule_NewStart.EditValue
                dr.Item("EndDate") = dateReschedule_NewEnd.EditValue

                dr.EndEdit()

            Next

            ' SQLSave's Boolean result is the only thing that decides which message is shown.
            If SQLSave(dsWO, daWO, "WorkOrders") Then
                MessageBox.Show("Update Completed", "Reschedule", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("There were errors recheduling the work orders", "Reschedule", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("There were no matching records to update.", "Reschedule", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Me.Cursor = Cursors.Default

        Exit Sub
ErrorHandler:
        ' Any runtime error above ends up here; the cursor is restored and the error text is
        ' shown.
        Me.Cursor = Cursors.Default
        MessageBox.Show(Err.Description, "Reschedule", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Targets the orders that start on the date in txtStartDate, which CurrentChanged fills from
    ''' the group's StartDate. Unlike the reschedule button it has no Status filter, so orders of
    ''' any status are updated.
    ''' </summary>
    Private Sub btnUpdateStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateStatus.Click
        On Error GoTo ErrorHandler

        Dim row As DataRowView
        Dim GroupID As String
        Dim strSQL As String

        If cboStatus.SelectedIndex < 0 Then
            MessageBox.Show("A status indicator must be selected. Action canceled.", "Update Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If ckUpdateCompletion.Checked Then
            If Not IsDate(dateCompletionDate.EditValue) Then
                MessageBox.Show("Invaild completion date. Action canceled.", "Update Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor

        row = bsPMGroups.Current

        GroupID = row.Item("GroupID").ToString

        strSQL = "SELECT * FROM WorkOrders WHERE PMGroupID = ? AND PMMember = True"
        strSQL += " AND StartDate = ? ORDER BY Subject"

        'create a dataset
        Dim daWO As New OleDbDataAdapter(strSQL, WOConnect)
        daWO.SelectCommand.Parameters.Add("PMGroupID", OleDbType.Integer).Value = CInt(GroupID)
        ' CDate throws on text that is not a date, and On Error sends that to the handler.
        daWO.SelectCommand.Parameters.Add("StartDate", OleDbType.Date).Value = CDate(txtStartDate.Text)
        Dim dsWO As New SyraTia
        daWO.Fill(dsWO, "WorkOrders")

        If dsWO.Tables("WorkOrders").Rows.Count > 0 Then

            Dim dr As DataRow
            For Each dr In dsWO.Tables("WorkOrders").Rows

                dr.BeginEdit()

                If ckUpdateCompletion.Checked Then
                    If IsDate(dateCompletionDate.EditValue) Then
                        dr.Item("CompletionDate") = dateCompletionDate.EditValue
                    End If

                End If

                ' The combo's position is stored as the status code, which relies on the items
                ' being added in WOStatus order.
                dr.Item("Status") = cboStatus.SelectedIndex

                'Comment-history 
                If ckSavetoHistory.Checked Then
                    Dim WONum As Integer = dr.Item("UniqueID")
                    ' Called for each matched order before SQLSave runs, with the order's
                    ' UniqueID.
                    SaveToHistory(WONum, False, False, "")
                End If

                dr.EndEdit()

            Next

            If SQLSave(dsWO, daWO, "WorkOrders") Then
                MessageBox.Show("Update Completed", "Update Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("There were errors updating the work orders", "Update Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("There were no matching records to update.", "Update Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Me.Cursor = Cursors.Default

        Exit Sub
ErrorHandler:
        Me.Cursor = Cursors.Default
        MessageBox.Show(Err.Description, "Update Status", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub dataPMGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataPMGroups.Click

    End Sub

    Private Sub btnSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveChanges.Click
        ' Same save path as the navigator's EndEdit button.
        SaveChanges()
    End Sub
End Class
