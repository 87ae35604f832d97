''' <summary>
''' Batch actions on the work orders that share a subject: the past, present and future ones are
''' listed, the checked ones can get a new status or be deleted. The caller refreshes its data
''' afterwards, since the changes go straight to the database.
''' </summary>
Public Class frmWOBatch
    ''' <summary>
    ''' Replaced with a new table on every LoadSingleSubject. It holds the queried columns plus the
    ''' Selected, Period and StatusName columns added there, and CheckedRows and btnSelectAll_Click
    ''' read its rows.
    ''' </summary>
    Private dtBatch As New DataTable("WorkOrders")
    ''' <summary>
    ''' True while code changes cboSubject itself, so cboSubject_SelectedIndexChanged does not start
    ''' another load.
    ''' </summary>
    Private Loading As Boolean = False

    Private Sub frmWOBatch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim p As Integer
        cboNewStatus.Properties.Items.Clear()
        ' The combo's index equals the status number, because btnSetStatus_Click writes
        ' SelectedIndex as Status, so this order must match WOStatus.
        For p = 0 To 11
            cboNewStatus.Properties.Items.Add(WOStatus(p))
        Next
        cboNewStatus.SelectedIndex = 9
        ' btnDelete_Click checks Rt_Delete again before deleting anything.
        btnDelete.Enabled = Rt_Delete
        ' Only the subject list is filled here. The grid stays empty until a subject is picked or
        ' LoadSingleSubject is called.
        FillSubjects()
    End Sub

    ''' <summary>
    ''' Lists the work orders whose Subject is the given one, oldest first.
    ''' </summary>
    Public Sub LoadSingleSubject(ByVal Subject As String)
        Loading = True
        cboSubject.EditValue = Subject
        Loading = False
        ' A fresh table is needed because the three extra columns are added below, and adding them
        ' again to an existing table would fail on duplicate names.
        dtBatch = New DataTable("WorkOrders")
        ' The adapter's Fill opens and closes this connection itself.
        Dim conn As New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Dim da As New OleDb.OleDbDataAdapter("SELECT UniqueID, TaskID, Subject, StartDate, EndDate, Status, AssetName, Location FROM WorkOrders WHERE Subject = ? ORDER BY StartDate", conn)
            da.SelectCommand.Parameters.AddWithValue("@Subject", Subject)
            da.Fill(dtBatch)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Batch Actions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' A check column to pick rows, and the period and status as text.
        dtBatch.Columns.Add("Selected", GetType(Boolean))
        dtBatch.Columns.Add("Period", GetType(String))
        dtBatch.Columns.Add("StatusName", GetType(String))
        For Each r As DataRow In dtBatch.Rows
            r("Selected") = False
            r("Period") = WOPeriod(r)
            ' A null Status leaves StatusName null.
            If Not IsDBNull(r("Status")) Then r("StatusName") = WOStatus(CInt(r("Status")))
        Next
        ' Marks the rows Unchanged, so the values set in the loop are not held as pending edits.
        dtBatch.AcceptChanges()
        bsBatch.DataSource = dtBatch
        ' Set again so the grid lays out its columns (the check column) from the new table.
        GridControl1.DataSource = bsBatch
        lblCount.Text = dtBatch.Rows.Count.ToString & " work order(s)"
    End Sub

    ''' <summary>
    ''' Past when it ended before today, future when it starts after today, else present.
    ''' </summary>
    Private Function WOPeriod(ByVal r As DataRow) As String
        ' EndDate is tested first, so an order that ended before today is Past whatever its start.
        ' Only the day is compared, so one ending today is Present. An order starting tomorrow is
        ' Future, and one with both dates null is Present.
        If Not IsDBNull(r("EndDate")) AndAlso CDate(r("EndDate")).Date < Today Then Return "Past"
        If Not IsDBNull(r("StartDate")) AndAlso CDate(r("StartDate")).Date > Today Then Return "Future"
        Return "Present"
    End Function

    Private Sub FillSubjects()
        ' The typed subject is restored after the list is rebuilt, even if it is no longer in the
        ' list. Loading keeps the clear and the restore from triggering a reload.
        Dim keep As String = cboSubject.Text
        Loading = True
        cboSubject.Properties.Items.Clear()
        Dim conn As New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            conn.Open()
            Dim cmd As New OleDb.OleDbCommand("SELECT DISTINCT Subject FROM WorkOrders WHERE Subject IS NOT NULL ORDER BY Subject", conn)
            Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader
            Do While rdr.Read
                cboSubject.Properties.Items.Add(rdr(0).ToString)
            Loop
            rdr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Batch Actions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            conn.Close()
        End Try
        cboSubject.EditValue = keep
        Loading = False
    End Sub

    Private Sub cboSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubject.SelectedIndexChanged
        ' Skips changes made while Loading, and text that matches no list entry (index -1).
        If Loading Or cboSubject.SelectedIndex < 0 Then Exit Sub
        LoadSingleSubject(cboSubject.Text)
    End Sub

    Private Function CheckedRows() As List(Of DataRow)
        ' Validate and EndEdit push a pending check-box edit from the grid into dtBatch, so the
        ' last click is counted.
        Me.Validate()
        bsBatch.EndEdit()
        Dim rows As New List(Of DataRow)
        For Each r As DataRow In dtBatch.Rows
            ' A null Selected counts as unchecked.
            If Not IsDBNull(r("Selected")) AndAlso CBool(r("Selected")) Then rows.Add(r)
        Next
        If rows.Count = 0 Then
            MessageBox.Show("Check the work orders to apply the action to first.", "Batch Actions", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return rows
    End Function

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        ' AllChecked ends True only if every row is checked. With no rows it stays True, and the
        ' second loop has nothing to change.
        Dim AllChecked As Boolean = True
        For Each r As DataRow In dtBatch.Rows
            If IsDBNull(r("Selected")) OrElse Not CBool(r("Selected")) Then AllChecked = False
        Next
        ' Checks every row, or clears them all when all were checked.
        For Each r As DataRow In dtBatch.Rows
            ' For example, 3 of 5 checked gives 5 checked, and 5 of 5 checked gives none.
            r("Selected") = Not AllChecked
        Next
    End Sub

    Private Sub btnSetStatus_Click(sender As Object, e As EventArgs) Handles btnSetStatus.Click
        If cboNewStatus.SelectedIndex < 0 Then Exit Sub
        Dim rows As List(Of DataRow) = CheckedRows()
        If rows.Count = 0 Then Exit Sub
        Dim Msg As String = "Set the status of " & rows.Count.ToString & " work order(s) to '" & cboNewStatus.Text & "'?"
        If MessageBox.Show(Msg, "Batch Actions", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        Dim conn As New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            conn.Open()
            For Each r As DataRow In rows
                ' One command runs per row on the same open connection. An error ends the loop,
                ' rows updated before it keep their new status, and the reload below still runs.
                Dim cmd As New OleDb.OleDbCommand("UPDATE WorkOrders SET Status = ? WHERE UniqueID = ?", conn)
                cmd.Parameters.AddWithValue("@Status", cboNewStatus.SelectedIndex)
                cmd.Parameters.AddWithValue("@UniqueID", CInt(r("UniqueID")))
                cmd.ExecuteNonQuery()
                ' One log line is written per updated row, naming its TaskID, the machine and the
                ' Windows user.
                AppendLogFile("BATCH ACTIONS: Status Change for " & Trim(r("TaskID").ToString) & " to '" & cboNewStatus.Text & "', PC: " & System.Net.Dns.GetHostName & ", User: " & System.Environment.UserName, "")
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Batch Actions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            conn.Close()
        End Try
        ' The reload shows the new statuses and clears all checks.
        LoadSingleSubject(cboSubject.Text)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If Rt_Delete = False Then
            NotAllowed()
            Exit Sub
        End If
        Dim rows As List(Of DataRow) = CheckedRows()
        If rows.Count = 0 Then Exit Sub
        Dim Msg As String = "Do you really want to delete " & rows.Count.ToString & " work order(s) and everything attached to them?"
        ' Button2 makes No the default answer.
        If MessageBox.Show(Msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        For Each r As DataRow In rows
            DeleteWorkOrder(CInt(r("UniqueID")))
        Next
        ' The subjects are rebuilt first, so a subject whose last orders were deleted drops from
        ' the list. The kept text still reloads it, giving an empty grid.
        FillSubjects()
        LoadSingleSubject(cboSubject.Text)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
