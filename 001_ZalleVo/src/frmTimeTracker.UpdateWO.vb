' Moves time recorded on the current time-tracker row into the matching work-order labor record,
' filters the tracker list, and builds the SQL for time-card reports. btnUpdateWO_Click checks the
' current bsTimeTracker row and passes the minutes from WOActTime to UpdateWO. UpdateWO reads any
' existing WOLabor row, asks whether to add to or replace its time, then refills that row through
' an adapter and saves it with SQLSave. The filter combos, the employee text box and the employee
' picker all call DoFilters, which rebuilds bsTimeTracker.Filter from scratch each time. The
' report button builds one SQL string and hands it to c1WOReports.rptTimeCard.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab.ViewInfo
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors.Controls
Imports Stubs.OleDb

Partial Public Class frmTimeTracker
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Other Work Order Functions "
    ''' <summary>
    ''' Returns True only when SQLSave reports success. Choosing Cancel in the prompt, or any
    ''' exception while filling or saving, leaves the result False. The caller uses that False to
    ''' clear the row's Updated flag.
    ''' </summary>
    Private Function UpdateWO(ByVal woUID As Integer,
                              ByVal LaborUID As Integer,
                              ByVal intNewTime As Integer) As Boolean

        Dim returnValue As Boolean = False
        Dim cmd As OleDb.OleDbDataAdapter
        Dim row As DataRow
        Dim ds As SyraTia
        Dim strSQL As String
        Dim Value As Double
        Dim newInsert As Boolean
        Dim retval As Short
        Dim strPrompt As String
        Dim dr As OleDbDataReader
        Dim intRecUID As Integer

        ' The same query is used twice: first by the data reader to look at the old hours, and
        ' again at the adapter so that only rows for this work order and labor ID are filled and
        ' saved.
        strSQL = "SELECT * FROM WOLabor WHERE WorkID = " & woUID.ToString & " AND LaborID = "
        strSQL &= LaborUID.ToString & " ORDER BY WorkID"

        ' A value of -1 means the reader found no row. Otherwise it holds that row's LaborID, and
        ' it is used only as the found / not-found test further down.
        intRecUID = -1
        Value = 0
        dr = WODataReader(strSQL)
        If dr.HasRows Then
            dr.Read()
            intRecUID = CInt(dr("LaborID"))
            ' A null HoursWorked counts as 0. The row is still treated as existing, so it is
            ' updated without a prompt.
            If Not IsDBNull(dr("HoursWorked")) Then
                Value = CDbl(dr("HoursWorked"))
            End If
        End If
        dr.Close()

        ' The stored value is shown with TimeToString just like the new minutes, so it is treated
        ' as the same unit. For example, with 90 stored and 30 new, Yes gives 120 and No gives 30.
        If Value > 0 Then
            strPrompt = "Do you want to add the new accumulative time to the old time?" & vbCrLf & vbCrLf
            strPrompt &= "A 'No' answer means the old time will be replaced by the new time." & vbCrLf & vbCrLf
            strPrompt &= "New time being added: " & TimeToString(intNewTime) & vbCrLf
            strPrompt &= "Time already saved:   " & TimeToString(CInt(Value))
            ' The DialogResult is kept in a Short and compared with vbYes and vbNo. These share
            ' the numeric values of DialogResult.Yes and DialogResult.No.
            retval = MessageBox.Show(strPrompt,
                                     "Update Work Orders",
                                     MessageBoxButtons.YesNoCancel,
                                     MessageBoxIcon.Question)

            If retval = vbYes Then
                Value += intNewTime
            ElseIf retval = vbNo Then
                Value = intNewTime
            Else
                ' Cancel leaves without touching the database, so the function returns False.
                Exit Function
            End If
        Else
            Value = intNewTime
        End If

        cmd = New OleDb.OleDbDataAdapter(strSQL, WOConnect)
        ds = New SyraTia          ' create the Work Order dataset
        newInsert = False
        Try
            cmd.Fill(ds, "WOLabor")

            Dim id As String = intRecUID.ToString

            ' If the reader found a row but the fill returns none, nothing is edited. SQLSave
            ' still runs on the unchanged dataset.
            If intRecUID > -1 Then
                ' An existing task update task.
                If ds.Tables("WOLabor").Rows.Count > 0 Then
                    ' We found the record. Pull the work order data.
                    row = ds.Tables("WOLabor").Rows(0)
                    row.BeginEdit()
                    row("HoursWorked") = Value
                    row.EndEdit()
                End If
            Else
                ' Create an inserted record
                newInsert = True
                ' A new labor assignment starts with zero HoursNeed. Mechanic is taken from
                ' EmployeeName for the same UID that becomes LaborID.
                row = ds.Tables("WOLabor").NewRow
                row("WorkID") = CInt(woUID)
                row("LaborID") = LaborUID
                row("Mechanic") = EmployeeName(LaborUID)
                row("HoursNeed") = 0
                row("HoursWorked") = Value
                row.EndEdit()
                ds.Tables("WOLabor").Rows.Add(row)
            End If

            returnValue = SQLSave(ds, cmd, "WOLabor")
        Catch ex As Exception
            MessageBox.Show(ex.Message,
                            "Update Work Order (Save)",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
        End Try

        Return returnValue

    End Function

    ''' <summary>
    ''' Reads the hours and minutes editors on the form, not the row's ActTime column. For example,
    ''' 2 hours and 15 minutes gives 135. Hours of zero or less add nothing, and the minutes are
    ''' added exactly as entered.
    ''' </summary>
    Private Function WOActTime() As Integer
        ' Calculate the number of minutes in the time settings visible to the user.
        Dim total As Integer = 0

        Dim Hours As Integer = CInt(calActualHrs.EditValue)
        Dim Minutes As Integer = CInt(spinActMins.EditValue)
        Dim minsFromHours As Integer = 0
        Dim minsFromSeconds As Integer = 0

        If Hours > 0 Then
            minsFromHours = 60 * Hours
        End If

        total = minsFromHours + Minutes

        Return total
    End Function
#End Region

    ''' <summary>
    ''' The checks run in order and each stops at the first problem: work order, employee, recorded
    ''' time, then the already-updated flag. That flag is what prevents the same time from being
    ''' applied twice. Any runtime error, including one from UpdateWO's data reader, jumps to
    ''' ErrorHandler.
    ''' </summary>
    Private Sub btnUpdateWO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdateWO.Click
        On Error GoTo ErrorHandler

        Dim row As DataRowView
        Dim strMsg As String
        Dim retval As DialogResult

        If bsTimeTracker.Count > 0 Then
            row = bsTimeTracker.Current

            ' Check to see if we have at least a work order assigned.
            If IsDBNull(row("WOuid")) Then
                MessageBox.Show("There is no work order assigned. Action canceled.", "Update Work Order",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If IsDBNull(row("EmployeeUID")) Then
                MessageBox.Show("There is no employee assigned. Action canceled.", "Update Work Order",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' OrElse keeps a null ActTime from reaching the numeric comparison. Note that this
            ' check uses the row's ActTime, while the time actually sent comes from the form's
            ' editors.
            If IsDBNull(row("ActTime")) OrElse row("ActTime") < 1 Then
                MessageBox.Show("There is no time recorded that can be applied. Action canceled.",
                                "Update Work Order", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If Not IsDBNull(row("Updated")) Then
                If row("Updated") = True Then
                    MessageBox.Show("The work order was previously updated by this record. Action canceled",
                                    "Update Work Order", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If

            ' The column values are converted implicitly to the Integer parameters.
            If UpdateWO(row("WOuid"), row("EmployeeUID"), WOActTime()) = True Then
                ' Indicate this record's work order has been updated.
                row("Updated") = True
                strMsg = "The work order was updated successfully." & vbCrLf & vbCrLf
                strMsg &= "Would you like to view the Work Order Labor Resource assignments?"
                retval = MessageBox.Show(strMsg, "Update Work Order", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If retval = System.Windows.Forms.DialogResult.Yes Then
                    ' Shows the labor assignments for this work order modally and disposes the
                    ' form once it closes.
                    frmWOLabor.LoadandConnect(CInt(row("WOuid")), False)
                    frmWOLabor.ShowDialog()
                    frmWOLabor.Dispose()
                End If
            Else
                ' Make sure this record is NOT marked as updated.
                row("Updated") = False
                MessageBox.Show("The work order was NOT updated!", "Update Work Order",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "Update Work Order", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

#Region " Filter Controls "
    Private Sub cboFilterOptions_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFilterOptions.SelectedIndexChanged
        DoFilters()
    End Sub
    ''' <summary>
    ''' Builds a DataView filter expression. For example, "Active" together with the 7-day option
    ''' produces "Completed &lt;&gt; True AND RecDate &gt;= #...#". If both the status option and
    ''' the date option produce nothing, the filter is removed and the routine exits. In that case
    ''' the employee clause is not applied.
    ''' </summary>
    Private Sub DoFilters()
        '
        ' Filter the Active Work Orders (Not Completed) or One Work Order
        '
        Dim strFilter As String = ""
        Dim strDateFilter As String = ""
        Dim dteEntered As DateTime = Now

        Select Case cboFilterOptions.SelectedIndex
            Case 0
                ' Option 0 limits the list to the work order held in WOUniqueID.
                strFilter = "WOuid = " & WOUniqueID
            Case 1
                strFilter = "Completed <> True"
            Case Else
                strFilter = ""
        End Select

        Select Case cboDatesFilter.SelectedIndex
            Case -1, 0
                ' The 7-day cutoff is a date only, so it falls at midnight. The
                ' 14- and 28-day cutoffs keep the current time of day; at 3 PM, the 14-day cutoff
                ' is 3 PM on that day.
                dteEntered = DateAdd(DateInterval.Day, -7, Today)
                ' The invariant-culture date text matches the #date# literal format that DataView
                ' expressions parse.
                strDateFilter = "RecDate >= #" & dteEntered.ToString(Globalization.CultureInfo.InvariantCulture) & "#"
            Case 1
                dteEntered = DateAdd(DateInterval.Day, -14, Now)
                strDateFilter = "RecDate >= #" & dteEntered.ToString(Globalization.CultureInfo.InvariantCulture) & "#"
            Case 2
                dteEntered = DateAdd(DateInterval.Day, -28, Now)
                strDateFilter = "RecDate >= #" & dteEntered.ToString(Globalization.CultureInfo.InvariantCulture) & "#"
            Case Else
                strDateFilter = ""
        End Select

        ' When exactly one of the two parts is empty, joining them here leaves just the non-empty
        ' one.
        If strFilter <> "" And strDateFilter <> "" Then
            strFilter &= " AND " & strDateFilter
        ElseIf strFilter = "" And strDateFilter = "" Then
            bsTimeTracker.RemoveFilter()
            Exit Sub
        Else
            strFilter &= strDateFilter
        End If

        ' The text "View All" is the marker for no employee filter. Otherwise, Tag holds the
        ' employee UID set by btnFltSelectEmployee_Click.
        If txtFltEmployee.Text <> "View All" Then
            If Trim(strFilter) <> "" Then
                strFilter &= " AND EmployeeUID = " & txtFltEmployee.Tag.ToString
            Else
                strFilter = "EmployeeUID = " & txtFltEmployee.Tag.ToString
            End If
        End If

        bsTimeTracker.Filter = strFilter
    End Sub

    Private Sub cboDatesFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDatesFilter.SelectedIndexChanged
        DoFilters()
    End Sub

    Private Sub txtFltEmployee_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles txtFltEmployee.ButtonClick
        ' Clear to view all employees.
        txtFltEmployee.Text = "View All"
        ' Text and Tag are cleared together so that DoFilters never pairs "View All" with a stale
        ' UID.
        txtFltEmployee.Tag = ""
        DoFilters()
    End Sub

    Private Sub btnFltSelectEmployee_Click(sender As System.Object, e As System.EventArgs) Handles btnFltSelectEmployee.Click
        Dim mcLook As New smcLookups.clsLookups
        Dim intAns As Integer

        ' A result of 1 means a selection was made. Any other result leaves the current employee
        ' filter as it is.
        intAns = mcLook.ShowEmployees(MainConnect, True, True, "")

        If intAns = 1 Then
            ' Fill in the employee name and UID from the selection made by the user.
            txtFltEmployee.Text = mcLook.recName
            txtFltEmployee.Tag = mcLook.recUID
            DoFilters()
        End If

        mcLook = Nothing
    End Sub

#End Region

#Region " Report Options "

    ''' <summary>
    ''' Every grouping keeps the base WHERE clause so that extra conditions can simply be appended
    ''' with "AND". The TaskID grouping swaps in a join with WorkOrders to get TaskID and the
    ''' work-order Subject as Description. The chosen sort order is appended last.
    ''' </summary>
    Private Sub btnCreateReport_Click(sender As System.Object, e As System.EventArgs) Handles btnCreateReport.Click
        ' We will use this string for detail records and the group fields will just add to it.
        Dim strTCSQL As String = "Select * FROM TimeTracker WHERE Subject <> 'Mightly Mouse' "
        Dim strORD As String = "RecDate"
        Dim strGB As String = ""
        Dim strTitle As String
        Dim dteStart As String
        Dim dteEnd As String
        Dim mb As DialogResult

        Select Case cboGroupBy.SelectedIndex
            Case 0
                strORD = "EmployeeName, RecDate"
                strGB = "Employee"
            Case 1
                strORD = "RecDate, EmployeeName"
                strGB = "RecDate"
            Case 2
                strORD = "TaskID, RecDate"
                strGB = "TaskID"
                strTCSQL = "SELECT TimeTracker.*, TimeTracker.Subject as Subject, WorkOrders.TaskID, WorkOrders.Subject AS Description"
                strTCSQL &= " FROM TimeTracker INNER JOIN WorkOrders ON "
                strTCSQL &= "TimeTracker.WOUid = WorkOrders.UniqueID WHERE TimeTracker.Subject <> 'Mightly Mouse' "
            Case 3
                strORD = "Project, RecDate"
                strGB = "Projects"
            Case 4
                strORD = "VendorName, RecDate"
                strGB = "Vendors"
        End Select

        ' Each filter applies only when its "All" box is unchecked and its text box is not blank.
        ' Employee, vendor and work order filters use the UID held in Tag, while the project
        ' filter compares by name, with quotes doubled for SQL.
        If ckAllEmployees.Checked = False And Trim(rptEmployee.Text) <> "" Then strTCSQL &= "AND EmployeeUID = " & rptEmployee.Tag.ToString & " "
        If ckAllProjects.Checked = False And Trim(rptProjects.Text) <> "" Then strTCSQL &= "AND TimeTracker.Project = '" & rptProjects.Text.Replace("'", "''") & "' "
        If ckAllVendors.Checked = False And Trim(rptVendor.Text) <> "" Then strTCSQL &= "AND ContactCnt = " & rptVendor.Tag.ToString & " "
        If ckAllWorkOrders.Checked = False And Trim(rptWorkOrder.Text) <> "" Then strTCSQL &= "AND WOuid = " & rptWorkOrder.Tag.ToString & " "

        If ckAllDates.Checked = False Then
            ' The dates are written as MM/dd/yyyy inside # delimiters, the date-literal form the
            ' report query expects.
            dteStart = CDate(dateStart.EditValue).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
            dteEnd = CDate(dateEnd.EditValue).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
            strTCSQL &= String.Format("AND RecDate >= #{0}# AND RecDate <= #{1}# ", dteStart, dteEnd)
        End If

        strTCSQL &= "ORDER BY " & strORD

        ' If the InputBox is cancelled it returns an empty title, and the report still runs with
        ' that empty title.
        strTitle = InputBox("Enter the report's title in the space provided and then click 'OK'.", "Time Card Reports", "Time Card Report")
        Cursor = Cursors.WaitCursor
        c1WOReports.rptTimeCard(strTCSQL, cboGroupBy.Text, strTitle)
        Cursor = Cursors.Default
    End Sub

    Private Sub XtraTabControl1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles XtraTabControl1.Click
        ' Only reports an error already recorded in the Err object; the handler does nothing else.
        If Err.Number > 0 Then
            MessageBox.Show(Err.Description, "Tab Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub XtraTabControl1_SelectedPageChanging(ByVal sender As Object, ByVal e As TabPageChangingEventArgs) Handles XtraTabControl1.SelectedPageChanging
        Dim mdr As DialogResult

        ' The handler does nothing except show an error already recorded in the Err object. It
        ' does not cancel the page change.
        On Error Resume Next

        If Err.Number > 0 Then
            mdr = MessageBox.Show(Err.Description,
                                  "Tab Click",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Same as the tab-control click handler: it only reports an existing Err value.
    ''' </summary>
    Private Sub tabDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tabDetails.Click
        If Err.Number > 0 Then
            MessageBox.Show(Err.Description,
                            "Tab Click",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Opens its own connection to the work-order database. It returns "TaskID Subject", for
    ''' example "A12" and " Pump " give "A12 Pump", or "Unknown" if there is no row or the
    ''' connection or query fails. When PopWO is True it also fills txtTaskID and txtWOSubject, and
    ''' the subject there is not trimmed.
    ''' </summary>
    Private Function TaskSubject(ByVal UID As Integer, Optional ByVal PopWO As Boolean = False) As String
        Dim dr As OleDbDataReader
        Dim cnWOData As OleDbConnection
        Dim cmdWOData As OleDbCommand
        Dim strSQL As String
        Dim strConnect As String
        Dim retsubj As String = "Unknown"

        strSQL = "SELECT * FROM WorkOrders WHERE UniqueID = " & UID
        strConnect = WOConnect()
        cnWOData = New OleDbConnection(strConnect)

        Try
            cnWOData.Open()
            cmdWOData = New OleDbCommand(strSQL, cnWOData)
            dr = cmdWOData.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & strSQL, "Open Data Reader",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return retsubj
        End Try

        If dr.HasRows Then
            dr.Read()
            retsubj = dr("TaskID") + " " + Trim(dr("Subject"))
            If PopWO = True Then
                txtTaskID.Text = dr("TaskID")
                txtWOSubject.Text = dr("Subject")
            End If
        End If

        ' The reader is closed before its connection. Both are closed only on the normal path; the
        ' failure path returns earlier.
        dr.Close()
        cnWOData.Close()

        TaskSubject = retsubj

    End Function

#End Region

End Class
