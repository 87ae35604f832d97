' Drives the editing side of the work-order wizard. It works on the current row of bsWorkOrders
' and on the bsWOAssets and bsWOInstructions child lists, which are filtered by TaskUID. When the
' position changes, the unbound controls are refilled from the row, and the task type picks which
' instructions panel is shown. The work order must be saved before instructions can be attached:
' SaveChanges reloads the table, sets TaskUID and clears IsAdd. Accept therefore saves the work
' order first, then its assets and instructions. Cancel on a new, already-saved order deletes
' those child records again.
Imports ZalleVo.clsWorkOrders
Imports ZalleVo.clsWorkOrders.WOFields
Imports ZalleVo.modEditControl
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports Stubs.OleDb
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraBars
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraTab
Imports System.Math
Partial Public Class frmWOWizard
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Methods"
    ''' <summary>
    ''' Writes an asset into the current work-order row in memory only. It is stored later when
    ''' SaveChanges ends the edit and updates the table. When the row has no AssetID yet, the asset
    ''' is written without any prompt. When the ID matches, nothing changes. When the user answers
    ''' No to replacing it, nothing changes either. AssetType defaults to 1 when the caller omits
    ''' it.
    ''' </summary>
    Private Sub SetPrimaryAsset(ByVal AssetID As Integer, ByVal AssetName As String, Optional ByVal AssetType As Short = 1)
        Dim xDRV As DataRowView = bsWorkOrders.Current
        If Not IsDBNull(xDRV("AssetID")) Then
            If xDRV("AssetID") = AssetID Then
                MessageBox.Show(Trim(AssetName) & " is already set as the primary asset.", "Set Primary Asset", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The replace prompt appears only when the stored name is non-blank, so a row with an
            ' ID but a blank name is overwritten silently.
            If Trim(xDRV("AssetName")) <> "" Then
                Dim xMsg As String = Trim(xDRV("AssetName")) & " is currently set as the primary asset. Do you want to replace it with " & Trim(AssetName) & "?"
                Dim rDR As System.Windows.Forms.DialogResult = MessageBox.Show(xMsg, "Set Primary Asset", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If rDR = Windows.Forms.DialogResult.No Then Exit Sub
            End If
        End If
        xDRV("AssetID") = AssetID
        xDRV("AssetName") = AssetName
        xDRV("AssetType") = AssetType
    End Sub

    ''' <summary>
    ''' Loads the single Instructions row for InstructID, puts the new text into it, and writes it
    ''' through an explicit UPDATE on a separate connection. It then accepts the row's changes and
    ''' runs the adapter update. The lookup is expected to return a row, because Rows(0) is read
    ''' before either Try block.
    ''' </summary>
    Private Sub UpdateInstructions(ByVal InstructID As Integer, ByVal NewInstructions As String)
        Me.Cursor = Cursors.WaitCursor
        Dim connectionstring As String = WOConnect()
        Dim selectqry As String = "SELECT InstructID,  Instructions FROM Instructions WHERE InstructID = @InstructID"
        Dim insertqry As String = "UPDATE Instructions " & _
         " SET InstructID = @InstructID_New, Instructions = @Instructions_New " & _
         "WHERE InstructID = @InstructID_Old"

        Dim dataadapter As New OleDbDataAdapter(selectqry, connectionstring)
        dataadapter.SelectCommand.Parameters.AddWithValue("InstructID", InstructID)

        Dim dataset As New DataTable("Instructions")
        dataadapter.Fill(dataset)

        Dim connection As New OleDbConnection(connectionstring)
        connection.Open()
        Dim command As New OleDbCommand(insertqry, connection)

        Dim datarow As DataRow = dataset.Rows(0)

        datarow("Instructions") = NewInstructions
        datarow("InstructID") = InstructID
        ' Parameters are added in the same order as the placeholders appear in the UPDATE text:
        ' new ID, new text, then old ID.
        command.Parameters.AddWithValue("@InstructID_New", datarow("InstructID"))
        command.Parameters.AddWithValue("@Instructions_New", datarow("Instructions"))
        ' The new and old IDs are both InstructID, so the key never changes and only the text is
        ' rewritten.
        command.Parameters.AddWithValue("@InstructID_Old", InstructID)

        ' If the direct UPDATE fails, the connection and cursor are restored and the method leaves
        ' before the adapter update is attempted.
        Try
            command.ExecuteNonQuery()
            datarow.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Update Instructions Error 1", MessageBoxButtons.OK, MessageBoxIcon.Error)
            connection.Close()
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' The Finally block closes the connection and resets the cursor whether or not the adapter
        ' update succeeds.
        Try
            dataadapter.Update(dataset)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Update Instructions Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region
#Region "Control Events"
    ''' <summary>
    ''' Removes the current instructions link only after a Yes, then saves at once through
    ''' SaveInstructions so the deletion reaches the database. The title is read before the prompt
    ''' so the user sees which item is going. A current row must exist, because its columns are read
    ''' outside the Try.
    ''' </summary>
    Private Sub RemoveInstructions()
        Dim xDRV As DataRowView = bsWOInstructions.Current
        Dim WorkInsID As Integer = xDRV("UniqueID")
        Dim WorkTask As String = xDRV("Title")
        Dim xMsg As String = "Do you really want to remove the selected instructions?" & vbCrLf & vbCrLf & WorkTask
        Try
            Dim xAns As Windows.Forms.DialogResult = MessageBox.Show(xMsg, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If xAns = Windows.Forms.DialogResult.Yes Then
                bsWOInstructions.RemoveCurrent()
                SaveInstructions()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Remove Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Attaches an instruction to the current work order. A null UniqueID leaves WorkID at -1,
    ''' which counts as unsaved. In that case, answering Yes only saves the order and returns, so
    ''' the user must start the add again. The picker must return 1 before InsUID and InsTitle are
    ''' used.
    ''' </summary>
    Private Sub AddPMInstructions()
        Dim xDRV As DataRowView = bsWorkOrders.Current
        Dim WorkID As Integer = -1

        If Not IsDBNull(xDRV("UniqueID")) Then WorkID = xDRV("UniqueID")
        If WorkID < 0 Then
            Dim rval As DialogResult
            rval = MessageBox.Show("The current work order must be saved to add instruction. Save the work order now?", "Add Instruction", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
            If rval = Windows.Forms.DialogResult.Yes Then SaveChanges()
            Exit Sub
        End If

        Dim insForm As New smcWorkOrders.clsWorkOrders

        If insForm.ShowInstructions(WOConnect(), smcWorkOrders.clsWorkOrders.InsTypes.Work_Order_Instructions, False, False) = 1 Then
            Dim nDRV As DataRowView = bsWOInstructions.Current
            Dim NewID As Integer = insForm.InsUID
            ' Find moves the list onto the row with the chosen InstructID, and the check then
            ' compares the current row's InstructID with NewID.
            If bsWOInstructions.Count > 0 Then
                bsWOInstructions.Position = bsWOInstructions.Find("InstructID", NewID)
                nDRV = bsWOInstructions.Current
                If nDRV("InstructID") = NewID Then
                    MessageBox.Show("The selected instructions have already been assigned to the current work order. Action Aborted.", "Insert Instructions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
            Try
                bsWOInstructions.AddNew()

                ' Count is read after AddNew, so it already includes the new row. For example,
                ' with 2 existing rows Count becomes 3 and Sequence is 4.
                Dim Seqno As Integer = bsWOInstructions.Count + 1

                nDRV = bsWOInstructions.Current
                nDRV("InstructID") = NewID
                nDRV("WorkID") = WorkID
                nDRV("Title") = insForm.InsTitle
                nDRV("Sequence") = Seqno

                ' EndEdit commits the new row into the table first. The adapter then writes the
                ' whole WOInstructions table, including any other pending changes.
                bsWOInstructions.EndEdit()
                taWOInstructions.Update(Me.SyraTia.WOInstructions)

                ' The filter is reapplied so the list keeps showing only this work order's
                ' instructions.
                bsWOInstructions.Filter = "WorkID = " & WorkID.ToString
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Add Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        insForm = Nothing
    End Sub

    ''' <summary>
    ''' An index above 4 shows the work-order instructions panel and disables recurrence. Index 0 to
    ''' 4 shows the PM panel and enables recurrence, which matches the WOType &lt; 5 test in
    ''' btnAccept_Click. Adding a panel to grpInstructions moves it from its old parent. The other
    ''' panel is undocked and parked at 1000,1000 so it is out of view.
    ''' </summary>
    Private Sub TaskTypeOptions(ByVal Index As Short)
        If Index > 4 Then
            grpInstructions.Controls.Add(pnlWOIns) 'this reparents the panel to move it to the other tab/panel
            pnlPMIns.Dock = DockStyle.None
            pnlPMIns.Location = New Point(1000, 1000) 'move it off screen

            pnlWOIns.Dock = DockStyle.Fill
            panelRecur.Enabled = False
        Else
            grpInstructions.Controls.Add(pnlPMIns)
            pnlWOIns.Dock = DockStyle.None
            pnlWOIns.Location = New Point(1000, 1000) 'move it off screen

            pnlPMIns.Dock = DockStyle.Fill
            panelRecur.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Copies the current row into controls that are filled by hand, and skips rows whose UniqueID
    ''' is still null. WOType is used directly as the combo index, so stored values must follow the
    ''' order of the combo's items. Employee and safety fields show looked-up names rather than the
    ''' stored IDs.
    ''' </summary>
    Private Sub bsWorkOrders_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsWorkOrders.PositionChanged
        If bsWorkOrders.Count < 1 Then Exit Sub
        Dim xDRV As DataRowView = bsWorkOrders.Current
        If IsDBNull(xDRV("UniqueID")) Then
            Exit Sub
        End If
        If Not IsDBNull(xDRV("WOType")) Then
            cboTaskType.SelectedIndex = xDRV("WOType")
        Else
            cboTaskType.SelectedIndex = 0
        End If

        If Not IsDBNull(xDRV("RecurranceInfo")) Then
            cboFrequency.Text = xDRV("RecurranceInfo")
        Else
            cboFrequency.Text = "None"
        End If

        txtSafetyIns.Text = ""

        If Not IsDBNull(xDRV("SafetyID")) Then
            txtSafetyIns.Text = modWorkFunctions.InstructionTitle(xDRV("SafetyID"))
        Else
            txtSafetyIns.Text = ""
        End If

        ' Uses the index just chosen from WOType, so the visible instructions panel follows the
        ' row's type.
        TaskTypeOptions(cboTaskType.SelectedIndex)

        'populate the controls for the employee info
        If Not IsDBNull(xDRV("Assign1")) Then
            txtAssign1.Text = modWorkFunctions.EmployeeName(xDRV("Assign1"))
        Else
            txtAssign1.Text = ""
        End If

        If Not IsDBNull(xDRV("Assign2")) Then
            txtAssign2.Text = modWorkFunctions.EmployeeName(xDRV("Assign2"))
        Else
            txtAssign2.Text = ""
        End If

        If Not IsDBNull(xDRV("Assign3")) Then
            txtAssign3.Text = modWorkFunctions.EmployeeName(xDRV("Assign3"))
        Else
            txtAssign3.Text = ""
        End If
        ' The child lists are filtered by TaskUID, not by this row's UniqueID. When TaskUID is
        ' negative, -22 is used instead, so only rows with WorkID -22 would show.
        Dim TaskFilt As Integer = -22
        If TaskUID > -1 Then TaskFilt = TaskUID
        bsWOAssets.Filter = "WorkID = " & TaskFilt.ToString
        bsWOInstructions.Sort = "Title"
        bsWOInstructions.Filter = "WorkID = " & TaskFilt.ToString

    End Sub

    ''' <summary>
    ''' Hides the save and edit buttons and the navigator edit buttons, then walks every tab page.
    ''' Only PanelControls placed directly on a page are searched, and only their direct children
    ''' are changed. Controls placed straight on a page, or nested deeper, keep their state.
    ''' </summary>
    Private Sub SetReadOnly()
        btnAccept.Visible = False
        btnEditComments.Visible = False
        btnEditPMIns.Visible = False
        txtInstructions.Properties.ReadOnly = True

        With dataInstructions
            .Buttons.EndEdit.Visible = False
            .Buttons.Remove.Visible = False
            .Buttons.Append.Visible = False
            .Buttons.CancelEdit.Visible = False
        End With

        With dataWOAssets
            .Buttons.EndEdit.Visible = False
            .Buttons.Remove.Visible = False
            .Buttons.Append.Visible = False
            .Buttons.CancelEdit.Visible = False
        End With
        calcXXCriteria.Properties.ReadOnly = True
        For Each TabPgs As Object In Me.TabControl.Controls
            If TypeOf TabPgs Is XtraTabPage Then
                Dim tb As XtraTabPage = TabPgs
                For Each ctrl As Control In tb.Controls
                    Dim ctrlPanel As Control = ctrl
                    If TypeOf ctrlPanel Is PanelControl Then
                        Dim myPanel As PanelControl = ctrlPanel
                        For Each sbtn As Control In myPanel.Controls
                            SetReadOnlyControls(sbtn)
                        Next
                    End If
                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Only four control types are handled. SimpleButtons are hidden rather than disabled, the
    ''' editors become read-only, and any other type is left as it is.
    ''' </summary>
    Private Sub SetReadOnlyControls(ByVal ctrl As Control)
        If TypeOf ctrl Is SimpleButton Then
            Dim sbtn As SimpleButton = ctrl
            sbtn.Visible = False
        ElseIf TypeOf ctrl Is TextBox Then
            Dim txt As TextBox = ctrl
            txt.ReadOnly = True
        ElseIf TypeOf ctrl Is ComboBoxEdit Then
            Dim txt As ComboBoxEdit = ctrl
            txt.Properties.ReadOnly = True
        ElseIf TypeOf ctrl Is DateEdit Then
            Dim txt As DateEdit = ctrl
            txt.Properties.ReadOnly = True
        End If
    End Sub

#End Region
    ''' <summary>
    ''' cboFrequency is filled by hand in PositionChanged, so its text is written back into the row
    ''' here. A new order whose WOType is below 5 gets Status 7. The order of saves matters:
    ''' SaveChanges stores the work order and sets TaskUID before the assets and instructions are
    ''' written.
    ''' </summary>
    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Dim xDRV As DataRowView = bsWorkOrders.Current
        xDRV("RecurranceInfo") = cboFrequency.Text
        If IsAdd AndAlso xDRV("WOType") < 5 Then xDRV("Status") = 7

        Try
            ' SaveChanges handles its own errors with On Error, so its failures show their own
            ' message and do not reach this Catch.
            SaveChanges()
            bsWOAssets.EndEdit()
            taWOAssets.Update(SyraTia.WOAssets)
            SaveInstructions()
            ' SaveInstructions shows its own error; instructions left unsaved keep the wizard open.
            If Me.SyraTia.WOInstructions.GetChanges() IsNot Nothing Then Exit Sub

            ' The saved key goes back to the caller through Tag. Hide, rather than Close, keeps
            ' the form alive so the caller can read it.
            Me.Tag = TaskUID

            Me.DialogResult = DialogResult.OK
            Me.Hide()
        Catch ex As Exception
            Dim xTitle As String = vbCrLf & vbCrLf & "Routine: frmWOWiard.btnAccept_Click"
            MessageBox.Show(ex.Message, "Accept Button Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Commits pending edits and writes WOInstructions. When the error text contains "currency"
    ''' (InStr here is a case-sensitive search), it retries once after the merge. Any other error is
    ''' only shown to the user.
    ''' </summary>
    Private Sub SaveInstructions()
        Try
            bsWOInstructions.EndEdit()
            taWOInstructions.Update(Me.SyraTia.WOInstructions)
        Catch ex As Exception
            Dim xMsg As String = ex.Message
            If InStr(xMsg, "currency") > 0 Then
                Try
                    Me.SyraTia.WOInstructions.Merge(Me.SyraTia.WOInstructions)
                    bsWOInstructions.EndEdit()
                    taWOInstructions.Update(Me.SyraTia.WOInstructions)
                Catch ex2 As Exception
                    MessageBox.Show(ex.Message, "Save Instructions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                MessageBox.Show(ex.Message, "Save Instructions", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' ContinueUpdateOnError lets rows that fail keep their errors without raising. The Fill then
    ''' reloads the table so a new row gets its database UniqueID. The TaskID is captured before the
    ''' reload so the filter can find the row again, which assumes TaskID matches a single row. On
    ''' an error, control jumps to ErrHandler, so TaskUID and IsAdd stay unchanged.
    ''' </summary>
    Private Sub SaveChanges()
        On Error GoTo ErrHandler
        Dim cTaskID As String = txtTaskID.Text
        taWorkOrders.Adapter.ContinueUpdateOnError = True
        bsWorkOrders.EndEdit()
        taWorkOrders.Update(Me.SyraTia.WorkOrders)
        taWorkOrders.Fill(Me.SyraTia.WorkOrders)
        bsWorkOrders.Filter = "TaskID = '" & cTaskID & "'"
        Dim xDRV As DataRowView = bsWorkOrders.Current
        If Not IsDBNull(xDRV("UniqueID")) Then TaskUID = xDRV("UniqueID")
        IsAdd = False

        Exit Sub
ErrHandler:
        Dim xTitle As String = vbCrLf & vbCrLf & "Rountine: frmWOWizard.SaveChanges"
        MessageBox.Show(Err.Description & xTitle, "Save Changes - Wizard", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Acts only for a new order that was already saved during the wizard, shown by TaskUID &gt;
    ''' -1. Child records are deleted in the database by WorkID. The counts checked are those of the
    ''' filtered lists. The work-order row itself is only removed from the binding source here.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If IsAdd Then
            If TaskUID > -1 Then
                If bsWOAssets.Count > 0 Then
                    oleDeleteRecs(WOConnect(), "WOAssets", "WorkID", TaskUID)
                End If
                If bsWOInstructions.Count > 0 Then
                    oleDeleteRecs(WOConnect(), "WOInstructions", "WorkID", TaskUID)
                End If
                modWorkFunctions.NewTaskID(True)
                bsWorkOrders.RemoveCurrent()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the last chosen index in Tag, apart from the text that btnAccept writes into the row.
    ''' </summary>
    Private Sub cboFrequency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFrequency.SelectedIndexChanged
        cboFrequency.Tag = cboFrequency.SelectedIndex
    End Sub

    ''' <summary>
    ''' If the start is later than the end, the end is pulled up to the start. DateValue compares
    ''' dates only, without their time, so a start on day 10 and an end on day 8 makes the end equal
    ''' to the full start value. With On Error Resume Next, values that fail to convert raise no
    ''' error.
    ''' </summary>
    Private Sub ValidateDates()
        On Error Resume Next
        If Not IsNothing(dateStart.EditValue) And Not IsNothing(dateEnd.EditValue) Then
            If DateValue(dateStart.EditValue) > DateValue(dateEnd.EditValue) Then dateEnd.EditValue = dateStart.EditValue
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the dropdown closes, so typed edits are not checked here.
    ''' </summary>
    Private Sub dateEnd_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles dateEnd.Closed
        ValidateDates()
    End Sub

    Private Sub dateStart_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles dateStart.Closed
        ValidateDates()
    End Sub

    ''' <summary>
    ''' Steps back one page and then sets the buttons. TabControl_SelectedPageChanged1 applies the
    ''' same rules whenever the page really changes.
    ''' </summary>
    Private Sub btnPrevious_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If TabControl.SelectedTabPageIndex > 0 Then TabControl.SelectedTabPageIndex = TabControl.SelectedTabPageIndex - 1
        If TabControl.SelectedTabPageIndex < 1 Then btnPrevious.Enabled = False
        If TabControl.SelectedTabPageIndex < TabControl.TabPages.Count - 1 Then btnNext.Enabled = True
    End Sub

    ''' <summary>
    ''' Steps forward, stopping at the last page, where Next is disabled.
    ''' </summary>
    Private Sub btnNext_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If TabControl.SelectedTabPageIndex < TabControl.TabPages.Count - 1 Then TabControl.SelectedTabPageIndex = TabControl.SelectedTabPageIndex + 1
        If TabControl.SelectedTabPageIndex > 0 Then btnPrevious.Enabled = True
        If TabControl.SelectedTabPageIndex >= TabControl.TabPages.Count - 1 Then btnNext.Enabled = False
    End Sub


    ''' <summary>
    ''' Passes the current RTF to the editor and replaces it only when the editor returns 1.
    ''' </summary>
    Private Sub btnEditComments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditComments.Click
        Me.Cursor = Cursors.WaitCursor
        Dim RepairForm As New smcWorkOrders.clsWorkOrders
        If RepairForm.ShowRepair(WOConnect(), txtInstructions.Text, "Repair Procedures Editor", False, "") = 1 Then
            txtInstructions.Text = RepairForm.RTFText
        End If
        RepairForm = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A blank Task ID is refused. Otherwise UniqueTaskID is given TaskUID along with the text, and
    ''' the result is only reported to the user, without blocking a save.
    ''' </summary>
    Private Sub btnCheckID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckID.Click
        Dim NewTask As String = Trim(txtTaskID.Text)
        If NewTask = "" Then
            MessageBox.Show("There is no 'Task ID' entered to test against. Action aborted.", "Check Task ID", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim UTask As Boolean = UniqueTaskID(NewTask, TaskUID)
        If UTask Then
            MessageBox.Show("The 'Task ID' is unique. No other matches were found.", "Check Task ID", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("WARNING: The 'Task ID' is NOT unique. One or more matches were found.", "WARNING", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub


    ''' <summary>
    ''' On a return of 1, the combo is refilled first so a newly added entry exists before the
    ''' returned text is selected. The classification and account buttons follow the same steps.
    ''' </summary>
    Private Sub btnLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocation.Click
        Dim QwkEditForm As New smcWorkOrders.clsWorkOrders
        If QwkEditForm.ShowQuick(WOConnect(), smcWorkOrders.clsWorkOrders.QwkTypes.Locations, "Locations", False, False) = 1 Then
            modWorkFunctions.FillWOQuickCombo(cboLocation, smcWorkOrders.clsWorkOrders.QwkTypes.Locations, True)
            cboLocation.Text = QwkEditForm.qwkText
        End If
        QwkEditForm = Nothing
    End Sub

    ''' <summary>
    ''' Each assign button passes its slot number to AssignEmployee, and the requester button uses
    ''' 7.
    ''' </summary>
    Private Sub btnAssign1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssign1.Click
        Call AssignEmployee(1)
    End Sub

    Private Sub btnAssign2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssign2.Click
        Call AssignEmployee(2)
    End Sub

    Private Sub btnAssign3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssign3.Click
        Call AssignEmployee(3)
    End Sub

    Private Sub btnRequester_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRequester.Click
        Call AssignEmployee(7)
    End Sub

    Private Sub btnClassification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClassification.Click
        Dim QwkEditForm As New smcWorkOrders.clsWorkOrders
        If QwkEditForm.ShowQuick(WOConnect(), smcWorkOrders.clsWorkOrders.QwkTypes.Classifications, "Classifications", False, False) = 1 Then
            modWorkFunctions.FillWOQuickCombo(cboClassification, smcWorkOrders.clsWorkOrders.QwkTypes.Classifications, True)
            cboClassification.Text = QwkEditForm.qwkText
        End If
        QwkEditForm = Nothing
    End Sub

    Private Sub btnAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccount.Click
        Dim QwkEditForm As New smcWorkOrders.clsWorkOrders
        If QwkEditForm.ShowQuick(WOConnect(), smcWorkOrders.clsWorkOrders.QwkTypes.GLNumber, "Accounts", False, False) = 1 Then
            modWorkFunctions.FillWOQuickCombo(cboAccount, smcWorkOrders.clsWorkOrders.QwkTypes.GLNumber, True)
            cboAccount.Text = QwkEditForm.qwkText
        End If
        QwkEditForm = Nothing
    End Sub

    ''' <summary>
    ''' Keeps Previous and Next consistent for any page change, including a tab clicked directly. On
    ''' a single page both buttons end up disabled.
    ''' </summary>
    Private Sub TabControl_SelectedPageChanged1(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles TabControl.SelectedPageChanged
        If TabControl.SelectedTabPageIndex > 0 Then
            btnPrevious.Enabled = True
        Else
            btnPrevious.Enabled = False

        End If
        If TabControl.SelectedTabPageIndex < TabControl.TabPages.Count - 1 Then
            btnNext.Enabled = True

        Else
            btnNext.Enabled = False
        End If
    End Sub


End Class
