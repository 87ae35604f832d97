''' <summary>
''' Asks for a start and an end date, or for all dates. The caller reads dateStart, dateEnd and
''' ckUseAllDates after ShowDialog; the form is hidden, not closed, so they stay readable.
''' </summary>
Public Class frmDateRange

    ''' <summary>
    ''' HideAllDates hides the all-dates choice (the delete range must be a real range). The default
    ''' range runs from DefaultDays days before today up to today.
    ''' </summary>
    Public Sub LoadandConnect(ByVal HideAllDates As Boolean, ByVal DefaultDays As Integer, ByVal DialogTitle As String)
        Me.Text = DialogTitle
        dateEnd.EditValue = Today
        dateStart.EditValue = DateAdd(DateInterval.Day, -DefaultDays, Today)
        If HideAllDates = True Then
            ckUseAllDates.Checked = False
            ckUseAllDates.Visible = False
        End If
    End Sub

    Private Sub ckUseAllDates_CheckedChanged(sender As Object, e As EventArgs) Handles ckUseAllDates.CheckedChanged
        dateStart.Enabled = Not ckUseAllDates.Checked
        dateEnd.Enabled = Not ckUseAllDates.Checked
    End Sub

    Private Sub ValidateDates()
        ' A later start pulls the end date up to match.
        If IsDate(dateStart.EditValue) And IsDate(dateEnd.EditValue) Then
            If CDate(dateStart.EditValue) > CDate(dateEnd.EditValue) Then dateEnd.EditValue = dateStart.EditValue
        End If
    End Sub

    Private Sub dateStart_EditValueChanged(sender As Object, e As EventArgs) Handles dateStart.EditValueChanged
        ValidateDates()
    End Sub

    Private Sub dateEnd_EditValueChanged(sender As Object, e As EventArgs) Handles dateEnd.EditValueChanged
        ValidateDates()
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        If ckUseAllDates.Checked = False Then
            If Not IsDate(dateStart.EditValue) Or Not IsDate(dateEnd.EditValue) Then
                MessageBox.Show("Please select both a start and an end date.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

End Class
