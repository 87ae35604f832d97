Imports System.Globalization

''' <summary>
''' Repair-code report criteria: one repair code or all of them, and a range of completion dates.
''' On OK, Tag holds the report SQL: the completed work orders with their repair code's description
''' as RepairName, sorted by it (CodesRpt starts a heading whenever RepairName changes).
''' </summary>
Public Class frmCodesReport
    ''' <summary>
    ''' RepairIDs in the order of cboRepairCode's entries after the first ("All Repair Codes").
    ''' </summary>
    Private CodeIDs As New List(Of Integer)

    Private Sub frmCodesReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dateStart.EditValue = DateSerial(Year(Today), 1, 1)
        dateEnd.EditValue = Today
        ckUseAllDates.Checked = True

        cboRepairCode.Properties.Items.Clear()
        cboRepairCode.Properties.Items.Add("All Repair Codes")
        CodeIDs.Clear()
        Dim conn As New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            conn.Open()
            Dim cmd As New OleDb.OleDbCommand("SELECT RepairID, Description FROM RepairCodes ORDER BY Description", conn)
            Dim rdr As OleDb.OleDbDataReader = cmd.ExecuteReader
            Do While rdr.Read
                CodeIDs.Add(CInt(rdr("RepairID")))
                cboRepairCode.Properties.Items.Add(rdr("Description").ToString)
            Loop
            rdr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Repair Codes Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            conn.Close()
        End Try
        cboRepairCode.SelectedIndex = 0
    End Sub

    Private Sub ckUseAllDates_CheckedChanged(sender As Object, e As EventArgs) Handles ckUseAllDates.CheckedChanged
        dateStart.Enabled = Not ckUseAllDates.Checked
        dateEnd.Enabled = Not ckUseAllDates.Checked
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        Dim mySQL As String = "SELECT WorkOrders.*, RepairCodes.Description AS RepairName FROM WorkOrders " & _
                              "LEFT JOIN RepairCodes ON WorkOrders.RepairCode = RepairCodes.RepairID "

        ' The repairs done: completed work orders with a repair code.
        mySQL &= "WHERE WorkOrders.Status = 9 "
        If cboRepairCode.SelectedIndex > 0 Then
            mySQL &= "AND WorkOrders.RepairCode = " & CodeIDs(cboRepairCode.SelectedIndex - 1).ToString & " "
        Else
            mySQL &= "AND WorkOrders.RepairCode > 0 "
        End If

        If ckUseAllDates.Checked = False Then
            If Not IsDate(dateStart.EditValue) Or Not IsDate(dateEnd.EditValue) Then
                MessageBox.Show("Please select both a start and an end date.", "Repair Codes Report", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The end date counts as a whole day.
            mySQL &= "AND WorkOrders.CompletionDate >= #" & CDate(dateStart.EditValue).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# "
            mySQL &= "AND WorkOrders.CompletionDate < #" & CDate(dateEnd.EditValue).AddDays(1).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# "
        End If
        mySQL &= "ORDER BY RepairCodes.Description, WorkOrders.CompletionDate"

        ' The caller reads the query from Tag, so the form is hidden, not closed.
        Me.Tag = mySQL
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

End Class
