' Compares budgeted and actual amounts for twelve months, writing each month's difference and the
' yearly budget, actual and difference totals into text boxes. The recalculate item runs
' CalculateBudget, first calling GetCurrentWOCosts when the user answers Yes. Choosing an
' accounting year filters bsBudgets. The two report items build SQL from the current row or the
' chosen year, doubling single quotes, and hand it to c1WOReports. The save item passes straight
' to Update_Record.
Partial Public Class ucBudgets
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private Sub CalculateBudget()


        ' Val reads only the leading number in the text and returns 0 for blank or non-numeric
        ' text, so "1,200" counts as 1. A budget of 1200 minus an actual of 950.5 shows as 249.50.
        ' A zero difference shows as .00 because the pattern forces no integer digit.
        txtDif_JAN.Text = Format(Val(txtBud_JAN.Text) - Val(txtAct_JAN.Text), "##########.00")
        txtDif_FEB.Text = Format(Val(txtBud_FEB.Text) - Val(txtAct_FEB.Text), "##########.00")
        txtDif_MAR.Text = Format(Val(txtBud_MAR.Text) - Val(txtAct_MAR.Text), "##########.00")
        txtDif_APR.Text = Format(Val(txtBud_APR.Text) - Val(txtAct_APR.Text), "##########.00")
        txtDif_MAY.Text = Format(Val(txtBud_MAY.Text) - Val(txtAct_MAY.Text), "##########.00")
        txtDif_JUN.Text = Format(Val(txtBud_JUN.Text) - Val(txtAct_JUN.Text), "##########.00")
        txtDif_JUL.Text = Format(Val(txtBud_JUL.Text) - Val(txtAct_JUL.Text), "##########.00")
        txtDif_AUG.Text = Format(Val(txtBud_AUG.Text) - Val(txtAct_AUG.Text), "##########.00")
        txtDif_SEP.Text = Format(Val(txtBud_SEP.Text) - Val(txtAct_SEP.Text), "##########.00")
        txtDif_OCT.Text = Format(Val(txtBud_OCT.Text) - Val(txtAct_OCT.Text), "##########.00")
        txtDif_NOV.Text = Format(Val(txtBud_NOV.Text) - Val(txtAct_NOV.Text), "##########.00")
        txtDif_DEC.Text = Format(Val(txtBud_DEC.Text) - Val(txtAct_DEC.Text), "##########.00")

        Dim ActualTotal As Double
        Dim BudgetTotal As Double

        ' The totals are summed from the raw text values, not from the difference boxes written
        ' above.
        BudgetTotal = Val(txtBud_JAN.Text) + Val(txtBud_FEB.Text) + Val(txtBud_MAR.Text) + Val(txtBud_APR.Text)
        BudgetTotal = BudgetTotal + Val(txtBud_MAY.Text) + Val(txtBud_JUN.Text) + Val(txtBud_JUL.Text) + Val(txtBud_AUG.Text)
        BudgetTotal = BudgetTotal + Val(txtBud_SEP.Text) + Val(txtBud_OCT.Text) + Val(txtBud_NOV.Text) + Val(txtBud_DEC.Text)


        ActualTotal = Val(txtAct_JAN.Text) + Val(txtAct_FEB.Text) + Val(txtAct_MAR.Text) + Val(txtAct_APR.Text)
        ActualTotal = ActualTotal + Val(txtAct_MAY.Text) + Val(txtAct_JUN.Text) + Val(txtAct_JUL.Text) + Val(txtAct_AUG.Text)
        ActualTotal = ActualTotal + Val(txtAct_SEP.Text) + Val(txtAct_OCT.Text) + Val(txtAct_NOV.Text) + Val(txtAct_DEC.Text)

        txtBudTotal.Text = Format(BudgetTotal, "##########.00")
        txtActTotal.Text = Format(ActualTotal, "##########.00")
        ' The total difference comes from the two formatted totals, so it works on values already
        ' rounded to two decimals.
        txtDifTotal.Text = Format(Val(txtBudTotal.Text) - Val(txtActTotal.Text), "##########.00")

    End Sub

    Private Sub rbRecalulateTotals_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRecalulateTotals.ItemClick
        Dim drx As DialogResult
        ' The default button is No. Only Yes fetches new actual amounts, and every answer, Cancel
        ' included, goes on to the recalculation.
        drx = MessageBox.Show("Do you want to retreive new actual amounts at the same time?", "Recalculate Budget", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If drx = Windows.Forms.DialogResult.Yes Then
            GetCurrentWOCosts()
        ElseIf drx = Windows.Forms.DialogResult.No Then
        End If

        CalculateBudget()

    End Sub

    Private Sub cboAccountingYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAccountingYear.SelectedIndexChanged
        ' Single quotes in the year are doubled so the text stays a valid string literal in the
        ' filter expression.
        bsBudgets.Filter = "BudYear = '" & Replace(cboAccountingYear.Text, "'", "''") & "'"
    End Sub

    Private Sub rbReportCurrent_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbReportCurrent.ItemClick

        ' With an empty list there is no current row to read, so the report is skipped.
        If bsBudgets.Count < 1 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim drv As DataRowView
        Dim strSQL As String
        Dim strTitle As String

        drv = bsBudgets.Current
        strSQL = "SELECT * FROM Budgets WHERE BudgetCnt = '" & Replace(drv("BudgetCnt").ToString, "'", "''") & "' ORDER BY BudCat"
        strTitle = "Budget: " + drv("BudCat") + " - " + drv("BudYear").ToString

        c1WOReports.ReportBudgetSingle(strSQL, strTitle)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub rbReportAll_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbReportAll.ItemClick

        If bsBudgets.Count < 1 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim drv As DataRowView
        Dim strSQL As String
        Dim strTitle As String

        drv = bsBudgets.Current
        ' The query takes the year from the combo text, while the title takes it from the current
        ' row.
        strSQL = "SELECT * FROM Budgets WHERE BudYear = '" & Replace(cboAccountingYear.Text, "'", "''") & "' AND BudGroup = '1' ORDER BY BudCat"
        strTitle = "Budget: Maintenance Accounts - " + drv("BudYear").ToString
        c1WOReports.ReportBudgetAll(strSQL, strTitle)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub rbSaveChanges_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbSaveChanges.ItemClick

        Update_Record()

    End Sub
End Class
