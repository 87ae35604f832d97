' A dialog for choosing and maintaining repair codes for one asset, bound through bsRepairCodes to
' the SyraTia.RepairCodes table, which taRepairCodes fills and updates. The caller calls
' LoadandConnect to set the asset and filter; Load then fills the table through the adapter. The
' navigator's buttons are routed to add, delete, save and cancel routines, and HasChanges tracks
' edits so that closing or OK asks before dropping them. OK returns the chosen code through Me.Tag
' (Description) and btnOK.Tag (RepairID), then hides the form instead of closing it.
Imports DevExpress.XtraEditors

Public Class frmRepairCodes

    ''' <summary>
    ''' Asset id set by LoadandConnect and used in the filters and as the EquipID of equipment-only
    ''' codes; it stays 0 if LoadandConnect is never called.
    ''' </summary>
    Private EquipID As Integer
    ''' <summary>
    ''' Set by adding, deleting and the Append button; cleared by saving, cancelling and OK; read by
    ''' FormClosing and OK.
    ''' </summary>
    Private HasChanges As Boolean

    Public Sub LoadandConnect(ByVal AssetID As Integer, Optional ByVal dialogReadOnly As Boolean = False)

        EquipID = AssetID
        ' For AssetID 42 this gives "EquipID = 42 OR EquipID = 1", so rows with either value are
        ' listed, sorted by Description.
        bsRepairCodes.Filter = "EquipID = " & EquipID.ToString & " OR EquipID = " & 1
        bsRepairCodes.Sort = "Description"

        ' Read-only mode hides the editing buttons, leaving only navigation and selection.
        If dialogReadOnly = True Then
            With Me.dataRepairCodes.Buttons
                .Remove.Visible = False
                .Append.Visible = False
                .EndEdit.Visible = False
                .CancelEdit.Visible = False
            End With
        End If
    End Sub

    Private Sub AddNewItem(ByVal NewTitle As String)

        Dim msgTitle As String = "Would you like to add this new Repair Code to the global list, " & _
            "or to the assigned Equipment only?" & vbCrLf & vbCrLf
        msgTitle &= "A YES answer assigns the new code to the Global list." & vbCrLf
        msgTitle &= "A NO answer assigns it to the selected Equipment list only." & vbCrLf
        msgTitle &= "Cancel cancels the operation."

        Dim AnswerGlobal As Windows.Forms.DialogResult
        ' When the form's asset is 1 the question is skipped and treated as No, so the new code
        ' gets EquipID 1.
        If EquipID <> 1 Then
            AnswerGlobal = MessageBox.Show(msgTitle, NewTitle, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        Else
            AnswerGlobal = Windows.Forms.DialogResult.No
        End If

        If AnswerGlobal = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' AddNew makes the new row Current, which the next line reads. EndEdit commits it, Update
        ' writes it to the database at once, and Fill reloads the table. On an error, the message
        ' is shown and HasChanges is left as it was.
        bsRepairCodes.AddNew()
        Try
            Dim drvNewCode As DataRowView = bsRepairCodes.Current
            drvNewCode("Description") = Trim(NewTitle)
            If AnswerGlobal = Windows.Forms.DialogResult.Yes Then
                drvNewCode("EquipID") = VariantType.Null
            Else
                drvNewCode("EquipID") = EquipID
            End If
            bsRepairCodes.EndEdit()
            Me.taRepairCodes.Update(Me.SyraTia.RepairCodes)
            Me.taRepairCodes.Fill(Me.SyraTia.RepairCodes)
            HasChanges = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Add New Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' RemoveCurrent only marks the row deleted in the dataset. The database changes when
    ''' SaveChanges runs Update, and CancelEdit's RejectChanges can still restore the row.
    ''' </summary>
    Private Sub DeleteRecord()

        Dim drvDelete As DataRowView
        drvDelete = bsRepairCodes.Current
        Dim rName As String = drvDelete("Description")
        Dim msg As String = "Do you really want to delete the selected code?" _
            & vbCrLf & vbCrLf & rName
        Dim AnswerDelete As DialogResult
        Try
            AnswerDelete = MessageBox.Show(msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If AnswerDelete = Windows.Forms.DialogResult.Yes Then
                bsRepairCodes.RemoveCurrent()
                HasChanges = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes one code straight from the database by RepairID, outside the bound dataset. The
    ''' early Exit Function path returns False; reaching the end returns True.
    ''' </summary>
    Private Function DelItem(ByVal QuickUid As Integer) As Boolean

        Dim DelOK As Boolean = False

        Me.Cursor = Cursors.WaitCursor

        'Set up SQL statements and..
        Dim connectionString As String = My.Settings.MCWorkConnectionString
        Dim selectSQL As String = "SELECT RepairID FROM RepairCodes WHERE RepairID = " + QuickUid.ToString

        'Set up delete SQL and connection for data-source
        Dim deleteSQL As String = "DELETE RepairCodes WHERE RepairID = @QID_del"

        Dim RepairCodesDA As New OleDb.OleDbDataAdapter(selectSQL, connectionString)

        'Set up data table which also get populated
        Dim RepairCodes As New DataTable("RepairCodes")
        RepairCodesDA.Fill(RepairCodes)

        'Set up database connections
        Dim myConnection As New OleDb.OleDbConnection(connectionString)
        myConnection.Open()

        'Create the delete command..
        Dim delcommand As New OleDb.OleDbCommand(deleteSQL, myConnection)
        ' OLE DB binds parameters by position, so this single value fills the one placeholder.
        delcommand.Parameters.AddWithValue("QID_del", QuickUid)

        'getting ready to clean up the data table..
        Dim row As DataRow
        ' Rows(0) needs QuickUid to match an existing row; an unknown id throws inside the
        ' Try below.

        'tell the row about the delete statement..
        Try
            ' AcceptChanges marks the loaded row unchanged, so the adapter's Update below finds no
            ' pending change for it.
            row = RepairCodes.Rows(0)
            delcommand.ExecuteNonQuery()
            row.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Code Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myConnection.Close()
            Me.Cursor = Cursors.Default
            Exit Function
        End Try

        'and update the data-table..
        Try
            RepairCodesDA.Update(RepairCodes)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Code Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            myConnection.Close()
            Me.Cursor = Cursors.Default
        End Try
        DelOK = True

        Return DelOK

    End Function

    Private Sub bsRepairCodes_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsRepairCodes.PositionChanged

        ' Any error while reading the current row is ignored. The Count check keeps an empty list
        ' from setting the label.
        On Error Resume Next
        If bsRepairCodes.Count > 0 Then
            Dim drvRepair As DataRowView
            drvRepair = bsRepairCodes.Current
            lblCurrentRecord.Text = drvRepair("Description")
        End If
    End Sub

    Private Sub ckEquipOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckEquipOnly.CheckedChanged

        ' When checked, only this asset's codes are listed; when unchecked, rows with EquipID 1
        ' are listed again.
        If ckEquipOnly.EditValue = True Then
            bsRepairCodes.Filter = "EquipID = '" & EquipID.ToString & "'"
            bsRepairCodes.Sort = "Description"
        Else
            bsRepairCodes.Filter = "EquipID = '" & EquipID.ToString & "' OR EquipID = " & 1
            bsRepairCodes.Sort = "Description"
        End If
    End Sub

    Private Sub frmRepairCodes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The default button is No, so pressing Enter keeps the form open by setting e.Cancel.
        If HasChanges = True Then
            Dim Msg As String = "You have unsaved changes. Do you still want to exit?"
            Dim answer As DialogResult = MessageBox.Show(Msg, "Unsaved Information", MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If answer = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub frmReapirCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The ListChanged handler is attached before Fill, so it also sees the changes Fill
        ' raises; the filter set by LoadandConnect applies to the filled rows.
        AddHandler bsRepairCodes.ListChanged, AddressOf NewRowCurrent
        Me.taRepairCodes.Fill(Me.SyraTia.RepairCodes)
    End Sub

    Private Sub dataRepairCodes_ButtonClick1(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs) Handles dataRepairCodes.ButtonClick

        ' Remove and Append set Handled so the navigator skips its own action and these routines
        ' run instead. EndEdit and CancelEdit are left unhandled, so the navigator's own action
        ' still runs as well.
        If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
            e.Handled = True
            DeleteRecord()
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Append Then
            e.Handled = True
            Dim NewTitle As String
            ' InputBox returns an empty string on Cancel. Blank input skips AddNewItem, but
            ' HasChanges is still set.
            NewTitle = InputBox("Enter your new quick item in the space provided and click OK.", "New Repair Code", _
                "New Code")
            If Trim(NewTitle) <> "" Then
                AddNewItem(NewTitle)
            End If
            HasChanges = True
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.EndEdit Then
            SaveChanges()
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.CancelEdit Then
            ' Undoes every unsaved change in the table, including deletes. Codes added through
            ' AddNewItem were already written by Update, so they stay.
            Me.SyraTia.RepairCodes.RejectChanges()
            HasChanges = False
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Update sends the pending inserts, updates and deletes. On failure the message is shown and
    ''' HasChanges stays True; the cursor is reset in either case.
    ''' </summary>
    Private Sub SaveChanges()
        Me.Cursor = Cursors.WaitCursor
        Try
            bsRepairCodes.EndEdit()
            Me.taRepairCodes.Update(Me.SyraTia.RepairCodes)
            HasChanges = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Update Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' With no row selected, OK does nothing and the dialog stays open.
        If bsRepairCodes.Current Is Nothing Then Exit Sub

        If HasChanges = True Then
            Dim Msg As String = "You have unsaved changes. Do you still want to exit?"
            Dim answer As DialogResult = MessageBox.Show(Msg, "Unsaved Information", MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If answer = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Cleared so that a later close of the hidden form does not prompt again.
        HasChanges = False
        Dim RepairCodeData As DataRowView = bsRepairCodes.Current
        ' The caller reads Description from the form's Tag and RepairID from btnOK.Tag. Hide keeps
        ' the form alive so these stay readable.
        Me.Tag = RepairCodeData("Description")
        btnOK.Tag = RepairCodeData("RepairID")
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()

    End Sub

    Private Sub dataRepairCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataRepairCodes.Click

    End Sub

End Class
