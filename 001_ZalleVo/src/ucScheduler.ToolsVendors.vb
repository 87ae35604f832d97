' Handles the scheduler control's work-order tools: cost totals, history saves, delay and
' instruction text, Task ID checks, e-mail recipients, meter updates, barcode filtering and the
' vendor list of the current work order. Most actions read the current row of bsWorkOrders and
' write their results back into that DataRowView and its bound editors. Vendor assignments go
' through bsWOVendors and taWOVendors. AddVendor and RemoveVendor keep the work order's primary
' vendor fields in step through SetPrimaryVendor and ResetPrimaryVendor. Editing actions first
' test Rt_Edit and call NotAllowed when it is false.
Imports DevExpress.XtraEditors

Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Variable Declarations"

#End Region

#Region "Cost Calculations"

    Private Sub btnCalculateCosts_Click(sender As System.Object, e As System.EventArgs) Handles btnCalculateCosts.Click
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        ' Nothing is calculated when no work order is loaded. CalculateWOCosts traps its own
        ' errors, so the wait cursor set here is still reset afterwards.
        If bsWorkOrders.Count > 0 Then
            Dim WOResults As DialogResult
            WOResults = MessageBox.Show("WARNING: Current amounts could be overwritten. Do you want to proceed?", "Calculate Costs", MessageBoxButtons.YesNo)

            If WOResults = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor

                CalculateWOCosts()

                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the parts and labor amounts into both the editors and the current row. It then adds
    ''' any numeric Other, Tax and Contractor text to form the total. For example, parts 10 and
    ''' labor 20 with Other "5" and blank Tax and Contractor give CostTotal 35.00. Any runtime error
    ''' jumps to MCError, which shows the message and leaves whatever was already assigned in place.
    ''' </summary>
    Public Sub CalculateWOCosts()
        On Error GoTo MCError

        Dim vRow As DataRowView = bsWorkOrders.Current
        Dim CostLabor As Double
        Dim CostParts As Double
        Dim CostTotal As Double = 0

        CostParts = WOPartsCosts(Task_ID, True)
        CostLabor = WOLaborCosts(Task_ID, True)

        txtCostParts.Text = FormatNumber(CostParts, 2)
        txtCostLabor.Text = FormatNumber(CostLabor, 2)

        CostTotal += CostParts
        CostTotal += CostLabor

        vRow("CostLabor") = CostLabor
        vRow("CostParts") = CostParts

        ' Non-numeric or blank entries are skipped, so they count as zero toward the total rather
        ' than raising an error.
        If IsNumeric(txtCostOther.Text) Then CostTotal += FormatNumber(Val(txtCostOther.Text), 2)
        If IsNumeric(txtCostTax.Text) Then CostTotal += FormatNumber(Val(txtCostTax.Text), 2)
        If IsNumeric(txtCostContractor.Text) Then CostTotal += FormatNumber(Val(txtCostContractor.Text), 2)

        vRow("CostTotal") = CostTotal
        txtTotalCosts.Text = FormatNumber(CostTotal, 2)

        Exit Sub
MCError:
        MessageBox.Show(Err.Description, "Calculate WO Costs", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

#End Region

#Region "Work Order Data Sources"

    Private Sub btnHistory_Click(sender As System.Object, e As System.EventArgs) Handles btnHistory.Click
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim WOResults As DialogResult
        Dim Msg As String
        Dim intResponse As Short

        Me.Cursor = Cursors.WaitCursor

        ' Pending edits are saved before the history is written, so the history is built from the
        ' stored work order.
        SaveAll()

        Msg = "You have more than one asset assigned to this work order. Would like to save to all assigned Assets?"
        Msg &= vbNewLine & vbNewLine & "A No answer will save to 'Primary Asset' only."

        ' With several assets, Yes writes history to all of them, No writes it to the primary
        ' asset only, and Cancel writes nothing. The wait cursor is reset in every case.
        If bsWOAssets.Count > 1 Then
            intResponse = MessageBox.Show(Msg, "Save History", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If intResponse = vbYes Then
                'save to all assets assigned to the work order (note: work order not assigned to asset, it is the asset assigned to the work order)
                Call SaveToHistory(Task_ID, False, True, "")

            ElseIf intResponse = vbNo Then
                'save to primary asset
                Call SaveToHistory(Task_ID, False, False, "")
            End If

        ElseIf bsWOAssets.Count < 1 Then
            'there must be at least one asset assigned to save an asset history
            MessageBox.Show("There is no asset assigned to save the history to!", "Save History", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            'there could be only one asset assigned to the work order
            Call SaveToHistory(Task_ID, False, False, "")
        End If

        Me.Cursor = Cursors.Default
    End Sub

#Region "Work Order - Delays"

    Private Sub btnEditDelays_Click(sender As System.Object, e As System.EventArgs) Handles btnEditDelays.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim clsDocs As New smcDocs.clsDocs
        Dim intReturn As Integer
        Dim strTitle As String = "Delays and Completion Notes"

        ' The editor is seeded with the current delay text. Only a return of 1 copies the edited
        ' plain text back, and any other value leaves the field unchanged.
        intReturn = clsDocs.ShowTextEditor(txtDelays.Text, strTitle, "")

        If intReturn = 1 Then
            txtDelays.Text = clsDocs.PlainText
        End If

        clsDocs = Nothing
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#End Region

#Region "Tools"

#Region "Parts and Labor"

    Private Sub btnWOParts_Click(sender As System.Object, e As System.EventArgs) Handles btnWOParts.Click
        If Rt_Edit Then
            WorkOrderParts()
        Else
            NotAllowed()
        End If
    End Sub

    Private Sub btnLaborResources_Click(sender As System.Object, e As System.EventArgs) Handles btnLaborResources.Click
        If Rt_Edit Then
            WorkOrderLabor()
        Else
            NotAllowed()
        End If
    End Sub

#End Region

#Region "Other Tools"

    Private Sub btnCheckID_Click_1(sender As System.Object, e As System.EventArgs) Handles btnCheckID.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub

        ' The blank-ID test runs before the rights check, so even users without edit rights are
        ' told when nothing has been entered.
        Dim tmpId As String = Trim(txtTaskID.Text)
        Dim Results As Boolean

        If tmpId = "" Then
            MessageBox.Show("There is no 'Task ID' entered to test against. Action aborted.", "Check Task ID", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Not Rt_Edit Then NotAllowed() : Exit Sub

        ' UniqueTaskID receives both the typed ID and Task_ID. A True result is reported as
        ' unique.
        Results = UniqueTaskID(tmpId, Task_ID)

        If Results = True Then
            MessageBox.Show("The 'Task ID' is unique. No other matches were found.", "Check Task ID", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("WARNING: The 'Task ID' is NOT unique. One or more matches were found.", "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

#End Region

#Region "Dataset Events"

    Private Sub bsWorkOrders_CurrentChanged1(sender As Object, e As EventArgs) Handles bsWorkOrders.CurrentChanged
        ' When rows exist but no position is selected, the last row becomes current before the
        ' CurRecord flag is set. CurRecord then decides whether the attachment and instruction
        ' navigators are enabled.
        If bsWorkOrders.Count > 0 And bsWorkOrders.Position < 0 Then bsWorkOrders.MoveLast()
        If bsWorkOrders.Count < 1 Then
            CurRecord = False
            lblCurrentRecord.Caption = "No Current Record"
        Else
            bsWorkOrders.ResumeBinding()
            CurRecord = True
            ShowCurrentRecord()
        End If

        dataAttachments.Enabled = CurRecord
        dataInstructions.Enabled = CurRecord

        RibbonStatusBar1.Refresh()
    End Sub

#End Region

#Region "Ribbon Events"

    Private Sub rbBatchActions_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBatchActions.ItemClick
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim frmBatch As frmWOBatch = My.Forms.frmWOBatch
        ' The batch dialog is modal, so the refresh prompt below appears only after it closes.
        ' Changes it made are not shown until RefreshData runs.
        frmBatch.ShowDialog()
        frmBatch.Dispose()
        frmBatch = Nothing

        Dim msg As String = "If any 'Batch Actions' were performed you should 'Refresh' your database to view the applied changes." & vbNewLine & vbNewLine
        msg &= "Would like to perfrom a refresh now?"

        Dim WOResults As DialogResult
        WOResults = MessageBox.Show(msg, "Refresh Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If WOResults = Windows.Forms.DialogResult.Yes Then

            RefreshData()

        End If
    End Sub

    Private Sub rbAddNew_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbAddNew.ItemClick
        dataActions("AddNew")
    End Sub

    Private Sub rbSaveChanges_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbSaveChanges.ItemClick
        SaveAll()
    End Sub

    ''' <summary>
    ''' The control passed in is treated as a TextEdit. Only a Yes answer clears both its text and
    ''' its Tag, while No and Cancel leave the assignment untouched. An already blank editor
    ''' produces no prompt.
    ''' </summary>
    Private Sub ClearAssignments(ByVal contrl As Control)
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim tmpControl As TextEdit = contrl
        If Not Trim(tmpControl.Text) = "" Then
            Dim msg As String = "Do you want to remove the selected assignment?" & vbNewLine & vbNewLine & tmpControl.Text
            If MessageBox.Show(msg, "Remove Assignment", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                tmpControl.Text = ""
                tmpControl.Tag = Nothing
            End If
        End If

    End Sub

    Private Sub btnClearAssign1_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub btbClearAssign2_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub btnClearAssign3_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub btnClearManager_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub ckFilterRow_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckFilterRow.CheckedChanged
        GridView4.OptionsView.ShowAutoFilterRow = ckFilterRow.Checked
    End Sub

    Private Sub ckShowGrouping_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckShowGrouping.CheckedChanged
        GridView4.OptionsView.ShowGroupPanel = ckShowGrouping.Checked
    End Sub

    Private Sub btnBarcode_Click(sender As System.Object, e As System.EventArgs) Handles btnBarcode.Click
        txtBarcodeFind.Text = ""
        txtBarcodeFind.Select()
    End Sub

    Private Sub txtBarcodeFind_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtBarcodeFind.ButtonClick
        btnBarcode.PerformClick()
    End Sub

    Private Sub txtBarcodeFind_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBarcodeFind.TextChanged
        Dim tmpSearch As String = txtBarcodeFind.Text

        ' Each LIKE wildcard or bracket character is wrapped in brackets so it matches literally,
        ' and single quotes are doubled to stay inside the quoted literal. For example, typing A%1
        ' gives the filter [TaskID] Like '%A[%]1%', a contains-match on TaskID. Blank or
        ' whitespace text restores the default filter instead.
        If Not Trim(tmpSearch) = "" Then
            Dim sbPattern As New System.Text.StringBuilder
            For Each ch As Char In tmpSearch
                Select Case ch
                    Case "["c, "]"c, "*"c, "%"c
                        sbPattern.Append("[").Append(ch).Append("]")
                    Case "'"c
                        sbPattern.Append("''")
                    Case Else
                        sbPattern.Append(ch)
                End Select
            Next
            bsWorkOrders.Filter = "[TaskID] Like '%" & sbPattern.ToString() & "%'"
        Else
            rbDefaultFilter.PerformClick()
        End If

    End Sub

    Private Sub rbSearch_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbSearch.ItemClick
        'toggle quick search finder panel
        If GridView4.IsFindPanelVisible Then
            GridView4.HideFindPanel()
        Else
            ' The lookup tab is selected before the find panel opens so the grid that owns the
            ' panel is visible.
            TabControl.SelectedTabPage = tabLookup
            GridView4.ShowFindPanel()
        End If
    End Sub

    ''' <summary>
    ''' Cancel leaves the module open. Yes runs the same save as the ribbon Save button and then
    ''' closes. No closes without saving.
    ''' </summary>
    Private Sub rbExit_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbExit.ItemClick
        Dim WOResults As DialogResult
        Dim msg As String
        Dim intResponse As Short

10:     msg = "Do you want to save any possible changes before closing the module?"
15:     intResponse = MessageBox.Show(msg, "Exit Module", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

20:     If intResponse = vbCancel Then
30:         Exit Sub

40:     ElseIf intResponse = vbYes Then
50:         rbSaveChanges.PerformClick()

        End If

60:     frmScheduler.Close()
    End Sub

#End Region

#Region "Instructions Tab Tools"

    Private Sub btnSelectComments_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectComments.Click
        'Selecting stored instructions
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim clsWOs As New smcWorkOrders.clsWorkOrders
        Dim intReturn As Integer

        Me.Cursor = Cursors.WaitCursor

        ' A return of 1 means a stored instruction was chosen, and its text replaces the current
        ' instruction text.
        intReturn = clsWOs.ShowInstructions(WOData.WOConnect, 3, False, False) 'default to regular completion

        If intReturn = 1 Then
            'user clicked OK and selection was made
            txtInstructions.Text = clsWOs.InsText

        End If

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Email Tools"

    Private Sub rbEmailSetup_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbEmailSetup.ItemClick
        'setup default email information
        Dim clsMail As New smcMail.clsMail

        ' Mail settings are opened against the main connection.
        clsMail.ShowMailSettings(WOData.MainConnect, "")

        clsMail = Nothing
    End Sub

    Private Sub btnEmailList_Click(sender As System.Object, e As System.EventArgs) Handles btnEmailList.Click
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        If bsWorkOrders.Count > 0 Then
            Dim vRow As DataRowView = bsWorkOrders.Current

            ' A single space is passed as the previous list when the row's EmailList is null. Only
            ' a return of 1 replaces the row's EmailList with the chosen recipients.
            Dim LastList As String = " "

            If Not IsDBNull(vRow("EmailList")) Then LastList = vRow("EmailList")

            Dim clsMail As New smcMail.clsMail
            Dim conMail As String = connMain
            Dim intResult As Integer = clsMail.ShowRecipients(conMail, LastList, " ", True)
            If intResult = 1 Then
                vRow("EmailList") = clsMail.MailTo
            End If

            clsMail = Nothing
        End If
    End Sub

#End Region

#Region "Time Tracker"

    Private Sub btnTimeTracker_Click(sender As System.Object, e As System.EventArgs) Handles btnTimeTracker.Click
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Call OpenTimeTracker()
    End Sub

    Private Sub OpenTimeTracker()
        ' Errors are ignored here, so a failure while loading or showing the tracker ends the
        ' action without a message.
        On Error Resume Next

        If bsWorkOrders.Count > 0 Then
            Dim vRow As DataRowView = bsWorkOrders.Current
            ' The tracker is tied to the work order through its UniqueID. Setting the default form
            ' instance to Nothing after disposal lets the next use create a fresh form.
            frmTimeTracker.LoadandConnect(vRow("UniqueID").ToString, False)
            frmTimeTracker.ShowDialog()
            frmTimeTracker.Dispose()
            frmTimeTracker = Nothing
        End If
    End Sub

#End Region

#Region "Other Functions, Tools"

    ''' <summary>
    ''' Callers need a current work order row, because the UniqueID is read straight from
    ''' bsWorkOrders.Current.
    ''' </summary>
    Public Function GetWOGuid() As String
        Dim vRow As DataRowView = bsWorkOrders.Current
        Return vRow("UniqueID").ToString
    End Function

#End Region

#Region "Assignments Tools"

    Private Sub txtAssign1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAssign1.ButtonClick
        ClearAssignments(txtAssign1)
    End Sub

    Private Sub txtAssign2_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAssign2.ButtonClick
        ClearAssignments(txtAssign2)
    End Sub

    Private Sub txtAssign3_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAssign3.ButtonClick
        ClearAssignments(txtAssign3)
    End Sub

    Private Sub txtManager_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtManager.ButtonClick
        ClearAssignments(txtManager)
    End Sub

#End Region

    Private Sub btnSetMeter_Click(sender As System.Object, e As System.EventArgs) Handles btnSetMeter.Click
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        If bsWorkOrders.Count > 0 Then
            Dim vRow As DataRowView = bsWorkOrders.Current
            ' Meter updates need a primary asset. A negative value from GetCurrentMeter ends the
            ' action without a message.
            If Not IsDBNull(vRow("AssetID")) Then
                Dim tmpValue As Double = GetCurrentMeter()
                If tmpValue >= 0 Then
                    Dim tmpMsg As String
                    tmpMsg = "Enter the new value for the primary asset assigned to this work order in the space provided and then click 'OK'."
                    tmpMsg &= vbNewLine & vbNewLine & "Current Meter Value: " & FormatNumber(tmpValue, 1)
                    ' The prompt is pre-filled with the current meter rounded to one decimal, so
                    ' 1234.56 is offered as 1,234.6 in a culture that groups thousands.
                    Dim numbr As String = InputBox(tmpMsg, "Update Meter", FormatNumber(tmpValue, 1))

                    ' A cancelled prompt returns an empty string, and text that is not numeric is
                    ' ignored, so neither reaches UpdateAssetMeter. The meter editor changes only
                    ' after a successful update.
                    If Not Trim(numbr) = "" And IsNumeric(numbr) Then
                        If UpdateAssetMeter(vRow("AssetID"), Val(numbr)) Then
                            txtMeter.Text = numbr
                            MessageBox.Show("The Asset's meter value was successfully updated.", "Update Meter", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show("The Asset's meter value could not be updated.", "Update Meter", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If

                End If

            Else
                MessageBox.Show("The primary asset has not been set. Action canceled.", "Update Meter", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

#Region "Data Source Button Existing Records"

    Private Sub dataVendors_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs) Handles dataVendors.ButtonClick
        If bsWorkOrders.Count < 1 Then Exit Sub

        ' Remove and Append are marked handled so the navigator's built-in row actions do not run
        ' alongside the custom vendor routines. EndEdit commits the grid edit and saves the vendor
        ' table at once.
        If e.Button.ButtonType = NavigatorButtonType.Remove Then
            e.Handled = True
            RemoveVendor()

        ElseIf e.Button.ButtonType = NavigatorButtonType.Append Then
            e.Handled = True
            AddVendor()

        ElseIf e.Button.ButtonType = NavigatorButtonType.EndEdit Then
            Try
                bsWOVendors.EndEdit()
                taWOVendors.Update(Me.SyraTia.WOVendors)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Save Vendor Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If
    End Sub

    Private Sub AddVendor()
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim clsLook As New smcLookups.clsLookups
        Dim intReturn As Integer

        intReturn = clsLook.ShowVendors(WOData.MainConnect, False, False)

        ' A return of 2 means the lookup was cancelled. Any pending vendor edit is then discarded.
        If intReturn = 2 Then
            'user canceled
            bsWOVendors.CancelEdit()
            clsLook = Nothing
            Exit Sub
        End If

        Dim lngID As Integer
        Dim strName As String

        lngID = clsLook.recUID 'RECORD ID OF SELECTED ITEM
        strName = clsLook.recCompany

        'Check for unique first
        If bsWOVendors.Count > 0 Then
            Dim vRow As DataRowView = bsWOVendors.Current
            bsWOVendors.Position = bsWOVendors.Find("VendorUID", lngID)
            vRow = bsWOVendors.Current
            If vRow("VendorUID") = lngID Then
                MessageBox.Show("The selected vendor is already assigned to this work order. Action aborted.", "Add Vendor", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        Try
            ' The new assignment starts with zero charges and Used set to False. It is saved
            ' through the table adapter immediately rather than waiting for SaveAll.
            bsWOVendors.AddNew()
            Dim vRow As DataRowView = bsWOVendors.Current
            vRow("WorkUID") = Task_ID
            vRow("VendorUID") = lngID
            vRow("Company") = strName
            vRow("Reference") = clsLook.recRef
            vRow("Charges") = 0
            vRow("Used") = False

            bsWOVendors.EndEdit()
            taWOVendors.Update(Me.SyraTia.WOVendors)

            ' After the save, a count below 2 means this is the only vendor assignment, so it is
            ' offered as the work order's primary vendor.
            If bsWOVendors.Count < 2 Then
                'this must be the primary if it's the only assigned
                SetPrimaryVendor(lngID, strName)
            End If

            AddingRecord = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Add New Vendor Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' AddingRecord is cleared whether the add succeeded or failed.
        AddingRecord = False
        clsLook = Nothing
    End Sub

    Private Sub RemoveVendor()
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        ' The IDs and name are read before the row is removed, because the current row changes
        ' once it is gone. The name is cut to 100 characters for the prompt.
        Dim vRow As DataRowView = bsWOVendors.Current
        Dim lngID As Integer = vRow("UniqueID")
        Dim lngVendor As Integer = vRow("VendorUID")
        Dim strVendor As String = Mid(vRow("Company"), 1, 100)

        Dim msg As String
        msg = "Do you really want to remove the selected vendor assignment?" & vbNewLine & vbNewLine & strVendor

        Try
            If MessageBox.Show(msg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' The row is removed from the binding source and then deleted in the database by
                ' its UniqueID. After that, the primary vendor is cleared if it was the removed
                ' vendor.
                bsWOVendors.RemoveCurrent()
                WOData.DeleteWOVendor(lngID)

                ResetPrimaryVendor(lngVendor)
            End If

        Catch ex As Exception
            ' Errors are shown only when the program's command line is exactly DevUser. Otherwise
            ' the failure passes without a message.
            If Command() = "DevUser" Then
                MessageBox.Show(ex.Message, "Delete Vendor Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub SetPrimaryVendor(ByVal VendorID As Integer, ByVal VendorName As String, Optional ByVal VendorType As Short = 1)
        'set the primary vendor by updating both the WorkOrders and Tasks tables
        If bsWOVendors.Count < 1 Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim vRow As DataRowView = bsWorkOrders.Current

        ' When the work order already has this vendor as primary, the user is told and nothing
        ' changes. A different, non-blank primary is replaced only after a Yes answer. A null
        ' VendorUID is overwritten without asking.
        If Not IsDBNull(vRow("VendorUID")) Then
            If vRow("VendorUID") = VendorID Then
                'no change
                MessageBox.Show(Trim(VendorName) & " is already set as the primary Vendor.", "Set Primary Vendor", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            ElseIf Not Trim(vRow("VendorName").ToString) = "" Then
                Dim msg As String = Trim(vRow("VendorName")) & " is currently set as the primary Vendor. Do you want to replace it with " & Trim(VendorName) & "?"
                Dim msgR As DialogResult
                msgR = MessageBox.Show(msg, "Set Primary Vendor", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If msgR = Windows.Forms.DialogResult.No Then Exit Sub

            End If
        End If

        ' Only the work order row's VendorUID and the contractor editor are set here. The row is
        ' stored when the work order is saved.
        vRow("VendorUID") = VendorID
        txtContractor.Text = VendorName

    End Sub

    Private Sub ResetPrimaryVendor(ByVal RecID As Integer)
        Dim vRow As DataRowView = bsWorkOrders.Current

        ' The primary vendor fields are cleared only when the removed vendor is the current
        ' primary. VendorUID and VendorUsed become null and the contractor editor is emptied.
        If vRow("VendorUID") = RecID Then
            vRow("VendorUID") = DBNull.Value
            vRow("VendorUsed") = DBNull.Value
            txtContractor.Text = ""
        End If

    End Sub

#End Region

End Class
