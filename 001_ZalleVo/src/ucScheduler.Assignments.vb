' Handles the work-order actions on the scheduler control: emailing a status notice with a PDF of
' the order, toggling the regeneration flag, picking employees, linking assets and choosing the
' primary one, reading meters, choosing repair codes and parts, and printing. Most handlers read
' the current row of bsWorkOrders (the open work order) or bsWOAssets (its asset links). Editing
' actions first check Rt_Edit and printing actions check Rt_Print, calling NotAllowed when the
' right is missing. New asset links are written to the database at once through taWOAssets.
' Primary-asset changes only touch the current work-order row and txtPrimaryAsset. AddingRecord is
' shared with the AddingNew handler and is cleared again by AddAsset.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraBars
Imports smcPrintWO.printWO

Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Emails the requester a status notice. It checks that RequesterEmail is present and valid and
    ''' asks for confirmation. It then builds the body, renders the work order to a PDF in the temp
    ''' folder, and sends it with that PDF attached.
    ''' </summary>
    Private Sub btnSendStatus_Click(sender As System.Object, e As System.EventArgs) Handles btnSendStatus.Click
        'Send the e-mail to the designated person
        If bsWorkOrders.Count < 1 Then Exit Sub
        Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)
        Dim strEmail As String = ""
        If Not IsDBNull(CurRow("RequesterEmail")) Then
            strEmail = Trim(CurRow("RequesterEmail"))
            If ValidEmail(strEmail, True) Then
                If MessageBox.Show("Do you want to send the requester a status email?" & vbNewLine & vbNewLine & strEmail, "Status Email", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            Else
                MessageBox.Show("Invalid email address. Action abort.", "Send Email", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            MessageBox.Show("The requester email does not appear to be setup properly and the action count not be completed", "Send Requester Mail", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The button stays disabled while the PDF is built and the mail is sent, so a second click
        ' cannot start another send; it is re-enabled once the result message has been shown.
        Me.btnSendStatus.Enabled = False

        ' The file name is fixed, so each send overwrites the PDF left by the previous one.
        Dim strAttach As String = TempFolderPath() & "\WorkOrder.pdf"
        Dim strTaskID As String = "Unknown ID"
        ' strTaskID goes into both the mail subject and the body. A TaskID of 42 gives "Work
        ' Order: 42. ", so the subject becomes "Status Notice: Work Order: 42. ".
        If Not IsDBNull(CurRow("TaskID")) Then strTaskID = "Work Order: " & CurRow("TaskID") & ". "

        Dim strMessage As String = "The attachment contains an unknown work order."
        ' The body separates lines with <BR> tags rather than vbNewLine.
        If Not IsDBNull(CurRow("Subject")) Then strMessage = "The attachment contains " + strTaskID + "<BR>" + CurRow("Subject")

        strMessage += "<BR><BR>Current Status: " & WOStatus(CurRow("Status"))
        ' The completion line is added only for a positive percentage; 0 leaves it out entirely.
        If SpinPercentage.EditValue > 0 Then strMessage += "<BR>% Completed: " & SpinPercentage.EditValue.ToString

        'Create the attachment
        Me.Cursor = Cursors.WaitCursor

        Dim rptWO As New smcPrintWO.printWO
        ' pntAction.PDF writes the report to strAttach, which is the same path handed to sendMail
        ' as the attachment below.
        rptWO.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, Task_ID, pntAction.PDF, strAttach, True)
        rptWO = Nothing

        Dim _mail As New smcMail.clsMail

        ' sendMail signals success by returning 1; any other value is reported as a failure.
        If _mail.sendMail(WOData.MainConnect, strEmail, "Status Notice: " & strTaskID, strMessage, strAttach, "") = 1 Then
            MessageBox.Show("Status email sent to: " & strEmail, "Message Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Status email could not be sent to: " & strEmail, "Message Not Sent", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        _mail = Nothing
        Me.btnSendStatus.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cboTaskType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTaskType.SelectedIndexChanged
        If bsWorkOrders.Count < 1 Then Exit Sub
        ' The selected index is kept in the combo's Tag before TaskTypeOptions applies the options
        ' for that task type.
        Me.cboTaskType.Tag = Me.cboTaskType.SelectedIndex
        TaskTypeOptions(Me.cboTaskType.SelectedIndex)
    End Sub
    ''' <summary>
    ''' Flips the work order's Generated flag (shown as 'Do Not Regenerate') after a warning. The
    ''' duplicate warning appears only when a ChildID exists, TaskInformation does not return
    ''' "error" and Generated is already True; every other case gets a general warning.
    ''' </summary>
    Private Sub rbRecurChangeGenerated_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbRecurChangeGenerated.ItemClick
        If CurRecord = False Or MeReadOnly = True Then Exit Sub
        If Rt_Edit = False Then
            NotAllowed()
        Else
            Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)

            Dim strMessage As String
            If Not IsDBNull(CurRow("ChildID")) Then
                'See if a new work order has already been created
                strMessage = TaskInformation(CurRow("ChildID"))
                If strMessage <> "error" And CurRow("Generated") = True Then
                    strMessage = "WARNING: The following work order has already been created from the present one:" & vbNewLine & vbNewLine & strMessage
                    strMessage += vbNewLine & vbNewLine & "Unchecking the 'Do Not Regenerate' flag could create duplicate work orders in your database!" & vbNewLine & vbNewLine
                    strMessage += "Are you sure you want to continue?"
                Else
                    strMessage = "WARNING: Placing a check in 'Do Not Regenerate' flag will prevent the current work order from regenerating." & vbNewLine & vbNewLine
                    strMessage += "Are you sure you want to continue?"
                End If
            Else
                strMessage = "WARNING: Changing the 'Do Not Regenerate' flag could have unwanted results such as preventing new work orders or creating duplicates." & vbNewLine & vbNewLine
                strMessage += "Are you sure you want to continue?"
            End If
            ' The closing line names the change about to happen: a checked box means the click
            ' will allow regeneration, an unchecked one means it will prevent it.
            Dim strCheck As String = "CHANGE TO 'ALLOW' REGENERATION"
            If ckGenerated.Checked = False Then strCheck = "CHANGE TO 'PREVENT' REGENERATION"

            strMessage += vbNewLine & vbNewLine & strCheck

            ' Button2 (No) is the default, so pressing Enter declines the change; No and Cancel
            ' both leave the flag as it is.
            Dim reply As DialogResult = MessageBox.Show(strMessage, "WARNING", _
                                                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, _
                                                        MessageBoxDefaultButton.Button2)
            If reply = Windows.Forms.DialogResult.Yes Then
                ' The new value is the opposite of the row's value, and the checkbox is set to
                ' match the row.
                If CurRow("Generated") = True Then
                    Me.ckGenerated.EditValue = False
                    CurRow("Generated") = False
                Else
                    Me.ckGenerated.EditValue = True
                    CurRow("Generated") = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the employee picker and copies the choice into the field chosen by Index. Indexes 1-4
    ''' store the employee UID in the box's Tag and the name in Text. Indexes 5 and 6 store only the
    ''' name. Index 7 fills the requester name, email and phone. ShowEmployees returns 1 when an
    ''' employee was chosen; any other result leaves the fields unchanged.
    ''' </summary>
    Private Sub AssignEmployee(ByVal Index As Short)
        If bsWorkOrders.Count < 1 Then Exit Sub
        If Rt_Edit = False Then
            NotAllowed()
        Else
            Dim _employee As New smcWorkOrders.clsWorkOrders
            If _employee.ShowEmployees(connMain, connWork, False, False, "") = 1 Then
                Select Case Index
                    Case 1
                        Me.txtAssign1.Tag = _employee.recUID
                        Me.txtAssign1.Text = _employee.recName

                    Case 2
                        Me.txtAssign2.Tag = _employee.recUID
                        Me.txtAssign2.Text = _employee.recName

                    Case 3
                        Me.txtAssign3.Tag = _employee.recUID
                        Me.txtAssign3.Text = _employee.recName

                    Case 4
                        Me.txtManager.Tag = _employee.recUID
                        Me.txtManager.Text = _employee.recName

                    Case 5
                        Me.txtCompletedBy.Text = _employee.recName

                    Case 6
                        Me.txtInspectedBy.Text = _employee.recName

                    Case 7
                        Me.txtRequesterName.Text = _employee.recName
                        Me.txtRequestMail.Text = _employee.recEmail
                        Me.txtRequesterPhone.Text = _employee.recPhone
                End Select
            End If
            _employee = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Each assignment button passes its own fixed Index to AssignEmployee.
    ''' </summary>
    Private Sub btnAssign1_Click(sender As System.Object, e As System.EventArgs) Handles btnAssign1.Click
        AssignEmployee(1)
    End Sub
    Private Sub btnAssign2_Click(sender As System.Object, e As System.EventArgs) Handles btnAssign2.Click
        AssignEmployee(2)
    End Sub
    Private Sub btnAssign3_Click(sender As System.Object, e As System.EventArgs) Handles btnAssign3.Click
        AssignEmployee(3)
    End Sub
    Private Sub btnManager_Click(sender As System.Object, e As System.EventArgs) Handles btnManager.Click
        AssignEmployee(4)
    End Sub
    Private Sub btnCompletedBy_Click(sender As System.Object, e As System.EventArgs) Handles btnCompletedBy.Click
        AssignEmployee(5)
    End Sub
    Private Sub btnInspectedBy_Click(sender As System.Object, e As System.EventArgs) Handles btnInspectedBy.Click
        AssignEmployee(6)
    End Sub
    ''' <summary>
    ''' Marks that an asset row is being added; AddAsset clears the flag when it finishes, whether
    ''' or not the save succeeded.
    ''' </summary>
    Private Sub bsWOAssets_AddingNew(sender As Object, e As System.ComponentModel.AddingNewEventArgs) Handles bsWOAssets.AddingNew
        AddingRecord = True
    End Sub
    ''' <summary>
    ''' Lets the user pick an asset and links it to the work order. A ShowAssets result of 2 is
    ''' treated as a cancel. An asset already in the list is rejected. Otherwise a new link row is
    ''' filled, committed and saved to the database straight away, and SaveAll runs afterwards.
    ''' </summary>
    Private Sub AddAsset()
        If Rt_Edit = False Then
            NotAllowed()
        Else
            Dim _asset As New smcLookups.clsLookups
            If _asset.ShowAssets(WOData.MainConnect, False, False, "") = 2 Then
                bsWOAssets.CancelEdit()
                _asset = Nothing
            Else
                Dim AssetID As Integer = _asset.recUID
                Dim AssetName As String = _asset.recDescription
                Dim CurRow As DataRowView = DirectCast(bsWOAssets.Current, DataRowView)

                If bsWOAssets.Count > 0 Then
                    ' Find returns the index of the matching AssetID and the list moves there;
                    ' re-reading the current row and comparing AssetID confirms whether a match
                    ' was really found.
                    bsWOAssets.Position = bsWOAssets.Find("AssetID", AssetID)
                    CurRow = DirectCast(bsWOAssets.Current, DataRowView)
                    If CurRow("AssetID") = AssetID Then
                        MessageBox.Show("The selected Asset is already assigned to this work order. Action aborted.", "Add Equipment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If

                Try
                    bsWOAssets.AddNew()
                    CurRow = DirectCast(bsWOAssets.Current, DataRowView)
                    ' Task_ID ties the new link row to the open work order.
                    CurRow("WorkID") = Task_ID
                    CurRow("AssetID") = AssetID
                    CurRow("AssetName") = AssetName
                    CurRow("AssetRef") = _asset.recRef
                    ' Asset links added here always get AssetType 1, the same default
                    ' SetPrimaryAsset uses.
                    CurRow("AssetType") = 1

                    bsWOAssets.EndEdit()
                    ' The table adapter saves the WOAssets table immediately, so the link exists
                    ' in the database before SaveAll runs.
                    Me.taWOAssets.Update(Me.SyraTia.WOAssets)

                    ' A count below 2 after the add means this is the work order's only asset. For
                    ' example, a count of 1 makes the new asset the primary one automatically.
                    If bsWOAssets.Count < 2 Then
                        SetPrimaryAsset(AssetID, AssetName)
                    End If
                    SaveAll()
                    AddingRecord = False
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Add New Asset Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' Cleared outside the Try block as well, so a failed save does not leave the flag
                ' set.
                AddingRecord = False

                _asset = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes the selected asset link after confirmation, showing at most the first 100 characters
    ''' of its name. If the removed asset was the work order's primary asset, ResetPrimaryAsset
    ''' clears that too.
    ''' </summary>
    Private Sub RemoveAsset()
        If Rt_Edit = False Then
            NotAllowed()
        Else
            If bsWOAssets.Count < 1 Then Exit Sub
            Dim CurRow As DataRowView = DirectCast(bsWOAssets.Current, DataRowView)
            Dim RecID As Integer = CurRow("WOAssetID")
            Dim AssetID As Integer = CurRow("AssetID")
            Dim Description As String = Mid(CurRow("AssetName"), 1, 100)
            Dim strMessage As String = "Do you really want to remove the selected asset assignment?" & vbNewLine & vbNewLine
            strMessage += Description

            Try
                If MessageBox.Show(strMessage, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    ' RemoveCurrent changes only the bound dataset; this method makes no
                    ' taWOAssets.Update call of its own.
                    bsWOAssets.RemoveCurrent()
                    ResetPrimaryAsset(AssetID)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Asset Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clears the work order's primary-asset fields and text box when RecID matches the work
    ''' order's current AssetID. Any other asset ID leaves them untouched.
    ''' </summary>
    Private Sub ResetPrimaryAsset(ByVal RecID As Integer)
        If Not Rt_Edit Then
            NotAllowed()
            Exit Sub
        End If
        ' Errors in the lookup and assignments below are ignored, so a failure here does not
        ' interrupt the remove action that called it.
        On Error Resume Next
        Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)
        If CurRow("AssetID") = RecID Then
            CurRow("AssetID") = DBNull.Value
            CurRow("AssetName") = DBNull.Value
            CurRow("AssetType") = DBNull.Value

            Me.txtPrimaryAsset.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Replaces the navigator's built-in Remove and Append with the custom methods. Setting Handled
    ''' stops the default action from also running. EndEdit commits the asset rows and saves them
    ''' through the table adapter.
    ''' </summary>
    Private Sub dataWOAssets_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs) Handles dataWOAssets.ButtonClick
        If bsWorkOrders.Count < 1 Then Exit Sub
        If e.Button.ButtonType = NavigatorButtonType.Remove Then
            e.Handled = True
            RemoveAsset()
        ElseIf e.Button.ButtonType = NavigatorButtonType.Append Then
            e.Handled = True
            AddAsset()
        ElseIf e.Button.ButtonType = NavigatorButtonType.EndEdit Then
            Try
                Me.bsWOAssets.EndEdit()
                Me.taWOAssets.Update(Me.SyraTia.WOAssets)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Save Asset Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Makes the given asset the work order's primary asset. If it already is, the user is told and
    ''' nothing changes. If another named asset holds the role, the user must confirm the
    ''' replacement. An empty or null current primary is overwritten without asking.
    ''' </summary>
    Private Sub SetPrimaryAsset(ByVal AssetID As Integer, ByVal AssetName As String, Optional ByVal AssetType As Short = 1)
        If bsWOAssets.Count < 1 Then Exit Sub
        If Rt_Edit = False Then
            NotAllowed()
        Else
            Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)
            Dim strMessage As String
            If Not IsDBNull(CurRow("AssetID")) Then
                If CurRow("AssetID") = AssetID Then
                    MessageBox.Show(Trim(AssetName) & " is already set as the primary asset.", "Set Primary Asset", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                ElseIf Not Trim(CurRow("AssetName")) = "" Then
                    strMessage = Trim(CurRow("AssetName")) & " is currently set as the primary asset. Do you want to replace it with " & Trim(AssetName) & "?"
                    Dim reply As DialogResult = MessageBox.Show(strMessage, "Set Primary Asset", _
                                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If reply = Windows.Forms.DialogResult.No Then Exit Sub
                End If
            End If
            ' Only the in-memory work-order row and the text box are updated; saving is left to
            ' the work order's own save path.
            CurRow("AssetID") = AssetID
            CurRow("AssetName") = AssetName
            CurRow("AssetType") = AssetType
            Me.txtPrimaryAsset.Text = AssetName
        End If
    End Sub
    Private Sub btnSetPrimaryAsset_Click(sender As System.Object, e As System.EventArgs) Handles btnSetPrimaryAsset.Click
        If bsWOAssets.Count > 0 Then
            Dim CurRow As DataRowView = DirectCast(bsWOAssets.Current, DataRowView)
            ' The asset selected in the asset list becomes the primary asset, using the default
            ' AssetType of 1.
            SetPrimaryAsset(CurRow("AssetID"), CurRow("AssetName"))
        End If
    End Sub
    Private Sub btnGetMeter_Click(sender As System.Object, e As System.EventArgs) Handles btnGetMeter.Click
        If Rt_Edit = False Then
            NotAllowed()
        Else
            ' GetCurrentMeter returns 0 when there is no primary asset, so the box then shows 0
            ' after the error message.
            Me.txtMeter.Text = GetCurrentMeter()
        End If
    End Sub
    ''' <summary>
    ''' Returns the meter value of the work order's primary asset through EquipMeterValue. Only an
    ''' AssetID of 0 or more is looked up, because -1 is used in this class to mean no asset.
    ''' Otherwise, or with no work orders, it returns 0.
    ''' </summary>
    Private Function GetCurrentMeter() As Double
        Dim returnValue As Double = 0
        If bsWorkOrders.Count < 1 Then Return returnValue
        Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)

        If Not IsDBNull(CurRow("AssetID")) Then
            If Not IsDBNull(CurRow("AssetID")) Then
                If CurRow("AssetID") > -1 Then
                    returnValue = EquipMeterValue(CurRow("AssetID"))
                    Return returnValue
                End If
            End If
        End If
        MessageBox.Show("The 'Primary Asset' has not been set. Could not retreive the meter value.", "Get Meter", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return returnValue
    End Function
    Private Sub rbWorkParts_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbWorkParts.ItemClick
        If Rt_Edit = False Then
            NotAllowed()
        Else
            WorkOrderParts()
        End If
    End Sub
    ''' <summary>
    ''' Opens the parts dialog for the open work order. The primary asset is passed when set and -1
    ''' when not, and the form is disposed once it closes.
    ''' </summary>
    Private Sub WorkOrderParts()
        If bsWorkOrders.Count < 1 Then Exit Sub

        Dim AssetID As Integer
        Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)
        AssetID = -1
        If Not IsDBNull(CurRow("AssetID")) Then AssetID = CurRow("AssetID")

        frmWOParts.LoadandConnect(Task_ID, AssetID, False)
        frmWOParts.ShowDialog()
        frmWOParts.Dispose()
    End Sub
    ''' <summary>
    ''' Lets the user pick a repair code, filtered by the primary asset or -1 when none is set. On
    ''' OK, the form's Tag supplies the display text and btnOK.Tag supplies the code value. That
    ''' code is stored in the row's RepairCode and in the text box's Tag.
    ''' </summary>
    Private Sub btnRepairCode_Click(sender As System.Object, e As System.EventArgs) Handles btnRepairCode.Click
        If bsWorkOrders.Count < 1 Then Exit Sub

        If Not Rt_Edit Then
            NotAllowed()
            ' The jump goes straight to the exit, skipping the dialog.
            GoTo ExitHere
        End If

        Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)
        Dim AssetID As Integer = -1

        If Not IsDBNull(CurRow("AssetID")) Then
            AssetID = CurRow("AssetID")
        Else
            AssetID = -1
        End If

        frmRepairCodes.LoadandConnect(AssetID, False)
        frmRepairCodes.ShowDialog()

        If frmRepairCodes.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.txtRepairCode.Text = frmRepairCodes.Tag
            CurRow("RepairCode") = frmRepairCodes.btnOK.Tag
            Me.txtRepairCode.Tag = frmRepairCodes.btnOK.Tag
        End If

        frmRepairCodes.Dispose()
ExitHere:
        Exit Sub

    End Sub
    ''' <summary>
    ''' Opens the asset lookup for the AssetID of the selected link row; its return value is not
    ''' used.
    ''' </summary>
    Private Sub btnViewAsset_Click(sender As System.Object, e As System.EventArgs) Handles btnViewAsset.Click
        If bsWOAssets.Count < 1 Then Exit Sub
        Dim CurRow As DataRowView = DirectCast(Me.bsWOAssets.Current, DataRowView)

        Dim _asset As New smcLookups.clsLookups
        _asset.ShowAssets(WOData.MainConnect, True, True, CurRow("AssetID").ToString)
        _asset = Nothing
    End Sub
    ''' <summary>
    ''' Proposes a subject built from the work order's primary asset name, its reference when one
    ''' exists, the task type and the frequency. The proposal is cut to 100 characters. The user can
    ''' edit it, and a blank reply or Cancel keeps the old subject.
    ''' </summary>
    Private Sub btnAssetAutoSubject_Click(sender As System.Object, e As System.EventArgs) Handles btnAssetAutoSubject.Click
        If bsWOAssets.Count < 1 Then Exit Sub
        If Rt_Edit = False Then
            NotAllowed()
        Else
            Dim CurRow As DataRowView = DirectCast(Me.bsWorkOrders.Current, DataRowView)
            Dim strMessage As String = "Click OK to accept the 'Automatic Subject' supplied below. This will replace the existing subject"
            Dim strSubject As String = Trim(CurRow("AssetName"))

            'Append the equipment refernce
            If Not IsDBNull(CurRow("AssetID")) Then
                Dim strRef = EquipReference(CurRow("AssetID"))
                If Not Trim(strRef) = "" Then strSubject += " (" & Trim(strRef) & ")"
            End If

            ' With a reference the result looks like "Pump (P-1)-Inspection, Scheduled: Weekly";
            ' an empty reference drops the brackets.
            strSubject += "-" & Trim(Me.cboTaskType.Text)
            strSubject += ", Scheduled: " & Trim(Me.cboFrequency.Text)

            strSubject = Mid(strSubject, 1, 100)
            Dim strInput As String = InputBox(strMessage, "Auto Subject", strSubject)

            ' The reply is cut to 100 characters again because the user may have lengthened it.
            If Not Trim(strInput) = "" Then Me.txtSubject.Text = Mid(strInput, 1, 100)
        End If
    End Sub

    Private Sub rbPrintWorkOrder_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintWorkOrder.ItemClick
        If bsWorkOrders.Count < 1 Then Exit Sub
        If Rt_Print = False Then
            NotAllowed()
        Else
            Dim rptWO As New smcPrintWO.printWO
            ' Runs the report with pntAction.Design for Task_ID, with no output file.
            rptWO.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, Task_ID, pntAction.Design, "", False)
            rptWO = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Previews the report for the current row's UniqueID, with a wait cursor while it is produced.
    ''' </summary>
    Private Sub rbPrintPreview_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintPreview.ItemClick
        If bsWorkOrders.Count < 1 Then Exit Sub
        If Rt_Print = False Then
            NotAllowed()
        Else
            Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)
            Me.Cursor = Cursors.WaitCursor

            Dim rptWO As New smcPrintWO.printWO
            rptWO.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, CurRow("UniqueID"), pntAction.Preview, "", False)
            rptWO = Nothing
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Public copy of the preview handler, so code outside this control can open the same preview.
    ''' </summary>
    Public Sub PreviewWorkOrder()
        If bsWorkOrders.Count < 1 Then Exit Sub
        If Rt_Print = False Then
            NotAllowed()
        Else
            Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)
            Me.Cursor = Cursors.WaitCursor

            Dim rptWO As New smcPrintWO.printWO
            rptWO.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, CurRow("UniqueID"), pntAction.Preview, "", False)
            rptWO = Nothing
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rbQuickPrint_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbQuickPrint.ItemClick
        If bsWorkOrders.Count < 1 Then Exit Sub
        If Rt_Print = False Then
            NotAllowed()
        Else
            Dim CurRow As DataRowView = DirectCast(bsWorkOrders.Current, DataRowView)

            Dim rptWO As New smcPrintWO.printWO
            ' pntAction.QuickPrint is used for the current row's UniqueID, with no output file.
            rptWO.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, CurRow("UniqueID"), pntAction.QuickPrint, "", False)
            rptWO = Nothing
        End If
    End Sub
    Private Sub rbExportWorkOrder_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbExportWorkOrder.ItemClick
        ' No rights check is made here; the handler simply calls ExportWorkOrder.
        ExportWorkOrder()
    End Sub
End Class
