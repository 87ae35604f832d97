' Edits audit groups and the audit questions that belong to them, with a DevExpress navigator for
' each list. Loading fills both tables, and each move to a new current group filters the question
' list to that group's GroupID, sorted by ItemOrder. Adding a row takes two steps. The navigator's
' Append click asks for the text and keeps it in NewGroup or NewItem; the AddingNew handler then
' sets AddingRecord, so the next CurrentChanged writes that text into the new row and saves it at
' once. GroupChanges and AuditChanges track unsaved edits and drive the prompts on closing or
' selecting, and in lookup mode the select button returns the chosen group through Tag and
' DialogResult.
Imports Stubs.OleDb

Public Class frmAuditGroups

    Dim NewGroup As String
    Dim NewItem As String
    ''' <summary>
    ''' Shared by both lists. Either AddingNew handler sets it, and AddNewGroup or AddNewItem clears
    ''' it once the new row is filled in.
    ''' </summary>
    Dim AddingRecord As Boolean = False
    ''' <summary>
    ''' GroupID of the current group, set on every group change. It is used both for the question
    ''' filter and as the GroupID stamped on new questions.
    ''' </summary>
    Dim CurGrpID As Integer
    Dim GroupChanges As Boolean = False
    Dim AuditChanges As Boolean = False
    ''' <summary>
    ''' Only sets up the buttons; the data is loaded in the Load handler. IsLookup shows or hides
    ''' the select button. dialogReadOnly = True hides the editing buttons on both navigators, while
    ''' False leaves them as they already are.
    ''' </summary>
    Public Sub LoadandConnect(ByVal IsLookup As Boolean, Optional ByVal dialogReadOnly As Boolean = False)
        If IsLookup Then
            btnSelect.Visible = True
        Else
            btnSelect.Visible = False
        End If

        If dialogReadOnly Then
            With dataAuditGroups.Buttons
                .Remove.Visible = False
                .Append.Visible = False
                .EndEdit.Visible = False
                .CancelEdit.Visible = False
            End With

            With dataAuditItems.Buttons
                .Remove.Visible = False
                .Append.Visible = False
                .EndEdit.Visible = False
                .CancelEdit.Visible = False
            End With

        End If
    End Sub
    ''' <summary>
    ''' Group changes are checked first, so when both flags are set only the group message appears.
    ''' No is the default button and cancels the close. Yes closes without saving anything.
    ''' </summary>
    Private Sub frmAuditGroups_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If GroupChanges Then
            If MessageBox.Show("You have unsaved Group changes. Do you still want to exit?", "Unsaved Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        ElseIf AuditChanges Then
            If MessageBox.Show("You have unsaved Audit Item changes. Do you still want to exit?", "Unsaved Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub frmAuditGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The handlers are attached before the Fill calls below, so they also receive the list
        ' changes those fills raise.
        AddHandler bsAuditGroups.ListChanged, AddressOf NewRowCurrent
        AddHandler bsAuditQuestions.ListChanged, AddressOf NewRowCurrent
        ' Questions are filled before groups so that the group CurrentChanged raised by the second
        ' fill filters a question table that already holds its rows.
        Me.taAuditQuestions.Fill(Me.SyraTia.AuditItems)
        Me.taAuditGroups.Fill(Me.SyraTia.AuditGroups)

    End Sub

    ''' <summary>
    ''' Remove is fully handled here, which stops the navigator's own removal, and is passed to
    ''' DeleteGroup. For Append, an empty or cancelled InputBox marks the click handled so no row is
    ''' appended. Otherwise the navigator appends, which raises AddingNew and then CurrentChanged.
    ''' CancelEdit is not marked handled, so the navigator's own cancel still runs after the flag is
    ''' cleared.
    ''' </summary>
    Private Sub dataAuditGroups_ButtonClick(sender As Object, e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs) Handles dataAuditGroups.ButtonClick
        If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
            e.Handled = True
            DeleteGroup()
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Append Then
            NewGroup = InputBox("Enter the name or title for your new group in the space provide and click OK", "New Audit Group", "New Group")
            If Trim(NewGroup) = "" Then
                e.Handled = True
                Exit Sub
            Else
                GroupChanges = True
            End If
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.EndEdit Then
            SaveGroups()

        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.CancelEdit Then
            GroupChanges = False
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Commits the pending edit, then sends all inserts, updates and deletes in the group table to
    ''' the database. The flag is cleared only when Update succeeds, so a failed save keeps the
    ''' unsaved prompt active.
    ''' </summary>
    Private Sub SaveGroups()
        Try
            bsAuditGroups.EndEdit()
            Me.taAuditGroups.Update(Me.SyraTia.AuditGroups)
            GroupChanges = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Update Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub bsAuditGroups_AddingNew(sender As Object, e As System.ComponentModel.AddingNewEventArgs) Handles bsAuditGroups.AddingNew
        AddingRecord = True
    End Sub

    ''' <summary>
    ''' When no groups remain, the question navigator is disabled, so questions cannot be appended
    ''' without a group. Otherwise a current group with GroupID 7 gives the filter "GroupID = 7".
    ''' </summary>
    Private Sub bsAuditGroups_CurrentChanged(sender As Object, e As System.EventArgs) Handles bsAuditGroups.CurrentChanged
        ' AddNewGroup runs first, so a newly appended group has been saved and reloaded from the
        ' database before its GroupID is read below.
        If AddingRecord Then
            AddNewGroup()
        End If

        If bsAuditGroups.Count < 1 Then
            dataAuditItems.Enabled = False
            Exit Sub
        Else
            dataAuditItems.Enabled = True
        End If

        Dim DR As System.Data.DataRowView = bsAuditGroups.Current
        CurGrpID = CInt(DR.Item("GroupID"))
        bsAuditQuestions.Filter = "GroupID = " & CurGrpID.ToString
        bsAuditQuestions.Sort = "ItemOrder"

    End Sub
    ''' <summary>
    ''' AddingRecord is cleared before anything else because the save, refill and position changes
    ''' below raise CurrentChanged again, which would otherwise call back into this method. The
    ''' table is refilled so the new row carries the values the database stored. If the row at the
    ''' old position no longer holds the new description after the reload, Find moves to the first
    ''' row with that description.
    ''' </summary>
    Private Sub AddNewGroup()
        AddingRecord = False

        Try
            Dim iPos As Integer
            Dim DR As System.Data.DataRowView = bsAuditGroups.Current
            DR.Item("Description") = NewGroup
            bsAuditGroups.EndEdit()
            taAuditGroups.Update(Me.SyraTia.AuditGroups)
            iPos = bsAuditGroups.Position
            bsAuditGroups.EndEdit()
            taAuditGroups.Update(Me.SyraTia.AuditGroups)
            taAuditGroups.Fill(Me.SyraTia.AuditGroups)
            bsAuditGroups.Position = iPos
            DR = bsAuditGroups.Current
            If DR.Item("Description") <> NewGroup Then
                bsAuditGroups.Position = bsAuditGroups.Find("Description", NewGroup)
            End If

            GroupChanges = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Add New Group Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    ''' <summary>
    ''' A group is deleted only when the filtered question list, meaning the current group's
    ''' questions, is empty. After confirmation the row is removed and saved to the database
    ''' straight away rather than waiting for EndEdit.
    ''' </summary>
    Private Sub DeleteGroup()
        If bsAuditGroups.Count < 0 Then Exit Sub
        If bsAuditQuestions.Count > 0 Then
            MessageBox.Show("All questions in a group must be deleted before the group itself can be deleted.", "Delete Group", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim DR As System.Data.DataRowView = bsAuditGroups.Current
        Dim GroupID As Integer = DR.Item("GroupID")
        Dim Description As String = DR.Item("Description")

        Dim msg As String = "Do you really want to delete the selected Audit Group?" & vbCrLf & vbCrLf & Description

        Try
            If MessageBox.Show(msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                bsAuditGroups.RemoveCurrent()
                GroupChanges = True
                Me.SaveGroups()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes one group straight in the database through its own connection, apart from the bound
    ''' tables. It reads the matching row, runs the parameterised DELETE, accepts the changes on the
    ''' read row, and then runs the adapter update. A failed DELETE shows the error and returns
    ''' False. A failure in the later update is only reported, and True is still returned.
    ''' </summary>
    Private Function DelGroup(ByVal GroupID As Integer) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim DelOK As Boolean = False
        Dim connectionString As String = My.Settings.MCWorkConnectionString

        Dim strSELECT As String = "SELECT GroupID FROM AuditGroups WHERE GroupID = '" & GroupID.ToString & "'"
        Dim strDELETE As String = "DELETE AuditGroups WHERE GroupID = @GroupID_del"
        Dim adapter As OleDbDataAdapter = New OleDbDataAdapter(strSELECT, connectionString)
        Dim table As New DataTable("AuditGroups")

        adapter.Fill(table)

        Dim connection As New OleDbConnection(connectionString)
        connection.Open()

        Dim command As OleDbCommand = New OleDbCommand(strDELETE, connection)
        command.Parameters.AddWithValue("GroupID_del", GroupID)
        Dim R As DataRow = table.Rows(0)
        Try
            command.ExecuteNonQuery()
            R.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Audit Group Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            connection.Close()
            Me.Cursor = Cursors.Default
            Exit Function
        End Try
        Try
            adapter.Update(table)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Audit Group Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
        DelOK = True
        Return DelOK

    End Function
    ''' <summary>
    ''' Works like the group navigator. Append is refused with a message when there is no group, and
    ''' an empty or cancelled question text stops the append.
    ''' </summary>
    Private Sub dataAuditItems_ButtonClick(sender As Object, e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs) Handles dataAuditItems.ButtonClick
        If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
            e.Handled = True
            DeleteItem()

        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Append Then
            If bsAuditGroups.Count < 1 Then
                e.Handled = True
                MessageBox.Show("You don't have a group selected to add items to. Please add a group", "New Question", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                NewItem = InputBox("Enter your new question in the space provided and click OK", "New Audit Question", "New Question")
                If Trim(NewItem) = "" Then
                    e.Handled = True
                    Exit Sub
                Else
                    AuditChanges = True
                End If
            End If
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.EndEdit Then
            SaveItems()
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.CancelEdit Then
            AuditChanges = False
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Works like SaveGroups for the question table, and the flag again clears only on success.
    ''' </summary>
    Private Sub SaveItems()
        Try
            bsAuditQuestions.EndEdit()
            Me.taAuditQuestions.Update(Me.SyraTia.AuditItems)
            AuditChanges = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Update Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub bsAuditQuestions_AddingNew(sender As Object, e As System.ComponentModel.AddingNewEventArgs) Handles bsAuditQuestions.AddingNew
        AddingRecord = True
    End Sub

    ''' <summary>
    ''' Acts only while a question row is being appended; ordinary moves through the list do nothing
    ''' here.
    ''' </summary>
    Private Sub bsAuditQuestions_CurrentChanged(sender As Object, e As System.EventArgs) Handles bsAuditQuestions.CurrentChanged
        If AddingRecord Then
            AddNewItem()
        End If
    End Sub
    ''' <summary>
    ''' If the current group has no GroupID from the database yet, AddingRecord is left set, so the
    ''' next question CurrentChanged tries again. ItemOrder is taken from the question list's count
    ''' at this moment and stored as text, so a count of 3 writes "3".
    ''' </summary>
    Private Sub AddNewItem()
        If bsAuditGroups.Count < 1 Then Exit Sub
        Dim DR2 As System.Data.DataRowView = bsAuditGroups.Current
        If IsDBNull(DR2.Item("GroupID")) Then
            MessageBox.Show("Cannot create questions at this time. The group ID value has not updated.", "New Question", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        AddingRecord = False
        Dim count As Integer = bsAuditQuestions.Count
        Try
            ' The new row is current here because this runs from the CurrentChanged that the
            ' append raises.
            Dim DR As System.Data.DataRowView = bsAuditQuestions.Current
            DR.Item("Question") = NewItem
            DR.Item("GroupID") = CurGrpID
            DR.Item("ItemOrder") = count.ToString
            bsAuditQuestions.EndEdit()
            Me.taAuditQuestions.Update(Me.SyraTia.AuditItems)
            AuditChanges = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Add New Group Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Like DeleteGroup, confirmation removes the row and saves it to the database at once.
    ''' AuditChanges is set before the save, so it stays set if SaveItems fails.
    ''' </summary>
    Private Sub DeleteItem()
        Dim DR As System.Data.DataRowView = bsAuditQuestions.Current
        Dim ItemID As Integer = DR.Item("ItemID")
        Dim Description As String = DR.Item("Question")

        Dim msg As String = "Do you really want to delete the selected Audit Question?" & vbCrLf & vbCrLf & Description

        Try
            If MessageBox.Show(msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                bsAuditQuestions.RemoveCurrent()
                AuditChanges = True
                Me.SaveItems()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    ''' <summary>
    ''' Same sequence as DelGroup for a single question, but the result is set through the function
    ''' name. A failed DELETE or a failed adapter update returns False, and only a full run returns
    ''' True.
    ''' </summary>
    Private Function DelItem2(ByVal ItemID As Integer) As Boolean
        Dim DelOK As Boolean = False
        Me.Cursor = Cursors.WaitCursor
        Dim connectionString As String = My.Settings.MCWorkConnectionString

        Dim strSELECT As String = "SELECT ItemID FROM AuditItems WHERE ItemID = " & ItemID.ToString
        Dim strDELETE As String = "DELETE AuditItems WHERE ItemID = @ItemID_del"
        Dim adapter As OleDbDataAdapter = New OleDbDataAdapter(strSELECT, connectionString)
        Dim table As New DataTable("AuditItems")

        adapter.Fill(table)

        Dim connection As New OleDbConnection(connectionString)
        connection.Open()

        Dim command As OleDbCommand = New OleDbCommand(strDELETE, connection)
        command.Parameters.AddWithValue("ItemID_del", ItemID)
        Dim R As DataRow = table.Rows(0)
        Try
            command.ExecuteNonQuery()
            R.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Audit Question Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            connection.Close()
            DelItem2 = False
            Me.Cursor = Cursors.Default
            Exit Function
        End Try
        Try
            adapter.Update(table)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Audit Question Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
        DelItem2 = True

    End Function
    ''' <summary>
    ''' Uses the same single-prompt check as closing. The flags are cleared because the form is
    ''' hidden, not closed, and should not prompt again when it is closed later. The caller reads
    ''' the GroupID from the form's Tag and the description from this button's Tag. With no groups,
    ''' the method returns before setting DialogResult, so the form stays open.
    ''' </summary>
    Private Sub btnSelect_Click(sender As Object, e As System.EventArgs) Handles btnSelect.Click
        If GroupChanges Then
            If MessageBox.Show("You have unsaved Group changes. Do you still want to exit?", "Unsaved Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        ElseIf AuditChanges Then
            If MessageBox.Show("You have unsaved Audit Item changes. Do you still want to exit?", "Unsaved Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        GroupChanges = False
        AuditChanges = False

        If bsAuditGroups.Count < 1 Then Exit Sub

        Dim DR As System.Data.DataRowView = bsAuditGroups.Current
        Me.Tag = DR.Item("GroupID")
        btnSelect.Tag = DR.Item("Description")
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub
    Private Sub dataAuditGroups_Click(sender As System.Object, e As System.EventArgs) Handles dataAuditGroups.Click

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click

    End Sub
End Class
