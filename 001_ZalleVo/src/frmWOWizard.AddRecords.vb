' Drives the work-order wizard form: it loads the work order, asset and instruction tables,
' creates a new work order with default values, and attaches employees and assets to it.
' LoadandConnect is the entry point: it filters the three binding sources to one work ID, fills
' the data through LoadFormData, and then either opens the existing record or calls AddWorkOrder.
' TaskUID, IsAdd and AddingWO are shared form state, and the add and asset routines read and
' change them. Assets are written to the database as soon as they are added. AddAsset first
' requires the current work order to have a stored UniqueID of zero or more.
Partial Public Class frmWOWizard
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Form Functions"
    ''' <summary>
    ''' The size is fixed in code. Data is loaded here only if nothing is bound yet, so a form
    ''' already prepared by LoadandConnect is not refilled.
    ''' </summary>
    Private Sub frmWOWizard_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Width = 705
        Me.Height = 422

        If bsWorkOrders.Count < 1 Then
            LoadFormData()
        End If

    End Sub
    ''' <summary>
    ''' Filters are set before LoadFormData fills the tables, so each grid shows only rows for
    ''' WorkID once the data arrives. IsReadOnly applies only when opening an existing record.
    ''' </summary>
    Public Sub LoadandConnect(ByVal IsNew As Boolean, ByVal WorkID As Integer, Optional ByVal IsReadOnly As Boolean = False)
        'load the datasource and assign it
        TaskUID = WorkID
        bsWorkOrders.Filter = "UniqueID = " & WorkID.ToString
        bsWOAssets.Filter = "WorkID = " & WorkID.ToString
        bsWOInstructions.Filter = "WorkID = " & WorkID.ToString

        LoadFormData()

        'initiate our add or editing
        IsAdd = IsNew
        If IsNew = False Then
            bsWorkOrders.Filter = "UniqueID = " & WorkID.ToString
            If IsReadOnly = True Then SetReadOnly()
        Else
            'add a record
            AddingWO = True

            ' AddingWO is raised just before the call, and AddWorkOrder clears it on both success
            ' and failure. A False result means an exception was caught and already reported, so
            ' only a short notice follows.
            If AddWorkOrder() = False Then
                MessageBox.Show("There was problem adding the work order", "Add New", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                'wizard starts with NEW work order so we need to set focus on subject on load up.
                txtSubject.Focus()
                txtSubject.SelectAll()
            End If
        End If

    End Sub
    ''' <summary>
    ''' The three tables are refilled on every call, but the combo lists are built only once.
    ''' </summary>
    Private Sub LoadFormData()
        ' Load up the Datasets from the related SQL Database
        taWOInstructions.Fill(Me.SyraTia.WOInstructions)
        taWOAssets.Fill(Me.SyraTia.WOAssets)
        taWorkOrders.Fill(Me.SyraTia.WorkOrders)

        Dim i As Short
        'If we have not already loaded up recurrance info then load it up
        If cboFrequency.Properties.Items.Count > 1 Then
            Exit Sub

        Else
            'Fill Frequency into the combo box
            For i = 0 To 15
                cboFrequency.Properties.Items.Add(RecurFrequencies(i))
            Next i

            ' Task types are fetched only when the first entry is blank, which treats an empty
            ' first slot as not yet loaded.
            If Trim(TaskType(0)) = "" Then GetTaskTypes()

            For i = 0 To 11
                cboTaskType.Properties.Items.Add(TaskType(i))
            Next i

            cboTaskType.SelectedIndex = 0

            FillComboTimes(cboStartTime, 30)
            FillComboTimes(cboEndTime, 30)

            'Quickb Codes
            FillWOQuickCombo(cboLocation, 1200, True)
            FillWOQuickCombo(cboClassification, 1100, True)
            FillWOQuickCombo(cboAccount, 1400, True)
            ' The EndEdit buttons are hidden on both navigators.
            dataWOAssets.Buttons.EndEdit.Visible = False
            dataInstructions.Buttons.EndEdit.Visible = False
            btnPrevious.Enabled = False
            'See if we are adding a work order then set the controls stuff:
            If AddingWO Then

            End If

        End If

    End Sub

#End Region
#Region "Add Action Routine"
    ''' <summary>
    ''' BindingSource.AddNew appends a row and makes it Current, so crntWork is the new row and the
    ''' defaults go straight into it. The result is True only if every step runs without an
    ''' exception.
    ''' </summary>
    Private Function AddWorkOrder() As Boolean
        Dim Result As Boolean = False
        Dim currentworkuid As Integer = -1
        Dim crntWork As DataRowView
        Dim NewTaskID As String

        Try

            bsWorkOrders.AddNew()
            NewTaskID = modWorkFunctions.NewTaskID(False)
            crntWork = bsWorkOrders.Current

            ' Set some defaults
            With crntWork
                ' The task number comes from NewTaskID and is written before the other defaults.
                .Item("TaskID") = NewTaskID
                .Item("DateCreated") = Date.Now
                .Item("Subject") = "New Work Order"
                .Item("GenerateWhenDone") = False
                .Item("Generated") = False
                .Item("AutoEmailAllow") = False
                .Item("AutoEmailSent") = False
                .Item("PMMember") = False
                .Item("Status") = 0
                .Item("WOType") = 0
                .Item("RecurranceInfo") = "None"
                .Item("RecurXX") = 0
                .Item("StartDate") = Now()
                ' The end date is the start plus one day, e.g. a start of 10 March 09:00 gives an
                ' end of 11 March 09:00.
                .Item("EndDate") = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 1, Now())
                .Item("RequesterSendMail") = False
                .Item("History") = False
                .Item("StartTime") = setStartTime
                .Item("EndTime") = setEndTime

                ' User captions are copied only when the setting is on and the caption is not
                ' blank, so blank settings leave those columns untouched.
                If setUseUser = True Then
                    If Trim(setUser1) <> "" Then
                        .Item("UserCap1") = setUser1
                    End If
                    If Trim(setUser2) <> "" Then
                        .Item("UserCap2") = setUser2
                    End If
                End If

            End With

            txtSafetyIns.Tag = ""
            txtSafetyIns.Text = ""

            ' Set Task Type Fields to Default 
            TaskTypeOptions(0)
            AddingWO = False

            ' Refresh the Instruction and Asset Grids with no Work ID to clear
            bsWOInstructions.Filter = "UniqueID = " & "'" & currentworkuid.ToString & "'"

            If crntWork("UniqueID") <> currentworkuid Then
                bsWorkOrders.Position = bsWorkOrders.Find("UniqueID", currentworkuid.ToString)
            End If

            If currentworkuid > -1 Then
                bsWOAssets.Filter = "WorkID = " & "'" & currentworkuid.ToString & "'"
                bsWOInstructions.Sort = "Title"
            End If

            ' TaskUID takes the value of currentworkuid, which is -1 here.
            TaskUID = currentworkuid
            Result = True

        Catch myerror As Exception
            ' AddingWO is cleared on failure as well, and the function returns False.
            AddingWO = False
            Dim errstring As String = "Add New Record Error" & vbCrLf & vbCrLf & myerror.Message
            errstring = "Adding New Work Order Error:" & vbCrLf
            errstring &= myerror.Message & vbCrLf & vbCrLf
            errstring = errstring & "Module: ucScheduler" & vbCrLf
            errstring = errstring & "Routine: NewWorkOrder"
            MessageBox.Show(errstring, "Execution Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddingWO = False
        End Try

        Return Result
    End Function
#End Region
#Region "Assign People"
    ''' <summary>
    ''' Index is shifted down by one before matching. Index 1 to 3 fill the three assignee boxes,
    ''' with the employee UID kept in Tag and the name in Text. Index 7 fills the requester name,
    ''' phone and email.
    ''' </summary>
    Private Sub AssignEmployee(ByVal Index As Short)
        Dim myQuery As New smcWorkOrders.clsWorkOrders
        Dim myResult As Short

        myResult = myQuery.ShowEmployees(connMain, connWork, False, False, "")

        ' Only a lookup result of 1 changes any field. Any other result leaves the boxes as they
        ' were.
        If myResult = 1 Then
            Select Case Index - 1
                Case 0
                    txtAssign1.Tag = myQuery.recUID
                    txtAssign1.Text = myQuery.recName

                Case 1
                    txtAssign2.Tag = myQuery.recUID
                    txtAssign2.Text = myQuery.recName
                Case 2
                    txtAssign3.Tag = myQuery.recUID
                    txtAssign3.Text = myQuery.recName
                Case 6
                    txtRequesterName.Text = myQuery.recName
                    txtRequesterPhone.Text = myQuery.recPhone
                    txtRequestMail.Text = myQuery.recEmail
            End Select
        End If

        myQuery = Nothing

    End Sub
#End Region
#Region "Assets"
    ''' <summary>
    ''' Adds one asset row to the current work order and saves it at once, so the work order itself
    ''' must already have a stored UniqueID.
    ''' </summary>
    Private Sub AddAsset()
        Dim newAssetUID As Integer
        Dim newAssetDescr As String
        Dim myresult As System.Windows.Forms.DialogResult
        Dim crntWork As DataRowView = bsWorkOrders.Current
        Dim crntWO As DataRowView

        ' A null or negative UniqueID is treated as unsaved. Yes saves the record and carries on.
        ' No or Cancel abandons the whole add.
        If IsDBNull(crntWork("UniqueID")) OrElse crntWork("UniqueID") < 0 Then
            myresult = MessageBox.Show("The current work order must be saved to add assets. Save the work order now?", "Add Equipment", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)

            If myresult = Windows.Forms.DialogResult.Yes Then
                SaveChanges()
            Else
                Exit Sub
            End If
        End If

        Dim myAsset As New smcLookups.clsLookups

        ' A lookup result of 2 is treated as a cancelled selection.
        myresult = myAsset.ShowAssets(WOData.MainConnect, False, False, "")

        If myresult = 2 Then
            bsWOAssets.CancelEdit()
            myAsset = Nothing
            Exit Sub
        End If

        newAssetUID = myAsset.recUID
        newAssetDescr = myAsset.recDescription

        ' The current row is read again because SaveChanges may have replaced it, and myspeed then
        ' holds the UniqueID used as WorkID.
        crntWork = bsWorkOrders.Current
        Dim myspeed As Integer = crntWork("UniqueID")
        Dim myAssets As DataRowView = bsWOAssets.Current
        'Check to see if already exists. 
        If bsWOAssets.Count > 0 Then
            ' The duplicate test moves to the row found for AssetID and compares that row's
            ' AssetID, so an existing match aborts before any row is added.
            bsWOAssets.Position = bsWOAssets.Find("AssetID", newAssetUID)
            myAssets = bsWOAssets.Current

            If myAssets("AssetID") = newAssetUID Then
                MessageBox.Show("The selected Asset is already assigned to this work order. Action aborted.", "Add Equipment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If


        ' Any failure while creating or filling the row is reported, and the method exits before
        ' anything is saved.
        Try
            'add it to the databases
            bsWOAssets.AddNew()
            crntWO = bsWOAssets.Current

            With crntWO
                .Item("WorkID") = myspeed
                .Item("AssetID") = newAssetUID
                .Item("AssetName") = newAssetDescr
                .Item("AssetRef") = myAsset.recRef
                .Item("AssetType") = 1
            End With

        Catch myerror1 As Exception
            MessageBox.Show(myerror1.Message, "Add New Asset Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        'Fix up our Asset Database here.
        Dim myerror As String
        ' EndEdit commits the pending row to the table, and Update then writes it to the database.
        Try
            bsWOAssets.EndEdit()
            taWOAssets.Update(SyraTia.WOAssets)
        Catch myerror2 As Exception
            myerror = myerror2.Message

            ' InStr matches any message containing "currency", which includes the word
            ' "concurrency". In that case the table is reloaded into a copy of its schema and
            ' merged back with preserveChanges set to True, so local edits survive. The save is
            ' then tried once more.
            If InStr(myerror, "currency") > 0 Then
                Try
                    'Troubleshoot problem and fix
                    Dim freshAssets As DataTable = Me.SyraTia.WOAssets.Clone()
                    taWOAssets.Fill(freshAssets)
                    Me.SyraTia.WOAssets.Merge(freshAssets, True)
                    bsWOAssets.EndEdit()
                    taWOAssets.Update(SyraTia.WOAssets)

                Catch myerror3 As Exception
                    MessageBox.Show(myerror2.Message, "Merge Assets", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ElseIf InStr(myerror, "Delete") < 1 Then
                ' Messages containing "Delete" are not shown. Any other error is reported.
                MessageBox.Show(myerror2.Message, "Save Asset Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        ' When the grid holds fewer than two rows, the new asset is the only one and becomes the
        ' primary asset.
        If bsWOAssets.Count < 2 Then
            SetPrimaryAsset(newAssetUID, newAssetDescr, 1)
        End If

        ' The filter is applied again for this work order so the grid shows only its assets after
        ' the save.
        bsWOAssets.Filter = "WorkID = " & myspeed.ToString
        gridAssets.Refresh()

        myAsset = Nothing

    End Sub
    ''' <summary>
    ''' Works like AddAsset, but without checking that the work order is saved. It uses TaskUID as
    ''' the WorkID, and a single handler covers the add, the save and the primary-asset step.
    ''' </summary>
    Private Sub AddAsset2()
        Dim newAssetUID As Integer
        Dim newAssetDescr As String

        Dim myQuery As New smcLookups.clsLookups
        Dim myResult As Short

        myResult = myQuery.ShowAssets(WOData.MainConnect, False, False, "")

        If myResult = 2 Then
            bsWOAssets.CancelEdit()
            myQuery = Nothing
            Exit Sub
        End If

        newAssetUID = myQuery.recUID
        newAssetDescr = myQuery.recDescription

        Dim myAssets As DataRowView = bsWOAssets.Current
        'Check to see if already exists. 
        If bsWOAssets.Count > 0 Then
            bsWOAssets.Position = bsWOAssets.Find("AssetID", newAssetUID)
            myAssets = bsWOAssets.Current

            If myAssets("AssetID") = newAssetUID Then
                MessageBox.Show("The selected Asset is already assigned to this work order. Action aborted.", "Add Equipment", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If


        Try
            'add it to the databases
            bsWOAssets.AddNew()
            myAssets = bsWOAssets.Current
            ' WorkID comes from TaskUID rather than the current work-order row.
            myAssets("WorkID") = TaskUID
            myAssets("AssetID") = newAssetUID
            myAssets("AssetName") = newAssetDescr
            myAssets("AssetRef") = myQuery.recRef
            myAssets("AssetType") = 1

            ' Any failure in the save or in SetPrimaryAsset is reported by the same message box,
            ' with no concurrency retry.
            bsWOAssets.EndEdit()
            taWOAssets.Update(SyraTia.WOAssets)
            If bsWOAssets.Count < 2 Then
                SetPrimaryAsset(newAssetUID, newAssetDescr, 1)
            End If

        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Add New Asset Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        myQuery = Nothing

    End Sub
#End Region

End Class
