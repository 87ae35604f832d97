' A form for answering audit questions for one work order. LoadandConnect stores WorkID and limits
' the questions to one group, ordered by ItemOrder. Each time the current question changes,
' pending answer edits are written through taAnswers. The answers are then filtered to that work
' order and question, extra rows are removed, and a row is created when there is none. WorkID is
' shared state that is read by the filter, by AddAnswer and by SaveChanges, and it stays 0 until
' LoadandConnect runs.
Imports OleDb = Stubs.OleDb
Imports Stubs.OleDb

Public Class frmAuditPerform
    Dim WorkID As Integer
    Dim AnsID As Integer

    Private Sub frmAuditPerform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every change to the answers list reaches NewRowCurrent, including the row added by
        ' AddNew in AddAnswer.
        AddHandler bsAnswers.ListChanged, AddressOf NewRowCurrent
        'populate dropdown
        cboResponse.Properties.Items.Add("Yes")
        cboResponse.Properties.Items.Add("No")
        cboResponse.Properties.Items.Add("Completed")
        cboResponse.Properties.Items.Add("Skipped")
        cboResponse.Properties.Items.Add("N/A")

        ' Both tables are filled whole, and the binding-source filters then narrow what is shown.
        taAnswers.Fill(Me.SyraTia.WOAudits)
        taQuestions.Fill(Me.SyraTia.AuditItems)
    End Sub
    Public Sub LoadandConnect(ByVal WrkID As Integer, ByVal RecID As Integer)
        WorkID = WrkID
        ' RecID is a group number, so the question list shows only that group, and its order
        ' drives PositionChanged.
        bsQuestions.Filter = "GroupID = " & RecID.ToString
        bsQuestions.Sort = "ItemOrder"

    End Sub
    Private Sub AddAnswer()
        Dim drvB As DataRowView
        Dim drvA As DataRowView
        ' The new answer takes its ItemID from whichever question is current when this is called.
        drvA = bsQuestions.Current
        'define a new answer
        Try
            bsAnswers.AddNew()
            drvB = bsAnswers.Current
            drvB("ItemID") = drvA("ItemID")
            drvB("WorkID") = WorkID
            drvB("Initial") = "new"
            ' EndEdit commits the new row into WOAudits before SaveChanges runs, and "new" in
            ' Initial marks a row that has not been answered yet.
            bsAnswers.EndEdit()
            SaveChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Add New Answer Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            ' Commits any open edit so that Update sees it, and Hide keeps the form instance and
            ' its data alive.
            bsAnswers.EndEdit()
            taAnswers.Update(SyraTia.WOAudits)
            SaveChanges()
            Me.Hide()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Record Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub bsQuestions_PositionChanged(sender As System.Object, e As System.EventArgs) Handles bsQuestions.PositionChanged
        Dim drvQ As DataRowView
        Dim strFilter As String
        Dim intCount As Integer
        Dim intI As Integer
        ' Mono also raises PositionChanged while no question is current (position -1).
        If bsQuestions.Position < 0 Then Exit Sub
        '
        'we will be trying to read possibly from multiple WorkIDs, catch errors
        Try
            ' The previous question's answer is written before the filter changes, and a failure
            ' here is shown but filtering still goes on.
            bsAnswers.EndEdit()
            taAnswers.Update(Me.SyraTia.WOAudits)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Record Update Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Try

            drvQ = bsQuestions.Current
            AnsID = drvQ("ItemID")
            strFilter = "WorkID = " & WorkID.ToString & " AND ItemID = " _
            & drvQ("ItemID").ToString
            bsAnswers.Filter = strFilter
            'correct multiple recs
            intCount = bsAnswers.Count
            If intCount > 1 Then
                ' With 3 matching rows the loop runs for intI 1 and 2, removing two rows and
                ' keeping one, and it ends with intI at 3, so the message reads "2 Records
                ' Removed".
                For intI = 1 To intCount - 1
                    bsAnswers.RemoveCurrent()
                    bsAnswers.MoveNext()
                Next
                bsAnswers.EndEdit()
                taAnswers.Update(Me.SyraTia.WOAudits)
                MsgBox((intI - 1).ToString & " Records Removed")
            End If
            ' A question with no answer for this work order gets one at once, so every visited
            ' question has exactly one row.
            If bsAnswers.Count < 1 Then
                AddAnswer()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Filtering Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub SaveChanges()

        Dim strConnect As String
        Dim strQuery As String
        Dim dsMain As DataSet
        Dim dadMain As OleDb.OleDbDataAdapter
        Dim dbcCB As OleDb.OleDbCommandBuilder
        Dim dbcDel As OleDb.OleDbCommand
        Dim dbcIns As OleDb.OleDbCommand
        Dim dbcUpd As OleDb.OleDbCommand
        Dim objConnect As OleDb.OleDbConnection


        Try
            'create the connection
            strConnect = WOData.WOConnect
            'create the sel statement
            strQuery = "SELECT AuditID, ItemID, WorkID, Initial FROM WOAudits " & _
                                    "WHERE WorkID = ?"
            'create the data connection
            objConnect = New Stubs.OleDb.OleDbConnection _
            (strConnect)
            'create the data adapter
            dadMain = New Stubs.OleDb.OleDbDataAdapter
            'sel cmd
            dadMain.SelectCommand = New OleDbCommand _
            (strQuery, objConnect)
            ' This value binds the single ? placeholder, which limits the rows to the current work
            ' order.
            dadMain.SelectCommand.Parameters.AddWithValue("WorkID", WorkID)
            'cB cmd for sel
            dbcCB = New OleDbCommandBuilder _
            (dadMain)
            'open the connections
            objConnect.Open()
            'create a dsMain
            dsMain = New DataSet
            'fill dsMain with schema mapping
            dadMain.Fill(dsMain, "WOAudits")
            'get commands
            dbcDel = dbcCB.GetDeleteCommand
            dbcIns = dbcCB.GetInsertCommand
            dbcUpd = dbcCB.GetUpdateCommand
            'update the new table from the memory table
            dadMain.Update(dsMain, "WOAudits")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save Changes Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The connection is disposed whether the fill or update succeeded, and the check
            ' covers a failure before it was created.
            If objConnect IsNot Nothing Then objConnect.Dispose()
        End Try
    End Sub

    Private Sub cboResponse_LostFocus(sender As Object, e As System.EventArgs) Handles cboResponse.LostFocus
    End Sub
End Class
