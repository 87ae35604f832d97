' Loads the work-order tables into the SyraTia dataset and drives the work-order record form and
' its attachment list through binding sources. NewWorkOrder adds a row with defaults and then
' calls ShowCurrentRecord. ShowCurrentRecord fills lookup text boxes from the current row, writes
' defaults into null columns, and refilters the asset, attachment, instruction and vendor binding
' sources by the row's UniqueID, which it keeps in Task_ID. UpdateDataControl and TaskTypeOptions
' decide which navigation buttons and option groups are enabled. Adding an attachment is a
' two-step handshake: AddingNew sets AddingRecord, then the next PositionChanged calls
' AddWOAttachment.
Imports ZalleVo.modWorkFunctions

#Region " Imports "
Imports DevExpress.Docs
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraLayout
Imports System.Environment
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars
Imports DevExpress.XtraScheduler
Imports System.ComponentModel

#End Region

Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Local Variable Declarations "


#End Region

#Region " Work Order File Routines "
    ''' <summary>
    ''' Each table is filled inside its own Try, so a failed load shows its message and the
    ''' remaining tables still load. Only the work order, instruction and vendor messages carry the
    ''' connection and routine text.
    ''' </summary>
    Private Sub FillDataTables()
        Dim sConnect As String

        ' Built once before any load, from the text WOData.WOConnect() returns plus the routine
        ' name, so an error box shows where the data was being read from.
        sConnect = vbNewLine & vbNewLine & WOData.WOConnect() & vbNewLine & vbNewLine & "Subroutine: ucScheduler - Fill DataTables"

        Try
            taWorkOrders.Fill(Me.SyraTia.WorkOrders)
        Catch ex As Exception
            MessageBox.Show(ex.Message & sConnect, "Load Work Orders (ACC)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Try
            taWOInstructions.Fill(Me.SyraTia.WOInstructions)
        Catch ex As Exception
            MessageBox.Show(ex.Message & sConnect, "Load WO Instructions (ACC)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Try
            taWOAttachments.Fill(Me.SyraTia.Attachments)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Load WO Attachments (ACC)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Try
            taWOAssets.Fill(Me.SyraTia.WOAssets)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Load WO Assets (ACC)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Try
            taWOVendors.Fill(Me.SyraTia.WOVendors)
        Catch ex As Exception
            ' The vendor load is the last use of sConnect, so overwriting it with the combined
            ' message affects no later step.
            sConnect = ex.Message & sConnect
            MessageBox.Show(sConnect, "Load WO Vendors (ACC)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region " Form Data Entry Functions "
    Private Sub NewWorkOrder()
        Dim MyRowView As DataRowView

        Try
            ' Task_ID stays -1 until ShowCurrentRecord, at the end of this routine, reads the new
            ' row's UniqueID into it.
            Task_ID = -1

            ' AddNew raises bsWorkOrders_AddingNew, which sets AddingWO; the flag is cleared again
            ' after the Try on every path.
            bsWorkOrders.AddNew()
            MyRowView = DirectCast(bsWorkOrders.Current, DataRowView)

            MyRowView.Item("TaskID") = NewTaskID(False)
            MyRowView.Item("DateCreated") = Date.Now
            MyRowView.Item("Subject") = "New Work Order"
            MyRowView.Item("GenerateWhenDone") = False
            MyRowView.Item("Generated") = False
            MyRowView.Item("AutoEmailAllow") = False
            MyRowView.Item("AutoEmailSent") = False
            MyRowView.Item("PMMember") = False

            ' WOType 9 is above 4, so TaskTypeOptions will disable the recurrence and PM group
            ' boxes and enable scheduling for a fresh order.
            MyRowView.Item("Status") = 0
            MyRowView.Item("WOType") = 9

            MyRowView.Item("RecurranceInfo") = "None"
            ' Dates are stored as short-date strings relative to now. An order created on the 10th
            ' starts on the 11th and ends on the 12th.
            MyRowView.Item("StartDate") = FormatDateTime(DateAdd(DateInterval.Day, 1, Now), DateFormat.ShortDate)
            MyRowView.Item("EndDate") = FormatDateTime(DateAdd(DateInterval.Day, 2, Now), DateFormat.ShortDate)
            MyRowView.Item("RequesterSendMail") = False
            MyRowView.Item("DoneSent") = False
            MyRowView.Item("NewNoticeSent") = False
            MyRowView.Item("PercentDone") = 0
            MyRowView.Item("History") = False

            MyRowView.Item("StartTime") = setStartTime
            MyRowView.Item("EndTime") = setEndTime

            ' The user captions are copied only when setUseUser is on, and each one only if it is
            ' not blank after trimming.
            If setUseUser = True Then
                If Trim(setUser1) <> "" Then MyRowView.Item("UserCap1") = setUser1
                If Trim(setUser2) <> "" Then MyRowView.Item("UserCap2") = setUser2
            End If

            ' Moving last relies on the new row sitting at the end of the binding source's list.
            bsWorkOrders.MoveLast()

            txtTaskID.Text = MyRowView.Item("TaskID")
            txtDateCreated.Text = MyRowView.Item("DateCreated")
            txtSubject.Text = MyRowView.Item("Subject")
            ckGenerateWhenDone.EditValue = MyRowView.Item("GenerateWhenDone")
            ckGenerated.EditValue = MyRowView.Item("Generated")
            ckUseAutoEmail.EditValue = MyRowView.Item("AutoEmailAllow")

            dateStart.Text = MyRowView.Item("StartDate")
            dateEnd.Text = MyRowView.Item("EndDate")

            cboStartTime.Text = MyRowView.Item("StartTime")
            cboEndTime.Text = MyRowView.Item("EndTime")

            txtSubject.Focus()

            ' The combo index is the stored WOType code, so the order of the combo's items must
            ' match the code values.
            cboTaskType.SelectedIndex = MyRowView.Item("WOType")

            cboActHours.Value = 0
            cboActMinutes.SelectedIndex = -1
            cboEstTimeHours.Value = 0
            cboEstTimeMinutes.SelectedIndex = -1

            cboFrequency.SelectedIndex = -1
            cboStatus.SelectedIndex = 0

            ' Switches to the second tab page, the one holding the record fields.
            TabControl.SelectedTabPageIndex = 1
            txtSubject.Focus()

            ' Current is read again after moving last, so ShowCurrentRecord labels and filters the
            ' new row.
            bsWorkOrders.MoveLast()
            MyRowView = CType(bsWorkOrders.Current, DataRowView)

            ShowCurrentRecord()

        Catch ex As Exception
            Dim msg As String

            ' AddingWO is cleared here and again after End Try, so a failure cannot leave the add
            ' flag set.
            AddingWO = False

            msg = "Add New Record Error" & vbNewLine & vbNewLine & ex.Message

            msg = "Adding New Work Order Error:" & vbNewLine
            msg += ex.Message & vbNewLine & vbNewLine
            msg += "Module: ucScheduler" & vbNewLine
            msg += "Routine: NewWorkOrder"

            MessageBox.Show(msg, "Execution Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Me.Cursor = Cursors.Default
        AddingWO = False
    End Sub

    ''' <summary>
    ''' On Error Resume Next skips any failing statement and carries on with the rest. The
    ''' accumulated error is shown at the end only when the command line equals "MSDUnbar".
    ''' </summary>
    Private Sub ShowCurrentRecord()
        On Error Resume Next

        ' Nothing is shown while the form is loading or when there are no work orders.
        If FormIsLoading Then Exit Sub

        If bsWorkOrders.Count < 1 Then
            Exit Sub
        End If

        Dim rView = CType(bsWorkOrders.Current, DataRowView)
        ' Child tables are keyed on UniqueID, not on the displayed TaskID.
        Task_ID = rView.Item("UniqueID")

        lblCurrentRecord.Caption = rView.Item("TaskID") + " - " + rView.Item("Subject")
        lblRecordxOFx.Caption = "Record " + (bsWorkOrders.Position + 1).ToString + " of " + bsWorkOrders.Count.ToString

        ' A null WOType or Status is set to 0 in both the combo and the row, so merely viewing
        ' such a record edits it.
        If IsDBNull(rView.Item("WOType")) = False Then
            cboTaskType.SelectedIndex = rView.Item("WOType")
        Else
            cboTaskType.SelectedIndex = 0
            rView.Item("WOType") = 0
        End If

        If IsDBNull(rView.Item("Status")) = False Then
            cboStatus.SelectedIndex = rView.Item("Status")
        Else
            cboStatus.SelectedIndex = 0
            rView.Item("Status") = 0
        End If

        If IsDBNull(rView.Item("SafetyID")) = False Then
            txtSafetyIns.Text = InstructionTitle(rView.Item("SafetyID"))
        Else
            txtSafetyIns.Text = ""
        End If

        If IsDBNull(rView.Item("PMGroupID")) = False Then
            txtPMGroup.Text = GetPMGroup(rView.Item("PMGroupID"))
        Else
            txtPMGroup.Text = ""
        End If

        ' A null Priority is defaulted to 2 in the row; no control is set from it here.
        If IsDBNull(rView.Item("Priority")) = True Then
            rView.Item("Priority") = 2
        End If

        If IsDBNull(rView.Item("AuditGroupID")) = False Then
            txtAuditGroup.Text = GetAuditGroup(rView.Item("AuditGroupID"))
        Else
            txtAuditGroup.Text = ""
        End If

        ' WOType has already been made non-null above, so TaskTypeOptions always receives a value.
        TaskTypeOptions(rView.Item("WOType"))

        If IsDBNull(rView.Item("Assign1")) = False Then
            txtAssign1.Text = EmployeeName(rView.Item("Assign1"))
        Else
            txtAssign1.Text = ""
        End If

        If IsDBNull(rView.Item("Assign2")) = False Then
            txtAssign2.Text = EmployeeName(rView.Item("Assign2"))
        Else
            txtAssign2.Text = ""
        End If

        If IsDBNull(rView.Item("Assign3")) = False Then
            txtAssign3.Text = EmployeeName(rView.Item("Assign3"))
        Else
            txtAssign3.Text = ""
        End If

        If IsDBNull(rView.Item("ManagerID")) = False Then
            txtManager.Text = EmployeeName(rView.Item("ManagerID"))
        Else
            txtManager.Text = ""
        End If

        If IsDBNull(rView.Item("RepairCode")) = False Then
            txtRepairCode.Text = GetRepairCode(rView.Item("RepairCode"))
        Else
            txtRepairCode.Text = ""
        End If

        ' The stored down time is split for display by TimeToHours and TimeToMinutes; a null shows
        ' as 0 hours and 0 minutes.
        If IsDBNull(rView.Item("ActualDownTime")) = False Then
            cboActHours.Text = TimeToHours(rView.Item("ActualDownTime")).ToString
            cboActMinutes.Text = TimeToMinutes(rView.Item("ActualDownTime")).ToString
        Else
            cboActHours.Text = "0"
            cboActMinutes.Text = "0"
        End If

        If IsDBNull(rView.Item("EstDownTime")) = False Then
            cboEstTimeHours.Text = TimeToHours(rView.Item("EstDownTime")).ToString
            cboEstTimeMinutes.Text = TimeToMinutes(rView.Item("EstDownTime")).ToString
        Else
            cboEstTimeHours.Text = "0"
            cboEstTimeMinutes.Text = "0"
        End If

        If IsDBNull(rView.Item("VendorUID")) = False Then
            txtContractor.Text = VendorName(rView.Item("VendorUID"))
        Else
            txtContractor.Text = ""
        End If

        If IsDBNull(rView.Item("Comments1")) = False Then

            If (InStr(rView.Item("Comments1"), "rtf1") > 0) = False Then
                txtInstructions.Text = rView.Item("Comments1")
            Else
                txtInstructions.Text = rView.Item("Comments1")
            End If
        Else
            txtInstructions.Text = ""
        End If

        ' The meter options start disabled and are enabled only when RecurranceInfo contains "XX
        ' Units". Only then is MeterAddCurrent copied into the check state.
        rbAddToCurrent.Enabled = False
        rbAddToCurrent.Checked = False
        rbRecurMeter.Enabled = False

        If IsDBNull(rView.Item("RecurranceInfo")) = False Then
            If InStr(rView.Item("RecurranceInfo"), "XX Units") <> 0 Then
                rbAddToCurrent.Enabled = True
                rbRecurMeter.Enabled = True
                If IsDBNull(rView.Item("MeterAddCurrent")) = False Then
                    rbAddToCurrent.Checked = rView.Item("MeterAddCurrent")
                End If
            End If
        End If

        ' Each child table uses its own key column. For UniqueID 57 the filters become "WorkID =
        ' 57", "ParentID = 57" and "WorkUID = 57".
        Task_ID = rView.Item("UniqueID")

        bsWOAssets.Filter = "WorkID = " + Task_ID.ToString
        bsWOAttach.Sort = "Link"
        bsWOAttach.Filter = "ParentID = " + Task_ID.ToString
        bsWOInstructions.Sort = "Sequence, Title"
        bsWOInstructions.Filter = "WorkID = " + Task_ID.ToString
        bsWOVendors.Filter = "WorkUID = " + Task_ID.ToString
        UpdateDataControl()

        ' Errors skipped by Resume Next are only reported here, and only under the "MSDUnbar"
        ' command line.
        If Err.Number > 0 Then
            If Command() = "MSDUnbar" Then
                MessageBox.Show(Err.Description, "ShowCurrentRecord", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' positionG is the 1-based record number. With 5 rows at position 0 it is 1, which disables
    ''' First and Previous. At position 4 it is 5, which reaches Count and disables Next and Last.
    ''' </summary>
    Private Sub UpdateDataControl()
        Dim positionG As Integer = bsWorkOrders.Position + 1

        lblRecordxOFx.Caption = "Record " + positionG.ToString + " of " + bsWorkOrders.Count.ToString

        If bsWorkOrders.Count > 0 Then
            If positionG < 2 Then
                rbDBMoveFirst.Enabled = False
                rbDBMovePrevious.Enabled = False
            Else
                rbDBMoveFirst.Enabled = True
                rbDBMovePrevious.Enabled = True
            End If

            If positionG >= bsWorkOrders.Count Then
                rbDBMoveLast.Enabled = False
                rbDBMoveNext.Enabled = False
            Else
                rbDBMoveLast.Enabled = True
                rbDBMoveNext.Enabled = True
            End If
        Else
            rbDBMoveFirst.Enabled = False
            rbDBMovePrevious.Enabled = False

            rbDBMoveLast.Enabled = False
            rbDBMoveNext.Enabled = False
            rbDBDeleteRecord.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A type above 4 disables recurrence and PM groups and enables scheduling. Types 0 to 4 enable
    ''' PM groups, and enable recurrence and scheduling only when the row's PMMember is False. A
    ''' failing statement is skipped and leaves that group as it was.
    ''' </summary>
    Private Sub TaskTypeOptions(ByVal Index As Short)

        '// Enable / Disable Options.

        On Error Resume Next

        If bsWorkOrders.Count < 1 Then
            Exit Sub
        End If

        Dim rView As DataRowView = CType(bsWorkOrders.Current, DataRowView)

        If Index > 4 Then
            groupRecurrance.Enabled = False
            groupPMGroups.Enabled = False
            groupScheduling.Enabled = True
        Else
            groupPMGroups.Enabled = True
            groupRecurrance.Enabled = Not rView.Item("PMMember")
            groupScheduling.Enabled = Not rView.Item("PMMember")
        End If
    End Sub

#End Region

#Region " Workorders Delete Routines "

#End Region

#Region " Work Order Attachments "

    '///////////////////////////////////////////////////////////////////////////////////////////////////////////
    '// Attachments Data Control Events.

    Private Sub bsWorkOrders_AddingNew(ByVal sender As Object, ByVal e As System.ComponentModel.AddingNewEventArgs) Handles bsWorkOrders.AddingNew
        ' This is the flag NewWorkOrder clears when it finishes.
        AddingWO = True
    End Sub

    ''' <summary>
    ''' Nothing runs without a current work order. Remove is marked handled so the navigator does
    ''' not delete the row itself; RemoveAttachment asks first. EndEdit commits the row and sends
    ''' the Attachments table through the adapter.
    ''' </summary>
    Private Sub dataAttachments_ButtonClick1(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.NavigatorButtonClickEventArgs) Handles dataAttachments.ButtonClick
        Dim sError As String


        If bsWorkOrders.Count < 1 Then Exit Sub

        If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.Remove Then
            e.Handled = True
            RemoveAttachment()
            Exit Sub
        End If

        If e.Button.ButtonType = DevExpress.XtraEditors.NavigatorButtonType.EndEdit Then
            Try
                bsWOAttach.EndEdit()
                taWOAttachments.Update(Me.SyraTia.Attachments)
            Catch ex As Exception
                sError = ex.Message
                MessageBox.Show(sError, "Save Attachment Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs once per AddingNew. The flag is cleared first, so a PositionChanged raised while this
    ''' routine edits or cancels the row cannot call it again.
    ''' </summary>
    Private Sub AddWOAttachment()

        If AddingRecord = False Then Exit Sub

        AddingRecord = False

        Dim dialog As smcDocs.clsDocs = New smcDocs.clsDocs()
        Dim sError As String

        ' ShowLinks returning 1 means accepted. Setting ParentID to Task_ID ties the attachment to
        ' the current work order, so the ParentID filter keeps showing it. Any other result
        ' cancels the pending new row.
        If dialog.ShowLinks("New Attachment", "") = 1 Then

            Try
                Dim rView As DataRowView
                rView = CType(bsWOAttach.Current, DataRowView)

                rView.Item("Link") = dialog.LinkPath
                rView.Item("Description") = dialog.LinkDescription
                rView.Item("ParentID") = Task_ID

                bsWOAttach.EndEdit()

                taWOAttachments.Update(Me.SyraTia.Attachments)
            Catch ex As Exception
                sError = ex.Message
                MessageBox.Show(sError, "Add Attachment Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            bsWOAttach.CancelEdit()
        End If

        dialog = Nothing
    End Sub

    Private Sub RemoveAttachment()

        If bsWOAttach.Count < 1 Then
            Exit Sub
        End If

        ' The row and AttachID are captured before RemoveCurrent, because Current points at a
        ' different row after the removal.
        Dim rView As DataRowView = CType(bsWOAttach.Current, DataRowView)
        Dim attachRow As DataRow = rView.Row
        Dim sMsg As String
        Dim sPath As String
        Dim attachID As Integer
        Dim sError As String

        attachID = rView.Item("AttachID")

        ' Only the first 100 characters of the link are shown in the prompt.
        sPath = Mid(rView.Item("Link"), 1, 100)

        sMsg = "Do you really want to delete the selected attachment?" + vbNewLine + vbNewLine + sPath

        Try

            If MessageBox.Show(sMsg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                bsWOAttach.RemoveCurrent()
                ' The database row is deleted through WOData. AcceptChanges then drops the locally
                ' deleted row, so a later adapter Update does not send a second delete.
                WOData.DeleteAttachment(attachID)
                attachRow.AcceptChanges()
            End If

        Catch ex As Exception
            sError = ex.Message
            MessageBox.Show(sError, "Remove Attachment Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the chosen file name, or the text "Cancel" when the dialog is not confirmed or
    ''' throws. Callers must compare against that text. CurrentPath is used both as the starting
    ''' folder and as the preset file name.
    ''' </summary>
    Private Function AttachmentPath(Optional ByVal CurrentPath As String = "") As String
        Dim sError As String = "Cancel"

        With Me.OpenFileDialog1
            .CheckFileExists = True
            .CheckPathExists = True

            If Trim(CurrentPath) <> "" Then
                .InitialDirectory = CurrentPath
                .FileName = CurrentPath
            Else
                .FileName = "New Attachment"
            End If

            .Multiselect = False
            .ShowReadOnly = False
            .Filter = "All Files|*.*"
            .FilterIndex = 1
        End With

        Try

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                sError = OpenFileDialog1.FileName
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attachment Path Record Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return sError
    End Function

    '////////////////////////////////////////////////////////////////////////////////////////////
    '// Attachments Events

    Private Sub bsWOAttach_AddingNew1(ByVal sender As Object, ByVal e As System.ComponentModel.AddingNewEventArgs) Handles bsWOAttach.AddingNew
        ' This sets the first half of the handshake that PositionChanged completes through
        ' AddWOAttachment.
        AddingRecord = True
    End Sub

    Private Sub bsWOAttach_PositionChanged1(ByVal sender As Object, ByVal e As EventArgs) Handles bsWOAttach.PositionChanged

        If AddingRecord = True Then
            AddWOAttachment()
        End If
    End Sub

    ''' <summary>
    ''' Requires the edit right. This handler only changes the row in the binding source; the
    ''' navigator's EndEdit branch above is what sends attachment rows to the database.
    ''' </summary>
    Private Sub btnEditLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditLink.Click

        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If

        If bsWOAttach.Count > 0 Then
            Dim rView As DataRowView
            Dim sPath As String
            Dim dialog As smcDocs.clsDocs

            rView = CType(bsWOAttach.Current, DataRowView)
            sPath = rView.Item("Link")

            dialog = New smcDocs.clsDocs()

            If dialog.ShowLinks(rView.Item("Description"), rView.Item("Link")) = 1 Then
                rView.Item("Link") = dialog.LinkPath
                rView.Item("Description") = dialog.LinkDescription
                rView.Item("ParentID") = Task_ID
            End If

            dialog = Nothing
        End If
    End Sub

    Private Sub btnOpenLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink.Click
        If bsWOAttach.Count < 1 Then
            Exit Sub
        End If

        Dim rView As DataRowView = CType(bsWOAttach.Current, DataRowView)
        Dim sPath As String

        ' The stored link is passed unchanged to LaunchApp.
        sPath = rView.Item("Link")

        LaunchApp(sPath)
    End Sub

    '///////////////////////////////////////////////////////////////////
    '// Safety Instructions

    Private Sub btnSelectSafety_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectSafety.Click
        Dim dialog As smcWorkOrders.clsWorkOrders
        Dim InsUID As Integer
        Dim sError As String
        Dim rView As DataRowView

        ' Exits when there is no current record, and shows NotAllowed when the user lacks the edit
        ' right.
        If CurRecord = False Then Exit Sub

        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If

        dialog = New smcWorkOrders.clsWorkOrders()

        ' Only Cancel aborts; any other result takes the instruction id from dialog.InsUID.
        If dialog.ShowInstructions(WOData.WOConnect(), smcWorkOrders.clsWorkOrders.InsTypes.intLookup, False, False) = DialogResult.Cancel Then
            dialog = Nothing
            Exit Sub
        End If

        InsUID = dialog.InsUID

        Try
            rView = CType(bsWorkOrders.Current, DataRowView)
            ' The id goes into the row's SafetyID. The title and Tag are set at once, so the box
            ' is current without waiting for ShowCurrentRecord.
            rView.Item("SafetyID") = InsUID
            txtSafetyIns.Text = InstructionTitle(InsUID)
            txtSafetyIns.Tag = InsUID
        Catch ex As Exception
            sError = ex.Message
            MessageBox.Show(sError, "Add Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        dialog = Nothing
    End Sub

#End Region

End Class
