''' <summary>
''' Dialog for choosing a budget's accounting type, year and category. Load fills the type and year
''' lists; the category button opens a quick-selection list keyed by the chosen type; Accept insists
''' on a category, then hides the form with an OK result so the caller can read its fields.
''' </summary>
Public Class frmNewBudget
    Private Const qkProjects As Int16 = 1300
    Private Const qkAccounts As Int16 = 1400

    Private Sub frmNewBudget_Load(sender As Object, e As EventArgs) Handles Me.Load
        cboAccountingTypes.Properties.Items.Add("Accounts")
        cboAccountingTypes.Properties.Items.Add("Projects")
        ' Starts five years back and increments before each add, so the eleven entries run from
        ' four years ago to six ahead, and index 4 is the current year.
        Dim startYear As Integer = Year(DateAdd(DateInterval.Year, -5, Now))
        For y As Int16 = 0 To 10
            startYear += 1
            cboAccountingYears.Properties.Items.Add(startYear.ToString)
        Next
        cboAccountingTypes.SelectedIndex = 0
        cboAccountingYears.SelectedIndex = 4
    End Sub

    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles btnAccept.Click
        If Trim(txtCategory.Text) = "" Then
            MessageBox.Show("A budget category must be selected", "Action Denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        ' The form is hidden rather than closed, so its controls stay readable after the dialog
        ' returns.
        Me.Hide()
    End Sub

    Private Sub btnSelectCategory_Click(sender As Object, e As EventArgs) Handles btnSelectCategory.Click
        Dim _quick As New smcWorkOrders.clsWorkOrders
        Dim pick As Boolean
        If cboAccountingTypes.Text = "Accounts" Then
            ' Only a return of 1 counts as a pick; otherwise txtCategory keeps its previous text.
            pick = If(_quick.ShowQuick(WOData.WOConnect, qkAccounts, "Quick Selection", False, False) = 1, True, False)
            If pick Then txtCategory.Text = _quick.qwkText
        Else
            pick = If(_quick.ShowQuick(WOData.WOConnect, qkProjects, "Quick Selection", False, False) = 1, True, False)
            If pick Then txtCategory.Text = _quick.qwkText
        End If
        _quick = Nothing
    End Sub
End Class
