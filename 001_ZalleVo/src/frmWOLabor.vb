Imports smcLookups

''' <summary>
''' The labour of one work order: its WOLabor rows, one per mechanic (an employee of the main
''' database), with the time needed and the time worked in minutes. Changes are saved with Save or
''' when the dialog closes.
''' </summary>
Public Class frmWOLabor
    Private WOUnique As Integer
    Private daLabor As OleDb.OleDbDataAdapter
    Private dsLabor As New DataSet
    Private dtLabor As New DataTable("WOLabor")
    Private Bound As Boolean = False

    ''' <summary>
    ''' Loads the labour rows of work order WO_ID (WorkOrders.UniqueID). dialogReadOnly shows them
    ''' without the editing buttons.
    ''' </summary>
    Public Sub LoadandConnect(ByVal WO_ID As Integer, ByVal dialogReadOnly As Boolean)
        WOUnique = WO_ID
        lblWOid.Text = GetWorkOrderID(WO_ID)
        RefreshData()
        If dialogReadOnly Then
            btnAdd.Enabled = False
            btnRemove.Enabled = False
            btnSave.Enabled = False
            grpTime.Enabled = False
        End If
    End Sub

    Private Sub RefreshData()
        Try
            daLabor = New OleDb.OleDbDataAdapter("SELECT * FROM WOLabor WHERE WorkID = ?", WOData.WOConnect)
            daLabor.SelectCommand.Parameters.AddWithValue("@WorkID", WOUnique)
            dtLabor.Clear()
            daLabor.Fill(dtLabor)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "WOLabor RefreshData", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        If Not Bound Then
            ' The editors are bound once the table has its columns.
            If dsLabor.Tables.Count = 0 Then dsLabor.Tables.Add(dtLabor)
            bsWOLabor.DataSource = dtLabor
            spinHoursNeed.DataBindings.Add(New Binding("EditValue", bsWOLabor, "HoursNeed", True, DataSourceUpdateMode.OnPropertyChanged))
            spinHoursWorked.DataBindings.Add(New Binding("EditValue", bsWOLabor, "HoursWorked", True, DataSourceUpdateMode.OnPropertyChanged))
            Bound = True
        End If
        ShowTotals()
    End Sub

    ''' <summary>
    ''' Shows the summed times of all rows, e.g. "Needed: 3 hrs 0 mins".
    ''' </summary>
    Private Sub ShowTotals()
        Dim tNeed As Double = 0, tWorked As Double = 0
        For Each r As DataRow In dtLabor.Rows
            If r.RowState <> DataRowState.Deleted Then
                If Not IsDBNull(r("HoursNeed")) Then tNeed += CDbl(r("HoursNeed"))
                If Not IsDBNull(r("HoursWorked")) Then tWorked += CDbl(r("HoursWorked"))
            End If
        Next
        lblTotals.Text = "Needed: " & TimeToString(CInt(tNeed)) & vbCrLf & "Worked: " & TimeToString(CInt(tWorked))
    End Sub

    Private Sub bsWOLabor_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles bsWOLabor.ListChanged
        If Bound Then ShowTotals()
    End Sub

    Private Sub AddMechanic()
        Dim rsEmployee As New clsLookups
        If rsEmployee.ShowEmployees(WOData.MainConnect(), True, True, "") = 1 Then
            ' One row per mechanic: the time tracker adds its time to the row of WorkID and LaborID.
            For Each r As DataRow In dtLabor.Rows
                If r.RowState <> DataRowState.Deleted AndAlso CInt(r("LaborID")) = rsEmployee.recUID Then
                    MessageBox.Show(rsEmployee.recName & " is already listed for this work order.", "Add Mechanic", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Next
            Dim row As DataRow = dtLabor.NewRow
            row("WorkID") = WOUnique
            row("LaborID") = rsEmployee.recUID
            row("Mechanic") = Mid(rsEmployee.recName, 1, 100)
            row("HoursNeed") = 0
            row("HoursWorked") = 0
            dtLabor.Rows.Add(row)
            bsWOLabor.Position = bsWOLabor.Find("LaborID", rsEmployee.recUID)
            spinHoursNeed.Focus()
        End If
        rsEmployee = Nothing
        Me.Activate()
    End Sub

    Private Sub DeleteRecord()
        If bsWOLabor.Count < 1 Then Exit Sub
        Dim Rec As DataRowView = bsWOLabor.Current
        Dim Msg As String = "Do you really want to remove the selected mechanic?" & vbCrLf & vbCrLf & Rec.Item("Mechanic").ToString
        If MessageBox.Show(Msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            ' The database row goes on the next save.
            bsWOLabor.RemoveCurrent()
        End If
    End Sub

    ''' <summary>
    ''' Writes inserts, updates and deletes, then reloads so new rows get their keys.
    ''' </summary>
    Private Function SaveChanges() As Boolean
        Me.Validate()
        bsWOLabor.EndEdit()
        If Not HasChanges() Then Return True
        SaveChanges = oleSaveV2(daLabor, dsLabor, "WOLabor")
        If SaveChanges Then RefreshData()
    End Function

    ''' <summary>
    ''' True when a row was added or removed or a value really changed. The bound editors write
    ''' their value back whenever the current row changes, which marks a row modified without a change.
    ''' </summary>
    Private Function HasChanges() As Boolean
        For Each r As DataRow In dtLabor.Rows
            If r.RowState = DataRowState.Added Or r.RowState = DataRowState.Deleted Then Return True
            If r.RowState = DataRowState.Modified Then
                For Each c As DataColumn In dtLabor.Columns
                    If Not r(c, DataRowVersion.Original).Equals(r(c, DataRowVersion.Current)) Then Return True
                Next
            End If
        Next
        Return False
    End Function

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddMechanic()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        DeleteRecord()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveChanges()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unsaved changes are saved on Yes, dropped on No; Cancel (or a failed save) keeps the dialog
    ''' open.
    ''' </summary>
    Private Sub frmWOLabor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not btnSave.Enabled Then Exit Sub
        Me.Validate()
        bsWOLabor.EndEdit()
        If Not HasChanges() Then Exit Sub
        Dim result As DialogResult = MessageBox.Show("You have unsaved changes. Do you want to save them before closing?", "Unsaved Information", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            If Not SaveChanges() Then e.Cancel = True
        ElseIf result = DialogResult.No Then
            dsLabor.RejectChanges()
        Else
            e.Cancel = True
        End If
    End Sub

End Class
