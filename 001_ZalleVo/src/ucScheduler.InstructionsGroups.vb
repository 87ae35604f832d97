' Lets the user edit a work order's instructions, safety text, PM group, audit group, lookup
' fields and subject, and runs a few ribbon commands for the lookup grid and settings. Most
' handlers first check CurRecord, MeReadOnly and Rt_Edit, then read or write the current
' DataRowView of bsWorkOrders. Changes to work order fields stay in that in-memory row. Changes to
' the instruction list in bsWOInstructions are written to the database at once through
' taWOInstructions. PMScheduleToCurrent is shared by joining a PM group and by re-fetching its
' schedule, and copies the group's schedule fields onto the current work order row.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports ZalleVo.WorkFunctions
Imports System.Windows.Forms
Imports DevExpress.XtraScheduler
Imports System.Collections.Generic
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraEditors

Imports DevExpress.Utils
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports WOData = smcLookups.DataFunctions
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Wizard
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraBars
Imports DevExpress.XtraScheduler.Native


Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private Sub btnClearSafety_Click(sender As Object, e As EventArgs) Handles btnClearSafety.Click
        Dim Result As Integer
        ' Same guard used across the file: do nothing without a current record or in read-only
        ' mode, and tell the user when edit rights are missing.
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        ' The box offers Yes, No and Cancel, but only Yes goes on; No and Cancel both leave the
        ' safety link as it is.
        Result = MessageBox.Show("Do you really want to remove the safety instructions", "Clear Safety Instructions", MessageBoxButtons.YesNoCancel,
                                          MessageBoxIcon.Question)
        If Result <> DialogResult.Yes Then Exit Sub

        Try
            Dim RowView As DataRowView = bsWorkOrders.Current
            ' Here -1 marks "no safety instructions", and the text box Tag is set to match so the
            ' control mirrors the row.
            RowView("SafetyID") = -1
            txtSafetyIns.Text = ""
            txtSafetyIns.Tag = -1
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Remove Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Replaces the navigator's own Remove and Append actions: setting e.Handled stops the default
    ''' action, so the custom routines below run instead. EndEdit commits the pending grid edit and
    ''' then writes the whole WOInstructions table back.
    ''' </summary>
    Private Sub dataInstructions_ButtonClick(sender As Object, e As NavigatorButtonClickEventArgs) Handles dataInstructions.ButtonClick
        If bsWorkOrders.Count < 1 Then Exit Sub
        If e.Button.ButtonType = NavigatorButtonType.Remove Then
            e.Handled = True
            RemoveInstructions()
        ElseIf e.Button.ButtonType = NavigatorButtonType.Append Then
            e.Handled = True
            AddPMInstructions()
        ElseIf e.Button.ButtonType = NavigatorButtonType.EndEdit Then
            Try
                bsWOInstructions.EndEdit()
                taWOInstructions.Update(Me.SyraTia.WOInstructions)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Save Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    Private Sub RemoveInstructions()
        If bsWOInstructions.Count < 1 Then Exit Sub

        If Not Rt_Edit Then NotAllowed() : Exit Sub
        ' Removing needs both edit and delete rights; failing either shows NotAllowed.
        If Not Rt_Delete Then NotAllowed() : Exit Sub

        Dim RowView As DataRowView = bsWOInstructions.Current
        Dim UniqueID As Integer = RowView("UniqueID")
        Dim Title As String = RowView("Title")
        Dim strMsg As String = "Do you really want to remove the selected instructions?" & vbCrLf & vbCrLf & Title
        Try
            If MessageBox.Show(strMsg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                ' The row is removed from the binding source first, and SaveWOInstructions is then
                ' called to save the removal.
                bsWOInstructions.RemoveCurrent()
                SaveWOInstructions()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Remove Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    Private Sub AddPMInstructions()
        ' AddNew further down raises AddingNew, whose handler calls this method again whenever
        ' AddingRecord is True. Clearing the flag first stops that call from re-entering this
        ' method.
        AddingRecord = False
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim ObjAdd As New smcWorkOrders.clsWorkOrders

        ' The user picks a PM repair instruction set in a dialog; anything but OK drops the lookup
        ' object and adds nothing.
        If ObjAdd.ShowInstructions(WOData.WOConnect, smcWorkOrders.clsWorkOrders.InsTypes.PMRepair, False, False) <> DialogResult.OK Then ObjAdd = Nothing : Exit Sub

        Dim RowView As DataRowView = bsWOInstructions.Current
        Dim InsUid As Integer = ObjAdd.InsUID

        If bsWOInstructions.Count > 0 Then
            ' Find returns -1 when the id is absent, and the binding source then settles on some
            ' other row. The comparison that follows, not the Find result, decides whether the
            ' instruction is already linked.
            bsWOInstructions.Position = bsWOInstructions.Find("InstructID", InsUid)
            RowView = bsWOInstructions.Current
            ' Example: if instruction 42 is already on the work order, Find moves to that row,
            ' InstructID equals 42, and the add is aborted before any row is created.
            If RowView("InstructID") = InsUid Then
                MessageBox.Show("The selected instructions have already been assigned to the current work order. Action Aborted.", "Insert Instructions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        Try
            bsWOInstructions.AddNew()
            RowView = bsWOInstructions.Current
            RowView("InstructID") = InsUid
            RowView("WorkID") = Task_ID
            RowView("Title") = ObjAdd.InsTitle
            ' Every new link starts at Sequence 1, whatever links already exist.
            RowView("Sequence") = 1
            bsWOInstructions.EndEdit()
            ' The new link is saved to the database at once rather than waiting for the work order
            ' save.
            taWOInstructions.Update(SyraTia.WOInstructions)
        Catch ex As Exception
            ' An exception whose message contains "DeleteCommand" is not shown; every other
            ' failure is reported.
            If InStr(ex.Message, "DeleteCommand") < 1 Then
                MessageBox.Show(ex.Message, "Add Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        ObjAdd = Nothing


    End Sub

    Private Sub bsWOInstructions_AddingNew(sender As Object, e As AddingNewEventArgs) Handles bsWOInstructions.AddingNew
        ' Adds through this handler only while AddingRecord is set, and AddPMInstructions clears
        ' that flag as its first step.
        If AddingRecord Then AddPMInstructions()
    End Sub

    Private Sub btnEditPMIns_Click(sender As Object, e As EventArgs) Handles btnEditPMIns.Click
        ' With Resume Next, any failure (for example a null InstructID) moves on to the next
        ' statement, so the cursor is still reset at the end.
        On Error Resume Next
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub
        If bsWOInstructions.Count < 1 Then Exit Sub

        Dim RowView As DataRowView = bsWOInstructions.Current
        Dim Uid As Integer = RowView("InstructID")

        ' The text is loaded by the instruction's id, edited as RTF, and on OK written back under
        ' the same id by UpdateInstructions.
        Dim strText As String = GetInstructions(Uid)

        Me.Cursor = Cursors.WaitCursor
        Dim EditForm As New smcWorkOrders.clsWorkOrders
        If EditForm.ShowRepair(WOData.WOConnect, strText, "Repair Procedures Editor", False, DicPath) = DialogResult.OK Then
            UpdateInstructions(Uid, EditForm.RTFText)
        End If
        EditForm = Nothing
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub btnEditSafety_Click(sender As Object, e As EventArgs) Handles btnEditSafety.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim RowView As DataRowView = bsWorkOrders.Current
        ' A null SafetyID means nothing to edit; the handler returns without any message.
        If IsDBNull(RowView("SafetyID")) Then Exit Sub

        Dim SafetyID As Integer = RowView("SafetyID")

        Dim StrText As String = GetInstructions(SafetyID)

        Me.Cursor = Cursors.WaitCursor
        Dim EditForm As New smcWorkOrders.clsWorkOrders
        If EditForm.ShowRepair(WOData.WOConnect, StrText, "Safety Instructions", False, DicPath) = DialogResult.OK Then UpdateInstructions(SafetyID, EditForm.RTFText)

        EditForm = Nothing

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEditComments_Click(sender As Object, e As EventArgs) Handles btnEditComments.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim EditForm As New smcWorkOrders.clsWorkOrders

        ' Comments are edited straight into txtInstructions; no database call is made here.
        If EditForm.ShowRepair(WOData.WOConnect, txtInstructions.Text, "Repair Procedures Editor", False, DicPath) = DialogResult.OK Then txtInstructions.Text = EditForm.RTFText

        EditForm = Nothing
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnInstructionsAutoSubject_Click(sender As Object, e As EventArgs) Handles btnInstructionsAutoSubject.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim InstStr As String
        Dim Title As String
        Dim AssetName As String = ""

        Dim RowView As DataRowView = bsWorkOrders.Current
        If Not IsDBNull(RowView("AssetName")) Then AssetName = Trim(RowView("AssetName")) & "-"
        ' Example: asset "Pump 3", task type "Repair" and instructions "Replace seal" give "Pump
        ' 3-(Repair) Replace seal". Mid then cuts the result to at most 100 characters.
        InstStr = AssetName & "(" & cboTaskType.Text & ") " & Mid(txtInstructions.Text, 1, 100)
        InstStr = Mid(InstStr, 1, 100)
        Title = InputBox("Please enter your new subject title in the space provided", "Auto Subject", InstStr)
        ' A blank entry, which is also what Cancel returns, leaves the subject unchanged;
        ' otherwise it is cut to 100 characters.
        If Trim(Title) <> "" Then txtSubject.Text = Mid(Title, 1, 100)

    End Sub

    Private Sub rbWOSetup_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbWOSetup.ItemClick
        If MeReadOnly Then Exit Sub

        ' After the settings dialog closes with OK the task types are reloaded, and WOType is used
        ' directly as the combo index to select the current row's type again.
        If frmWOSettings.ShowDialog = DialogResult.OK Then
            FillTaskTypes()
            If bsWorkOrders.Count > 0 Then
                Dim RowView As DataRowView = bsWorkOrders.Current
                cboTaskType.SelectedIndex = RowView("WOType")
            End If

        End If
        ' Disposing the default form instance makes the next reference to frmWOSettings build a
        ' fresh form.
        frmWOSettings.Dispose()

    End Sub

    Private Sub rbSaveGrid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbSaveGrid.ItemClick
        ' Saves the lookup grid's layout under regKey; the message says it is reapplied on the
        ' next startup.
        gridLookup.MainView.SaveLayoutToRegistry(regKey)
        MessageBox.Show("The Lookup Grid was saved and will be reapplied on next startup.", "Save Layout", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub rbPrintGrid_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbPrintGrid.ItemClick
        ' Print preview needs the DevExpress printing library to be present; without it only a
        ' message is shown.
        If gridLookup.IsPrintingAvailable = False Then
            MessageBox.Show("The 'DevExpress.XtraPrinting' Library is not found", "Error")
        Else
            gridLookup.ShowPrintPreview()
        End If
    End Sub

    Private Sub btnLocation_Click(sender As Object, e As EventArgs) Handles btnLocation.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim ObjLookup As New smcWorkOrders.clsWorkOrders
        ' Unlike the Classification, Account and Project buttons, a cancelled location lookup
        ' exits before the combo is refilled.
        If ObjLookup.ShowQuick(WOData.WOConnect, smcWorkOrders.clsWorkOrders.QwkTypes.Location, "Locations", False, False) <> Windows.Forms.DialogResult.OK Then ObjLookup = Nothing : Exit Sub
        cboLocation.Text = ObjLookup.qwkText
        FillWOQuickCombo(cboLocation, smcWorkOrders.clsWorkOrders.QwkTypes.Location, False)
        ObjLookup = Nothing

    End Sub

    Private Sub btnJoinGroup_Click(sender As Object, e As EventArgs) Handles btnJoinGroup.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim RecUid As Integer

        ' The group dialog returns the chosen group id in its Tag and the group's display text in
        ' btnSelect.Tag.
        frmPMGroups.LoadandConnect(True, MeReadOnly)
        frmPMGroups.ShowDialog()
        If frmPMGroups.DialogResult = DialogResult.OK Then
            RecUid = frmPMGroups.Tag
            Dim RowView As DataRowView = bsWorkOrders.Current
            ' Joining sets both the group id and the PMMember flag on the row, and the form
            ' controls are updated to match.
            RowView("PMGroupID") = frmPMGroups.Tag
            RowView("PMMember") = True
            txtPMGroup.Text = frmPMGroups.btnSelect.Tag
            txtPMGroup.Tag = frmPMGroups.Tag
            ckPMGroupMember.EditValue = True

            Dim strMsg As String = "Do you want to retrieve the PM Group's schedule as assigned, over writing the current schedule?"
            If MessageBox.Show(strMsg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                PMScheduleToCurrent(RecUid)
            End If
        End If

        frmPMGroups.Dispose()

    End Sub
    ''' <summary>
    ''' Opens its own OleDb connection from the work connection string instead of using the form's
    ''' table adapters, reads the group's row, and copies its schedule into the current work order
    ''' row. The row is not saved here.
    ''' </summary>
    Private Sub PMScheduleToCurrent(ByVal RecUid As Integer)
        Dim StrSQL As String = "SELECT * FROM PM_Groups WHERE GroupID = ?"
        Dim StrCon As String = My.Settings.MCWorkConnectionString

        Dim NewCon As New Stubs.OleDb.OleDbConnection(StrCon)

        Try
            NewCon.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Get PM Group Schedule", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim Command As New Stubs.OleDb.OleDbCommand(StrSQL, NewCon)
        ' OleDb binds "?" markers by position, so the order in which parameters are added matters,
        ' not the name "GroupID".
        Command.Parameters.AddWithValue("GroupID", RecUid)
        Dim Ds As Stubs.OleDb.OleDbDataReader

        ' A query failure closes the connection and leaves the work order row untouched.
        Try
            Ds = Command.ExecuteReader
        Catch ex As Exception
            NewCon.Close()
            MessageBox.Show(ex.Message, "Get PM Group Schedule", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Try
            ' An unknown group id closes the reader and connection before showing the message,
            ' which includes the query text.
            If Not Ds.HasRows Then
                Ds.Close()
                NewCon.Close()
                MsgBox("PM Group was not found" & ControlChars.CrLf & ControlChars.CrLf & StrSQL)
                Exit Sub
            End If
            Dim Rowview As DataRowView = bsWorkOrders.Current
            ' Only the first matching row is read; any further rows are ignored.
            Ds.Read()
            ' Six schedule fields are copied as read, including DBNull values, overwriting the
            ' work order's own schedule.
            Rowview("RecurranceInfo") = Ds("RecurranceInfo")
            Rowview("Startdate") = Ds("Startdate")
            Rowview("EndDate") = Ds("EndDate")
            Rowview("StartTime") = Ds("StartTime")
            Rowview("EndTime") = Ds("EndTime")
            Rowview("GenerateWhenDone") = Ds("GenerateWhenDone")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Get PM Group Schedule", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached after success or after a caught copy error, so the reader and connection are
        ' closed in both cases.
        Ds.Close()
        NewCon.Close()

    End Sub

    Private Sub btnGetSchedule_Click(sender As Object, e As EventArgs) Handles btnGetSchedule.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim RowView As DataRowView = bsWorkOrders.Current
        ' With no PM group assigned there is no schedule to fetch, so the button does nothing.
        If IsDBNull(RowView("PMGroupID")) Then Exit Sub

        Dim strMsg As String = "Do you want to retrieve the PM Group's schedule as assigned, over writing the current schedule?"

        If MessageBox.Show(strMsg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            PMScheduleToCurrent(RowView("PMGroupID"))
        End If

    End Sub
    Private Sub btnSelectAudit_Click(sender As Object, e As EventArgs) Handles btnSelectAudit.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim RecUid As Integer
        frmAuditGroups.LoadandConnect(True, MeReadOnly)
        frmAuditGroups.ShowDialog()
        If frmAuditGroups.DialogResult = DialogResult.OK Then
            RecUid = frmAuditGroups.Tag
            Dim RowView As DataRowView = bsWorkOrders.Current
            ' Only the audit group id and its display text are stored; the PMMember-style flag
            ' used for PM groups has no audit counterpart here.
            RowView("AuditGroupID") = frmAuditGroups.Tag
            txtAuditGroup.Text = frmAuditGroups.btnSelect.Tag
            txtAuditGroup.Tag = frmAuditGroups.Tag

        End If

        frmAuditGroups.Dispose()

    End Sub

    Private Sub btnClearAudit_Click(sender As Object, e As EventArgs) Handles btnClearAudit.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim RowView As DataRowView = bsWorkOrders.Current
        If IsDBNull(RowView("AuditGroupID")) Then Exit Sub

        Dim Result As DialogResult = MessageBox.Show("Do you want to clear the Audit assignment from the current work order?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If Result = DialogResult.Yes Then
            ' Clearing uses DBNull, while clearing safety instructions uses -1 instead.
            RowView("AuditGroupID") = DBNull.Value
            txtAuditGroup.Text = ""
            txtAuditGroup.Tag = DBNull.Value
        End If
    End Sub

    Private Sub btnPerformAudit_Click(sender As Object, e As EventArgs) Handles btnPerformAudit.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim RowView As DataRowView = bsWorkOrders.Current
        If IsDBNull(RowView("AuditGroupID")) Then Exit Sub

        ' The audit form is given the work order's UniqueID and its audit group id.
        frmAuditPerform.LoadandConnect(RowView("UniqueID"), RowView("AuditGroupID"))

        frmAuditPerform.ShowDialog()

        frmAuditPerform.Dispose()

    End Sub

    Private Sub btnClassification_Click_1(sender As Object, e As EventArgs) Handles btnClassification.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim ObjLookup As New smcWorkOrders.clsWorkOrders
        If ObjLookup.ShowQuick(WOData.WOConnect, smcWorkOrders.clsWorkOrders.QwkTypes.Classification, "Classifications", False, False) = Windows.Forms.DialogResult.OK Then cboClassification.Text = ObjLookup.qwkText
        ' The combo is refilled even when the lookup is cancelled, so it reflects any changes made
        ' inside the lookup dialog.
        FillWOQuickCombo(cboClassification, smcWorkOrders.clsWorkOrders.QwkTypes.Classification, True)
        ObjLookup = Nothing

    End Sub

    Private Sub btnAccount_Click_1(sender As Object, e As EventArgs) Handles btnAccount.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim ObjLookup As New smcWorkOrders.clsWorkOrders
        If ObjLookup.ShowQuick(WOData.WOConnect, smcWorkOrders.clsWorkOrders.QwkTypes.Account, "Accounts", False, False) = DialogResult.OK Then cboAccount.Text = ObjLookup.qwkText
        FillWOQuickCombo(cboAccount, smcWorkOrders.clsWorkOrders.QwkTypes.Account, True)
        ObjLookup = Nothing

    End Sub


    Private Sub btnProject_Click_1(sender As Object, e As EventArgs) Handles btnProject.Click
        If Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim ObjLookup As New smcWorkOrders.clsWorkOrders
        If ObjLookup.ShowQuick(WOData.WOConnect, smcWorkOrders.clsWorkOrders.QwkTypes.Project, "Projects", False, False) = DialogResult.OK Then cboProject.Text = ObjLookup.qwkText
        FillWOQuickCombo(cboProject, smcWorkOrders.clsWorkOrders.QwkTypes.Project, True)
        ObjLookup = Nothing

    End Sub

    Private Sub RibbonControl1_MinimizedChanged(sender As Object, e As EventArgs) Handles RibbonControl1.MinimizedChanged
        ' Example: minimized puts the tab control at top 80 with height 532 (bottom edge 612);
        ' expanded moves it to top 160 with height 460 (bottom edge 620).
        If RibbonControl1.Minimized Then
            TabControl.Top = 80
            TabControl.Height = 532
        Else
            TabControl.Top = 160
            TabControl.Height = 460
        End If

    End Sub


    Private Sub btnRequester_Click(sender As Object, e As EventArgs) Handles btnRequester.Click
        ' Uses the shared AssignEmployee routine with the Requester role.
        AssignEmployee(WorkFunctions.WOPerson.Requester)
    End Sub

    Private Sub btnMailRequester_Click(sender As Object, e As EventArgs) Handles btnMailRequester.Click
        If bsWorkOrders.Count < 1 Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        ' The address is trimmed and prefixed with "MailTo: ". The prefixed string is passed to
        ' ValidEmail, and LaunchApp is called only when ValidEmail returns True.
        Dim Recipiant As String = "MailTo: " & Trim(txtRequestMail.Text)

        If ValidEmail(Recipiant, True) Then
            LaunchApp(Recipiant)
        End If


    End Sub

End Class
