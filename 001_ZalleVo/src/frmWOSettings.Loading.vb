' Sets up the WOSettings form on load. It fills the main settings and then the WOSettings table,
' creating a settings row when none is found, shows the settings, and finally fills the start and
' end time lists.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class frmWOSettings
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' DialogResult is set before hiding, so a caller reading it afterwards sees Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub
    Private Sub RefreshData()
        Try
            taWOSettings.Fill(Me.SyraTia.WOSettings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "RefreshData", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This check runs even after a failed fill, because that failure is only reported.
        If bsWOSettings.Count < 1 Then
            ' When the settings row cannot be created, nothing is shown.
            If Not CreateWOSettings() Then
                MessageBox.Show("There was a problem locating the current settings", "Settings Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ShowSettings()
        Else
            ShowSettings()
        End If

    End Sub
    Private Sub frmWOSettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' A failed fill is only reported, so RefreshData and the time lists are still reached.
        Try
            taMainSettings.Fill(Me.MCMainDataSet.MainSettings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "frmWOSettings_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        RefreshData()
        ' Both lists get the same argument of 30, so their choices match.
        FillComboTimes(cboStart, 30)
        FillComboTimes(cboEnd, 30)
    End Sub

End Class
