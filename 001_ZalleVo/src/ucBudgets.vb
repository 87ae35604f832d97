' Manages yearly budget categories bound through bsBudgets, lets the user add and delete them, and
' saves them through taBudgets. For the selected budget, it totals the costs of completed work
' orders for the year chosen in cboAccountingYear, using a separate work database. The totals are
' split by month into the actual-cost boxes. Save-related handlers all go through Update_Record,
' whose True or False result decides whether a message is shown or an exit goes ahead.
Option Strict Off

Imports Stubs.OleDb

Partial Public Class ucBudgets
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private Sub ucBudgets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler bsBudgets.ListChanged, AddressOf NewRowCurrent
        PositionChangedAfterPush(bsBudgets, AddressOf bsBudgets_PositionChanged)

        taBudgets.Fill(Me.MCMainDataSet.Budgets)

        ' Starts eight years back and adds one before each insert; the loop runs 13 times, so the
        ' list covers the current year minus 7 through the current year plus 5.
        Dim iYear As Integer = Year(DateAdd(DateInterval.Year, -8, Now))
        Dim iCount As Short = 0
        Do
            iYear = iYear + 1
            Me.cboAccountingYear.Properties.Items.Add(iYear.ToString)
            iCount = iCount + 1
        Loop While iCount <= 12

        ' The current year is always in the list just built, so it is a valid choice.
        Me.cboAccountingYear.Text = Year(Now)

    End Sub

    Private Sub rbAddCategory_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbAddCategory.ItemClick

        frmNewBudget.ShowDialog()

        If frmNewBudget.DialogResult = Windows.Forms.DialogResult.OK Then

            ' AddNew makes the new row current, so drv below refers to that new row.
            bsBudgets.AddNew()
            Dim drv As DataRowView = bsBudgets.Current

            'Add the new data          
            drv("BudGroup") = 2
            ' The type is stored as the combo's index; bsBudgets_PositionChanged reads 0 as
            ' Accounts and any other value as Projects.
            drv("BudType") = frmNewBudget.cboAccountingTypes.SelectedIndex
            drv("BudYear") = frmNewBudget.cboAccountingYears.Text
            drv("BudCat") = frmNewBudget.txtCategory.Text

            If Update_Record() Then MessageBox.Show("The " + drv("BudCat") + " budget was created.", "New Budget", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
        ' Disposed whether the dialog was accepted or not.
        frmNewBudget.Dispose()

    End Sub


    Private Sub rbClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbClose.ItemClick

        Dim answer As Windows.Forms.DialogResult

        ' Yes saves and stays open if the save fails, No leaves without saving, and Cancel stays
        ' on the screen.
        answer = MessageBox.Show("Do you want to save any recent changes before exiting?", "Exit Budgets", _
                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If answer = Windows.Forms.DialogResult.Yes Then
            If Not Update_Record() Then Exit Sub
        ElseIf answer = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        'Close the current screen
        frmScheduler.NavBarControl1.ActiveGroup = frmScheduler.NavBarControl1.Groups(0)

    End Sub


    Private Function Update_Record() As Boolean

        Try
            ' EndEdit commits any pending edit of the current row into the table, so that Update
            ' sees it.
            Me.bsBudgets.EndEdit()
            taBudgets.Update(Me.MCMainDataSet.Budgets)
            Cursor = Cursors.Default
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Update Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cursor = Cursors.Default
            Return False

        Finally
            Cursor = Cursors.Default

        End Try

    End Function

    Private Sub rbRemoveCategory_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRemoveCategory.ItemClick

        ' Any runtime error in this handler is skipped over silently rather than shown.
        On Error Resume Next
        If bsBudgets.Count < 1 Then Exit Sub


        Dim msg As String
        Dim s As String
        Dim drv As DataRowView = bsBudgets.Current

        If Not IsDBNull(drv("BudCat")) Then
            ' Only the first 40 characters of the name are shown in the prompt.
            s = Mid$(drv("BudCat"), 1, 40)
        Else
            s = "Unknown Category"
        End If

        msg = "Do you really want to delete the selected budget?" & vbCrLf & vbCrLf & s
        ' No is the default button, so pressing Enter does not delete.
        If MessageBox.Show(msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        bsBudgets.RemoveCurrent()
        Cursor = Cursors.Default
        ' The removed row is only marked deleted until this update sends it to the database; the
        ' result is not checked.
        Call Update_Record()
        Cursor = Cursors.Default

    End Sub

    Private Sub bsBudgets_PositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsBudgets.PositionChanged

        ' With no rows there is nothing to show, so the type box and calculation are left as they
        ' are.
        If bsBudgets.Count < 1 Then
        Else
            Dim drv As DataRowView = bsBudgets.Current

            If Not IsDBNull(drv("BudType")) Then
                If drv("BudType") = 0 Then
                    txtAccountingType.Text = "Accounts"
                Else
                    txtAccountingType.Text = "Projects"
                End If
            Else
                txtAccountingType.Text = ""
            End If

            Call CalculateBudget()


        End If

    End Sub

    Private Sub GetCurrentWOCosts()

        If bsBudgets.Count < 1 Then Exit Sub

        Dim sFinalMonth As String
        Dim sInitialMonth As String
        Dim i As Short

        sInitialMonth = "1/1/" & Trim(cboAccountingYear.Text)
        sFinalMonth = "12/31/" & Trim(cboAccountingYear.Text)

        Dim drv As DataRowView = bsBudgets.Current

        Dim WOMonth As Short
        ' Slot 0 holds the year total, and slots 1 to 12 hold the month returned by Month().
        Dim WOCost(0 To 12) As Double
        For i = 0 To 12
            WOCost(i) = 0
        Next i

        Dim cmd As OleDbCommand
        Dim cnn As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim sSQL As String

        Dim ConnectionString As String = My.Settings.MCWorkConnectionString

        ' OleDb parameters are matched by position, not name, so the three values added below must
        ' stay in the order of the ? marks.
        sSQL = " AND CompletionDate >= ? AND CompletionDate < ? ORDER BY CompletionDate"
        If drv("BudType") = 0 Then
            sSQL = "SELECT * FROM WorkOrders WHERE Account = ?" & sSQL
        Else
            sSQL = "SELECT * FROM WorkOrders WHERE Project = ?" & sSQL
        End If

        cnn = New OleDbConnection(ConnectionString)
        Try
            cnn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Get Actual Costs", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' If the connection fails, the actual-cost boxes keep their previous values.
            Exit Sub
        End Try

        cmd = New OleDbCommand(sSQL, cnn)
        cmd.Parameters.AddWithValue("@Category", drv("BudCat").ToString())
        ' Invariant culture reads these strings as month/day/year whatever the machine's culture
        ' is.
        cmd.Parameters.AddWithValue("@StartDate", Date.Parse(sInitialMonth, Globalization.CultureInfo.InvariantCulture))
        ' The end bound is the day after Dec 31 and is exclusive, so work orders completed at any
        ' time on Dec 31 are still counted.
        cmd.Parameters.AddWithValue("@EndDate", Date.Parse(sFinalMonth, Globalization.CultureInfo.InvariantCulture).AddDays(1))

        Try
        rdr = cmd.ExecuteReader()

        If rdr.HasRows Then
            Do While rdr.Read()

                ' Rows missing a completion date or a cost are left out of both the month and the
                ' total.
                If Not IsDBNull(rdr("CompletionDate")) And Not IsDBNull(rdr("CostTotal")) Then
                    WOMonth = Month(rdr("CompletionDate"))

                    WOCost(0) = WOCost(0) + rdr("CostTotal")
                    WOCost(WOMonth) = WOCost(WOMonth) + rdr("CostTotal")
                End If


            Loop
        Else
            ' With no rows, all the boxes below are still set from zeros.
            MessageBox.Show("There were no completed work orders found in the selected budget year.", "Get Actual Costs", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Finally
            If rdr IsNot Nothing Then rdr.Close()
            cnn.Close()
        End Try

        ' The # digits force no leading zero, so amounts under one show with nothing before the
        ' decimal point, for example .50.
        txtAct_JAN.Text = Format$(WOCost(1), "##########.00")
        txtAct_FEB.Text = Format$(WOCost(2), "##########.00")
        txtAct_MAR.Text = Format$(WOCost(3), "##########.00")
        txtAct_APR.Text = Format$(WOCost(4), "##########.00")
        txtAct_MAY.Text = Format$(WOCost(5), "##########.00")
        txtAct_JUN.Text = Format$(WOCost(6), "##########.00")
        txtAct_JUL.Text = Format$(WOCost(7), "##########.00")
        txtAct_AUG.Text = Format$(WOCost(8), "##########.00")
        txtAct_SEP.Text = Format$(WOCost(9), "##########.00")
        txtAct_OCT.Text = Format$(WOCost(10), "##########.00")
        txtAct_NOV.Text = Format$(WOCost(11), "##########.00")
        txtAct_DEC.Text = Format$(WOCost(12), "##########.00")

        txtActTotal.Text = Format$(WOCost(0), "##########.00")

    End Sub

    Private Sub rbGetActuals_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbGetActuals.ItemClick

        ' Actuals are loaded first so that CalculateBudget works from the fresh values.
        Call GetCurrentWOCosts()
        Call CalculateBudget()

    End Sub

End Class
