''' <summary>
''' The completion wizard's options. ucScheduler.CompleteWorkOrder sets the texts and may turn
''' options off before LoadandConnect, then reads every choice after ShowDialog; the form is hidden,
''' not closed, so they stay readable. The down time is kept as total minutes in cboActMinutes.Tag.
''' </summary>
Public Class frmWOComplete

    ''' <summary>
    ''' Shows the work order and fills the date and down time from its row. The check boxes are left
    ''' as the caller set them; an AssetID of -1 (no asset) leaves no meter to refresh.
    ''' </summary>
    Public Sub LoadandConnect(ByVal TaskID As Integer, ByVal AssetID As Integer)
        Dim DownTime As Integer = 0

        lblWorkOrder.Text = GetWorkOrderID(TaskID)
        dateDone.EditValue = Today

        Dim conn As New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            conn.Open()
            Dim cmd As New OleDb.OleDbCommand("SELECT ActualDownTime FROM WorkOrders WHERE UniqueID = ?", conn)
            cmd.Parameters.AddWithValue("@UniqueID", TaskID)
            Dim value As Object = cmd.ExecuteScalar()
            If value IsNot Nothing AndAlso Not IsDBNull(value) Then DownTime = CInt(value)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Complete Work Order", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            conn.Close()
        End Try
        cboActHours.EditValue = TimeToHours(DownTime).ToString
        cboActMinutes.EditValue = TimeToMinutes(DownTime).ToString
        SaveActDownTime()

        If AssetID < 0 Then
            ckUpdateMeter.Checked = False
            ckUpdateMeter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the down time as one number of minutes in the minutes editor's Tag.
    ''' </summary>
    Private Sub SaveActDownTime()
        cboActMinutes.Tag = TimeToInteger(CInt(Val(cboActHours.Text)), CInt(Val(cboActMinutes.Text)))
    End Sub

    Private Sub cboActHours_EditValueChanged(sender As Object, e As EventArgs) Handles cboActHours.EditValueChanged
        SaveActDownTime()
    End Sub

    Private Sub cboActMinutes_EditValueChanged(sender As Object, e As EventArgs) Handles cboActMinutes.EditValueChanged
        SaveActDownTime()
    End Sub

    Private Sub ckSavetoHistory_CheckedChanged(sender As Object, e As EventArgs) Handles ckSavetoHistory.CheckedChanged
        ckAllAssets.Enabled = ckSavetoHistory.Checked
    End Sub

    Private Sub btnSelectMechanic_Click(sender As Object, e As EventArgs) Handles btnSelectMechanic.Click
        Dim lookups As New smcLookups.clsLookups
        If lookups.ShowEmployees(WOData.MainConnect, True, True, "") = 1 Then
            txtCompletedBy.Text = Mid(lookups.recName, 1, 40)
        End If
        lookups = Nothing
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        ' The caller stores the date and hands its text on, so a date is needed.
        If Not IsDate(dateDone.EditValue) Then
            MessageBox.Show("Please enter the date the work was completed.", "Complete Work Order", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        SaveActDownTime()
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

End Class
