' Edits the parts list of one work order and pushes part usage into stock levels. LoadandConnect
' must run first: it loads the parts table, filters the binding source to the given work order,
' and stores the work order and asset IDs that AddPart stamps onto each new row. Adding, removing
' and quantity edits change only the in-memory dataset until SaveChanges sends every pending
' change through the table adapter. The shared HasChanges flag is raised by edits and by inventory
' runs, and it decides whether closing asks to save. The inventory button walks every listed row,
' calls UpdateInventory to subtract used quantities from stock, and logs each successful
' deduction.
Imports smcLookups

Public Class frmWOParts
    ''' <summary>
    ''' Set True by the binding source's AddingNew event and reset to False at the start of AddPart.
    ''' </summary>
    Private AddingRecord As Boolean = False
    ''' <summary>
    ''' Set by LoadandConnect and written into WorkID on each added row, so new rows pass the work
    ''' order filter. It stays 0 until LoadandConnect is called.
    ''' </summary>
    Private WOUnique As Integer
    ''' <summary>
    ''' Set by LoadandConnect and copied into AssetID on each added part.
    ''' </summary>
    Private EquipID As Integer
    ''' <summary>
    ''' Set by adding, removing or editing quantities. Cleared only by a successful SaveChanges or
    ''' the navigator CancelEdit button when no other changes are pending.
    ''' </summary>
    Private HasChanges As Boolean = False

    Private Sub WOPartsBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs)
        ' Commits the current row's pending edit into the dataset only. Nothing is written to the
        ' database here.
        Me.Validate()
        Me.bsWOParts.EndEdit()
    End Sub

    Private Sub frmWOParts_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub WOParts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The handler is attached before the first fill, so it also sees the list changes that the
        ' fill causes.
        AddHandler bsWOParts.ListChanged, AddressOf NewRowCurrent
        RefreshData()

    End Sub


    Private Sub RefreshData()
        Try
            ' Loads every WOParts row. The binding source filter set in LoadandConnect then limits
            ' what is shown. An error is only displayed, so the form carries on with whatever rows
            ' the table already held.
            Me.taWOParts.Fill(Me.SyraTia.WOParts)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "WOParts RefreshData", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Public Sub LoadandConnect(ByVal WO_ID As Integer, ByVal Asset_ID As Integer, Optional ByVal dialogReadOnly As Boolean = False)
        '
        'Load the parts for the requested work order
        '
        '   WO_ID == unique work order identifier
        '   Asset_ID == equipment identifier for the work order
        '
        RefreshData()

        WOUnique = WO_ID
        EquipID = Asset_ID
        ' For example, WO_ID 42 gives the filter "WorkID = 42".
        bsWOParts.Filter = "WorkID = " & WO_ID.ToString
        lblWOid.Text = GetWorkOrderID(WO_ID)
        ' Read-only mode hides the navigator's edit buttons and disables GroupControl1, but the
        ' dialog can still be browsed.
        If dialogReadOnly Then
            With dataParts.Buttons
                .Remove.Visible = False
                .Append.Visible = False
                .EndEdit.Visible = False
                .CancelEdit.Visible = False

            End With
            GroupControl1.Enabled = False
        End If
    End Sub

    Private Sub AddPart()
        Dim rsPart As New clsLookups
        Dim PartNumber As String = ""

        'Call up the parts list so the user can pick what part they want to add
        AddingRecord = False
        ' Marked dirty before the lookup opens, so even a cancelled pick makes closing ask to
        ' save.
        HasChanges = True
        ' Ok means the user picked a part. The picked part's fields are then read from rsPart's
        ' rec properties.
        If rsPart.ShowParts(WOData.MainConnect(), False, False, "") = MsgBoxResult.Ok Then
            ' AddNew raises AddingNew, which sets AddingRecord back to True, and makes the new row
            ' Current, which the next lines fill in.
            bsWOParts.AddNew()

            Try
                If Trim(rsPart.recPartNo) <> "" Then
                    ' A part number of "A12" with description "Bolt" gives "[A12]  Bolt". A blank
                    ' part number gives just "Bolt".
                    PartNumber = "[" & rsPart.recPartNo & "]  "
                End If
                PartNumber &= rsPart.recDescription
                Dim BSrec As DataRowView = bsWOParts.Current
                With BSrec
                    .Item("WorkID") = WOUnique
                    .Item("PartID") = rsPart.recUID
                    .Item("Description") = PartNumber
                    .Item("CheckedOut") = False
                    .Item("AssetID") = EquipID
                    .Item("QtyUsed") = 0
                    .Item("QtyNeed") = 0
                End With
                spinQtyNeed.Focus()
                ' Commits the new row to the dataset. It reaches the database only through
                ' SaveChanges.
                bsWOParts.EndEdit()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Add Part Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' When no part is picked, any pending edit on the current row is committed before the
            ' cancel, so the cancel has nothing left to undo.
            bsWOParts.EndEdit()
            bsWOParts.CancelEdit()
        End If
        rsPart = Nothing
        Me.Activate()
    End Sub
    Private Sub dataParts_ButtonClick(sender As Object, e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs) Handles dataParts.ButtonClick
        ' Remove and Append are marked handled so the navigator's built-in delete and add do not
        ' run. The confirmed delete and the part lookup run instead.
        If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
            e.Handled = True
            DeleteRecord()
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Append Then
            e.Handled = True
            AddPart()
        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.EndEdit Then

        ElseIf e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.CancelEdit Then
            ' This button is not marked handled, so the navigator's own cancel still runs.
            ' HasChanges stays True while the WOParts table holds any unsaved change, because
            ' GetChanges returns Nothing only when there are none.
            HasChanges = Me.SyraTia.WOParts.GetChanges() IsNot Nothing
            Exit Sub
        End If
    End Sub
    Private Sub SaveChanges()
        'if the EndEdit button is pushed, save the changes in the parts report
        Try
            ' With no current row, Rec is Nothing and the next line throws into the catch, so
            ' nothing is saved.
            Dim Rec As DataRowView = bsWOParts.Current
            ' The spin editors' values are copied into the row by hand so the adapter's Update
            ' sends them.
            Rec("QtyNeed") = spinQtyNeed.EditValue
            Rec("QtyUsed") = spinQtyUsed.EditValue

            bsWOParts.EndEdit()
            ' Sends every pending insert, edit and delete in the WOParts table, not just the
            ' current row. HasChanges is cleared only if this succeeds.
            Me.taWOParts.Update(Me.SyraTia.WOParts)
            HasChanges = False
        Catch ex As Exception
            Dim msg As String = ex.Message
            ' Every error is shown. HasChanges stays True
            ' after any failure.
            MessageBox.Show(msg, "Update Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub


    Private Sub DeleteRecord()
        '
        'Delete the current record but also prompt the user to be sure they want to get rid of it
        '
        Dim Ans As DialogResult
        Dim FuncName As String
        Dim UID As Integer
        Dim Msg As String

        If bsWOParts.Current Is Nothing Then Exit Sub
        ' Marked dirty even if the user then answers No.
        HasChanges = True
        Dim Rec As DataRowView = bsWOParts.Current
        UID = Rec.Item("UniqueID")
        FuncName = Rec.Item("Description")
        Msg = "Do you really want to remove the selected item?" & vbCrLf & vbCrLf

        Msg &= FuncName
        Try
            Ans = MessageBox.Show(Msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If Ans = DialogResult.Yes Then
                ' Only marks the row as deleted in the dataset. The database row is removed when
                ' SaveChanges runs the adapter Update.
                bsWOParts.RemoveCurrent()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Function DeleteWOPart(ByVal PartID As Integer) As Boolean
        bsWOParts.RemoveCurrent()
        Return True

    End Function

    Private Sub bsWOParts_AddingNew1(sender As Object, e As System.ComponentModel.AddingNewEventArgs) Handles bsWOParts.AddingNew
        AddingRecord = True
    End Sub

    Private Sub bsWOParts_CurrentChanged1(sender As Object, e As EventArgs) Handles bsWOParts.CurrentChanged
        If AddingRecord Then

        End If
    End Sub

    Private Function UpdateInventory(ByVal PartsUsed As Integer, ByVal PartID As Integer) As Boolean
        Dim Cnt As Long
        Dim connection As OleDb.OleDbConnection
        Dim adapter As OleDb.OleDbDataAdapter
        Dim command As OleDb.OleDbCommand
        Dim invRow As DataRow
        Dim inventoryTable As MCMainDataSet
        Dim OhHand As Long
        Dim mySQL As String
        Dim connstring As String
        Dim sqlCmd As String
        Dim cb As OleDb.OleDbCommandBuilder
        Dim reader As OleDb.OleDbDataReader

        UpdateInventory = False
        ' A negative quantity returns False without touching stock.
        If PartsUsed < 0 Then

        Else
            sqlCmd = "SELECT * FROM Inventory WHERE PartCnt = ?"
            connstring = connMain
            connection = New OleDb.OleDbConnection(connstring)
            Try
                connection.Open()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Update Inventory Error (Open)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End Try
            command = New OleDb.OleDbCommand(sqlCmd, connection)
            ' OleDb parameters are matched by position to the ?, so the name given here does not
            ' matter.
            command.Parameters.AddWithValue("@PartCnt", PartID)
            reader = command.ExecuteReader
            Try
                ' An unknown part ID closes the connection and returns False, and stock is left
                ' unchanged.
                If Not reader.HasRows Then
                    reader.Close()
                    connection.Close()
                    Exit Function
                End If
                reader.Read()
                ' A null stock level counts as 0. For example, 10 on hand with 3 used gives Cnt 7,
                ' while a null stock with 3 used gives -3.
                If Not IsDBNull(reader.Item("InstockQty")) Then
                    OhHand = reader.Item("InStockQty")
                Else
                    OhHand = 0
                End If
                Cnt = OhHand - PartsUsed
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Update Inventory Error (Read)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                reader.Close()
                connection.Close()
                Exit Function
            End Try

            reader.Close()
            connection.Close()
            'Now get the rest of the record for this part number
            'so we can update and save it
            '
            ' Get a record for the part and update it
            '
            mySQL = "SELECT PartCnt, InStockQty FROM Inventory" &
                " WHERE PartCnt = ?"

            ' The row is loaded again through an adapter so that a command builder can generate
            ' the UPDATE for it. The adapter opens and closes its own connection.
            adapter = New OleDb.OleDbDataAdapter(mySQL, connstring)
            adapter.SelectCommand.Parameters.AddWithValue("@PartCnt", PartID)
            inventoryTable = New MCMainDataSet
            adapter.Fill(inventoryTable, "Inventory")
            '
            ' Find the correct record and update it
            '
            Try
                Dim Match As String
                'Load the part number from the Work Order Part
                Match = PartID.ToString
                ' Find uses the Inventory table's primary key in the dataset. If no row matches,
                ' invRow is Nothing and the next line throws into the catch, so the function
                ' returns False.
                invRow = inventoryTable.Tables("Inventory").Rows.Find(Match)

                invRow.BeginEdit()
                'Update the Inventory quantity
                invRow("InStockQty") = Cnt
                invRow.EndEdit()
                'Command Builder serves to catch changes
                cb = New OleDb.OleDbCommandBuilder(adapter)

                ' The command builder bases the UPDATE on the adapter's SELECT, which includes
                ' PartCnt so the row can be located.
                adapter.UpdateCommand = cb.GetUpdateCommand
                adapter.Update(inventoryTable, "Inventory")
                inventoryTable.AcceptChanges()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Update Inventory Error (Save)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End Try

            ' True is returned only after the new stock level has been saved.
            UpdateInventory = True
        End If
    End Function


    Private Sub btnUpdateInventory_Click(sender As Object, e As EventArgs) Handles btnUpdateInventory.Click
        'update the inventory levels
        Dim i As Long
        Dim Msg As String
        Dim Rec As DataRowView
        Dim Ans As DialogResult
        Dim modMvt As smcModules.clsModules
        Dim Desc As String = ""
        Dim Deducted As Boolean

        ' An empty list skips both the loop and the success message.
        If bsWOParts.Count < 1 Then
            Exit Sub
        End If
        Rec = bsWOParts.Current
        Desc = Rec.Item("Description")

        Try
            ' The loop moves the binding cursor itself: it starts at the first row and steps once
            ' per row. The cursor is left on the last row afterwards.
            bsWOParts.MoveFirst()
            For i = 1 To bsWOParts.Count
                Rec = bsWOParts.Current
                Desc = Rec.Item("Description").ToString
                Msg = Desc & vbCrLf & vbCrLf & "WARNING: This item has already had it's inventory level adjusted in a previous update!" & vbCrLf & vbCrLf
                Msg &= "Are you sure you want to update the inventory levels again on this same item?"

                ' Rows with a null QtyUsed are skipped entirely: no prompt, no stock change and no
                ' movement log.
                If Not IsDBNull(Rec.Item("QtyUsed")) Then
                    Deducted = False
                    ' CheckedOut marks a row already deducted. Yes deducts it again, No skips only
                    ' this row, and Cancel stops the whole run. Rows already processed keep their
                    ' deductions, and the success message is not shown.
                    If Rec.Item("CheckedOut") = True Then
                        Beep()
                        Ans = MessageBox.Show(Msg, "WARNING", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                        If Ans = DialogResult.Cancel Then
                            Exit Sub
                        ElseIf Ans = DialogResult.Yes Then
                            Deducted = UpdateInventory(Rec.Item("QtyUsed"), Rec.Item("PartID"))
                            ' CheckedOut records whether this deduction succeeded, so a failed
                            ' update leaves the row unmarked. The flag reaches the database only
                            ' through SaveChanges.
                            Rec.Item("CheckedOut") = Deducted
                            HasChanges = True
                        End If
                    Else
                        Deducted = UpdateInventory(Rec.Item("QtyUsed"), Rec.Item("PartID"))
                        Rec.Item("CheckedOut") = Deducted
                        HasChanges = True

                    End If
                    ' The movement is logged only for rows whose deduction succeeded.
                    If Deducted Then
                        modMvt = New smcModules.clsModules
                        modMvt.PartsMovement(connMain, Rec.Item("PartID"), "Work Order Usage", Rec.Item("QtyUsed"), "", "", "")
                        modMvt = Nothing
                    End If
                End If
                ' Moving only while rows remain keeps the loop from stepping past the last row.
                If i < bsWOParts.Count Then
                    bsWOParts.MoveNext()
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Update Inventory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        MessageBox.Show("Your inventory levels have been successfully adjusted.", "Update Inventory", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    Private Sub btnViewPart_Click(sender As Object, e As EventArgs) Handles btnViewPart.Click
        Dim Rec As DataRowView
        Dim rsParts As New clsLookups

        If bsWOParts.Count < 1 Then
            Exit Sub
        End If

        Rec = bsWOParts.Current
        ' Opens the parts lookup again, passing the current row's PartID as text.
        rsParts.ShowParts(WOData.MainConnect(), True, True, Rec.Item("PartID").ToString)
        rsParts = Nothing
    End Sub

    Private Sub txtQtyNeed_KeyPress(sender As Object, e As KeyPressEventArgs)
        HasChanges = True

    End Sub

    Private Sub txtQtyUsed_KeyPress(sender As Object, e As KeyPressEventArgs)
        HasChanges = True

    End Sub


    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        AddPart()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        DeleteRecord()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveChanges()
    End Sub

    ''' <summary>
    ''' Any click or key in the quantity editors marks the form dirty, even if the value does not
    ''' change.
    ''' </summary>
    Private Sub spinQtyUsed_Click(sender As Object, e As EventArgs) Handles spinQtyUsed.Click
        HasChanges = True


    End Sub

    ''' <summary>
    ''' Cancel, or a save that fails, keeps the dialog open; otherwise it closes with Cancel.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If HasChanges Then
            Dim result As Int16
            ' A No answer skips saving and still closes the dialog.
            result = MessageBox.Show("You have unsave changes. Do you want save changes before closing", "Unsaved Information", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then
                ' PerformClick runs SaveChanges. That clears HasChanges only on success, so a
                ' failed save stops the close here.
                btnSave.PerformClick()
                If HasChanges Then Exit Sub
            ElseIf result = DialogResult.Cancel Then
                Exit Sub
            End If
            Me.Hide()
        End If
        ' Setting DialogResult on a form shown modally closes it. Without pending changes, this is
        ' the only step taken.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub spinQtyNeed_Click(sender As Object, e As EventArgs) Handles spinQtyNeed.Click
        HasChanges = True
    End Sub

    Private Sub spinQtyNeed_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles spinQtyNeed.KeyPress
        HasChanges = True
    End Sub


    Private Sub spinQtyUsed_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles spinQtyUsed.KeyPress
        HasChanges = True
    End Sub
End Class
