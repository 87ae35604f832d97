Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' The cached edit right. ApplyUserRights sets it for non-admins only, so an administrator
    ''' keeps the True it starts with.
    ''' </summary>
    Private AllowUpdate As Boolean = True

    ''' <summary>
    ''' The WorkOrders columns that Copy Work Order keeps in WOCopy, index for index. A null value
    ''' is kept as Nothing.
    ''' </summary>
    Private ReadOnly WOCopyFields() As String = {"Subject", "WOType", "Priority", "Location", "Classification", "Account",
        "Project", "RecurranceInfo", "RecurXX", "StartTime", "EndTime", "EstDownTime", "Comments1", "SafetyID",
        "Assign1", "Assign2", "Assign3", "ManagerID", "AssetID", "AssetName", "AssetType"}

    Private HasCopy As Boolean = False

#Region "Data"

    ''' <summary>
    ''' Re-reads the work order tables and the employee list, then returns to the work order that
    ''' was current before, when it is still there.
    ''' </summary>
    Private Sub RefreshData()
        Dim curID As Integer = Task_ID

        Me.Cursor = Cursors.WaitCursor
        FillDataTables()

        Try
            taEmployees1.Fill(MCMainDataSet.Tables("Employees1"))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Load Employees", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        If bsWorkOrders.Count > 0 And curID > 0 Then
            Dim pos As Integer = bsWorkOrders.Find("UniqueID", curID)
            If pos > -1 Then bsWorkOrders.Position = pos
        End If

        ShowCurrentRecord()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The record commands of the ribbon, the quick access toolbar and rbAddNew.
    ''' </summary>
    Private Sub dataActions(ByVal action As String)
        Select Case action
            Case "MoveFirst"
                bsWorkOrders.MoveFirst()
            Case "MovePrevious"
                bsWorkOrders.MovePrevious()
            Case "MoveNext"
                bsWorkOrders.MoveNext()
            Case "MoveLast"
                bsWorkOrders.MoveLast()

            Case "AddNew"
                If MeReadOnly Then Exit Sub
                If Not Rt_New Then NotAllowed() : Exit Sub
                NewWorkOrder()

            Case "Save"
                SaveAll()

            Case "Cancel"
                If bsWorkOrders.Count < 1 Then Exit Sub
                ' Every change since the last save or load is undone, the added rows included.
                bsWorkOrders.CancelEdit()
                SyraTia.WorkOrders.RejectChanges()
                ' The bound editors are re-read, or their old text would be written back by the next save.
                bsWorkOrders.ResetBindings(False)
                ShowCurrentRecord()

            Case "Delete"
                If bsWorkOrders.Count < 1 Or MeReadOnly Then Exit Sub
                If Not Rt_Delete Then NotAllowed() : Exit Sub

                Dim rView As DataRowView = bsWorkOrders.Current
                Dim msg As String = "Do you really want to delete the current work order and all of its assignments?" & vbNewLine & vbNewLine
                msg &= rView("TaskID").ToString & " - " & rView("Subject").ToString
                If MessageBox.Show(msg, "Delete Work Order", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub

                Dim dRow As DataRow = rView.Row
                Try
                    ' A row that was never saved has nothing in the database to delete.
                    If dRow.RowState = DataRowState.Added Then
                        bsWorkOrders.RemoveCurrent()
                    ElseIf WOData.DeleteWorkOrder(CInt(dRow("UniqueID"))) Then
                        ' The database row is gone, so the dataset row is dropped without a
                        ' pending delete for the next save.
                        dRow.Delete()
                        dRow.AcceptChanges()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Delete Work Order", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ShowCurrentRecord()
        End Select
        UpdateDataControl()
    End Sub

    ''' <summary>
    ''' Shows or hides the navigator's editing buttons.
    ''' </summary>
    Private Sub SetDataNavigator(ByVal nav As DataNavigator, ByVal allowEdit As Boolean)
        With nav.Buttons
            .Append.Visible = allowEdit
            .Remove.Visible = allowEdit
            .EndEdit.Visible = allowEdit
            .CancelEdit.Visible = allowEdit
        End With
    End Sub

    ''' <summary>
    ''' Mono's BindingSource.AddNew leaves Current on the row that was current before. The row being
    ''' added is made current here, as AddNew does on .NET, so the code that fills Current after
    ''' AddNew fills the new row and not its neighbour.
    ''' </summary>
    Private Sub NewRowCurrent(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles bsWorkOrders.ListChanged,
        bsWOAssets.ListChanged, bsWOAttach.ListChanged, bsWOInstructions.ListChanged, bsWOVendors.ListChanged
        modEditControl.NewRowCurrent(sender, e)
    End Sub

    Private Sub WatchNewKeys(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler SyraTia.WorkOrders.ColumnChanging, AddressOf NewWorkOrderKeyChanging
        AddHandler SyraTia.WorkOrders.ColumnChanged, AddressOf NewWorkOrderKeyChanged
    End Sub

    ''' <summary>
    ''' A new work order counts under a provisional key until its first save gives it the database's
    ''' key. Its child rows move to that key (and are saved with it), and so do Task_ID and the child
    ''' lists when it is the current work order.
    ''' </summary>
    Private Sub NewWorkOrderKeyChanging(sender As Object, e As DataColumnChangeEventArgs)
        If e.Column.ColumnName <> "UniqueID" OrElse e.Row.RowState <> DataRowState.Added OrElse IsDBNull(e.Row("UniqueID")) Then Exit Sub
        For Each link As String In {"WOAssets.WorkID", "Attachments.ParentID", "WOInstructions.WorkID", "WOVendors.WorkUID"}
            Dim part() As String = link.Split("."c)
            For Each child As DataRow In SyraTia.Tables(part(0)).Select(part(1) & " = " & e.Row("UniqueID").ToString)
                child(part(1)) = e.ProposedValue
            Next
        Next
    End Sub

    Private Sub NewWorkOrderKeyChanged(sender As Object, e As DataColumnChangeEventArgs)
        If e.Column.ColumnName <> "UniqueID" OrElse e.Row.RowState <> DataRowState.Added OrElse bsWorkOrders.Count < 1 Then Exit Sub
        If CType(bsWorkOrders.Current, DataRowView).Row IsNot e.Row Then Exit Sub
        ' Refiltering moves the attachment list, which must not start a new attachment here.
        Dim adding As Boolean = AddingRecord
        AddingRecord = False
        ShowCurrentRecord()
        AddingRecord = adding
    End Sub

#End Region

#Region "Filters"

    ''' <summary>
    ''' Applies a bsWorkOrders filter expression; "" shows every work order.
    ''' </summary>
    Private Sub FilterWorkOrders(ByVal strFilter As String)
        Try
            bsWorkOrders.Filter = strFilter
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & strFilter, "Filter Work Orders", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ShowCurrentRecord()
        UpdateDataControl()
    End Sub

    ''' <summary>
    ''' The default view: the open work orders that start within the generation window, in the order
    ''' they were loaded (a custom sort is removed, so a new work order is added last).
    ''' </summary>
    Public Sub DefaultFilter()
        Dim lastDate As Date = DateAdd(DateInterval.Day, setDaysInAdvance, Today)
        bsWorkOrders.RemoveSort()
        FilterWorkOrders("Status < " & WOStatusDone.ToString & " AND StartDate <= #" & lastDate.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
    End Sub

    Public Sub ShowRequestsOnly()
        FilterWorkOrders("Status = " & WOStatusRequest.ToString)
    End Sub

    ''' <summary>
    ''' Recurring types that have not regenerated and are not flagged 'Do Not Regenerate'.
    ''' </summary>
    Private Function RegenerateFilter() As String
        Return "WOType < 5 AND RecurranceInfo <> 'None' AND ISNULL(Generated, False) = False"
    End Function

    ''' <summary>
    ''' The subject of the current work order as a filter condition.
    ''' </summary>
    Private Function SameSubjectFilter() As String
        If bsWorkOrders.Count < 1 Then Return ""
        Dim rView As DataRowView = bsWorkOrders.Current
        Return "Subject = '" & Replace(rView("Subject").ToString, "'", "''") & "'"
    End Function

    Private Sub rbDefaultFilter_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbDefaultFilter.ItemClick
        DefaultFilter()
    End Sub

    Private Sub rbFilterRequests_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbFilterRequests.ItemClick
        ShowRequestsOnly()
    End Sub

    Private Sub rbShowAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbShowAll.ItemClick
        FilterWorkOrders("")
    End Sub

    Private Sub rbFilterPastDue_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbFilterPastDue.ItemClick
        FilterWorkOrders("EndDate < #" & Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# AND Status < " & WOStatusDone.ToString)
    End Sub

    Private Sub rbAllOpen_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbAllOpen.ItemClick
        FilterWorkOrders("Status < " & WOStatusDone.ToString)
    End Sub

    Private Sub rbFilterOnHold_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbFilterOnHold.ItemClick
        FilterWorkOrders("Status = " & WOStatusOnHold.ToString)
    End Sub

    Private Sub rbFilterNoRegenerated_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbFilterNoRegenerated.ItemClick
        FilterWorkOrders(RegenerateFilter())
    End Sub

    Private Sub rbSortSameAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbSortSameAll.ItemClick
        If bsWorkOrders.Count > 0 Then FilterWorkOrders(SameSubjectFilter())
    End Sub

    Private Sub rbSortSameOpenOnly_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbSortSameOpenOnly.ItemClick
        If bsWorkOrders.Count > 0 Then FilterWorkOrders(SameSubjectFilter() & " AND Status < " & WOStatusDone.ToString)
    End Sub

    Private Sub rbSortSameClosed_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbSortSameClosed.ItemClick
        If bsWorkOrders.Count > 0 Then FilterWorkOrders(SameSubjectFilter() & " AND Status > 8")
    End Sub

    Private Sub rnSortSameRegenerate_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rnSortSameRegenerate.ItemClick
        If bsWorkOrders.Count > 0 Then FilterWorkOrders(SameSubjectFilter() & " AND " & RegenerateFilter())
    End Sub

    Private Sub rbFilterMechanics_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbFilterMechanics.ItemClick
        Dim lookups As New smcLookups.clsLookups
        If lookups.ShowEmployees(WOData.MainConnect(), True, True, "") = 1 Then
            Dim id As String = lookups.recUID.ToString
            FilterWorkOrders("Assign1 = " & id & " OR Assign2 = " & id & " OR Assign3 = " & id)
        End If
        lookups = Nothing
    End Sub

    Private Sub rbFilterAssets_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbFilterAssets.ItemClick
        Dim lookups As New smcLookups.clsLookups
        If lookups.ShowAssets(WOData.MainConnect(), True, True, "") = 1 Then
            FilterWorkOrders("AssetID = " & lookups.recUID.ToString)
        End If
        lookups = Nothing
    End Sub

    Private Sub rbFilterClassifications_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbFilterClassifications.ItemClick
        FilterQuick(smcWorkOrders.clsWorkOrders.QwkTypes.Classification, "Classifications", "Classification")
    End Sub

    Private Sub rbFilterLocations_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbFilterLocations.ItemClick
        FilterQuick(smcWorkOrders.clsWorkOrders.QwkTypes.Location, "Locations", "Location")
    End Sub

    ''' <summary>
    ''' Filters on one quick-list column with the entry picked from that list.
    ''' </summary>
    Private Sub FilterQuick(ByVal qType As smcWorkOrders.clsWorkOrders.QwkTypes, ByVal title As String, ByVal column As String)
        Dim condition As String = QuickCondition(qType, title, column)
        If condition <> "" Then FilterWorkOrders(condition)
    End Sub

    ''' <summary>
    ''' "column = 'entry'" for the entry picked from one quick list, or "" when the pick is cancelled.
    ''' </summary>
    Private Function QuickCondition(ByVal qType As smcWorkOrders.clsWorkOrders.QwkTypes, ByVal title As String, ByVal column As String) As String
        Dim ObjLookup As New smcWorkOrders.clsWorkOrders
        If ObjLookup.ShowQuick(WOData.WOConnect, qType, title, False, False) <> DialogResult.OK Then Return ""
        Return column & " = '" & Replace(ObjLookup.qwkText, "'", "''") & "'"
    End Function

#End Region

#Region "Ribbon Records"

    Private Sub rbDBMoveFirst_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbDBMoveFirst.ItemClick
        dataActions("MoveFirst")
    End Sub

    Private Sub rbDBMovePrevious_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbDBMovePrevious.ItemClick
        dataActions("MovePrevious")
    End Sub

    Private Sub rbDBMoveNext_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbDBMoveNext.ItemClick
        dataActions("MoveNext")
    End Sub

    Private Sub rbDBMoveLast_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbDBMoveLast.ItemClick
        dataActions("MoveLast")
    End Sub

    Private Sub rbDBAddNew_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbDBAddNew.ItemClick
        dataActions("AddNew")
    End Sub

    Private Sub rbDBDeleteRecord_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbDBDeleteRecord.ItemClick
        dataActions("Delete")
    End Sub

    Private Sub rbDBPostChanges_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbDBPostChanges.ItemClick
        dataActions("Save")
    End Sub

    Private Sub rbDBCancelEdit_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbDBCancelEdit.ItemClick
        dataActions("Cancel")
    End Sub

    Private Sub rbRefresh_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbRefresh.ItemClick
        RefreshData()
    End Sub

    ''' <summary>
    ''' Copy Work Order keeps the WOCopyFields of the current work order.
    ''' </summary>
    Private Sub rbCopyWorkOrder_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbCopyWorkOrder.ItemClick
        If bsWorkOrders.Count < 1 Then Exit Sub
        Dim rView As DataRowView = bsWorkOrders.Current
        For i As Integer = 0 To WOCopyFields.Length - 1
            If IsDBNull(rView(WOCopyFields(i))) Then
                WOCopy(i) = Nothing
            Else
                WOCopy(i) = rView(WOCopyFields(i)).ToString
            End If
        Next
        HasCopy = True
        rbPasteWorkOrder.Enabled = True
    End Sub

    ''' <summary>
    ''' Paste Work Order writes the copied fields over the current work order.
    ''' </summary>
    Private Sub rbPasteWorkOrder_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbPasteWorkOrder.ItemClick
        If Not HasCopy Or Not CurRecord Or MeReadOnly Then Exit Sub
        If Not Rt_Edit Then NotAllowed() : Exit Sub

        Dim rView As DataRowView = bsWorkOrders.Current
        If MessageBox.Show("Do you want to paste the copied work order over the current one?" & vbNewLine & vbNewLine & rView("TaskID").ToString & " - " & rView("Subject").ToString,
                           "Paste Work Order", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        For i As Integer = 0 To WOCopyFields.Length - 1
            If WOCopy(i) Is Nothing Then
                rView(WOCopyFields(i)) = DBNull.Value
            Else
                rView(WOCopyFields(i)) = WOCopy(i)
            End If
        Next
        bsWorkOrders.EndEdit()
        ShowCurrentRecord()
    End Sub

#End Region

#Region "Work Generation"

    ''' <summary>
    ''' Shows the matching work orders in the Generated Work Orders dialog to preview and print
    ''' them.
    ''' </summary>
    Private Sub ShowGeneratedWO(ByVal woFilter As String)
        frmGeneratedWO.LoadandConnect(woFilter)
        frmGeneratedWO.ShowDialog()
        frmGeneratedWO.Dispose()
    End Sub

    Private Sub rbGenerateToday_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGenerateToday.ItemClick
        Dim tDate As String = Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
        ShowGeneratedWO("StartDate >= #" & tDate & "# AND StartDate < #" & Today.AddDays(1).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
    End Sub

    Private Sub rbGenerateDates_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGenerateDates.ItemClick
        frmDateRange.LoadandConnect(False, 0, "Generate by Dates")
        If frmDateRange.ShowDialog() = DialogResult.OK Then
            If frmDateRange.ckUseAllDates.Checked Then
                ShowGeneratedWO("")
            Else
                Dim endDay As Date = CDate(frmDateRange.dateEnd.EditValue).Date.AddDays(1)
                ShowGeneratedWO("StartDate >= #" & CDate(frmDateRange.dateStart.EditValue).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# AND StartDate < #" & endDay.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#")
            End If
        End If
        frmDateRange.Dispose()
    End Sub

    Private Sub rbGenerateClasses_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGenerateClasses.ItemClick
        GenerateByQuick(smcWorkOrders.clsWorkOrders.QwkTypes.Classification, "Classifications", "Classification")
    End Sub

    Private Sub rbGenerateLocation_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGenerateLocation.ItemClick
        GenerateByQuick(smcWorkOrders.clsWorkOrders.QwkTypes.Location, "Locations", "Location")
    End Sub

    Private Sub GenerateByQuick(ByVal qType As smcWorkOrders.clsWorkOrders.QwkTypes, ByVal title As String, ByVal column As String)
        Dim condition As String = QuickCondition(qType, title, column)
        If condition <> "" Then ShowGeneratedWO(condition)
    End Sub

#End Region

#Region "Go To"

    Private Sub rbGoToMechanics_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGoToMechanics.ItemClick
        frmScheduler.ShowControl(New ucEmployees, "Mechanics and Employees")
        frmScheduler.NavBarControl1.ActiveGroup = frmScheduler.barOptions
    End Sub

    Private Sub rbGoToInventory_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGoToInventory.ItemClick
        Dim cParts As New smcLookups.clsLookups
        cParts.ShowParts(WOData.MainConnect(), False, False, "")
        cParts = Nothing
    End Sub

    Private Sub rbGoToAssets_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGoToAssets.ItemClick
        Dim cAssets As New smcLookups.clsLookups
        cAssets.ShowAssets(WOData.MainConnect(), False, False, "")
        cAssets = Nothing
    End Sub

    Private Sub rbGoToWOPlanner_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGoToWOPlanner.ItemClick
        frmScheduler.NavBarControl1.ActiveGroup = frmScheduler.barPlanner
    End Sub

    Private Sub rbGoToWOCalendar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGoToWOCalendar.ItemClick
        frmScheduler.NavBarControl1.ActiveGroup = frmScheduler.barCalendar
    End Sub

    Private Sub rbGoToPMGroups_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGoToPMGroups.ItemClick
        frmPMGroups.LoadandConnect(False, MeReadOnly Or Not Rt_Edit)
        frmPMGroups.ShowDialog()
        frmPMGroups.Dispose()
    End Sub

    Private Sub rbGoToBudgets_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGoToBudgets.ItemClick
        frmScheduler.ShowControl(New ucBudgets, "Budget Work Sheet")
        frmScheduler.NavBarControl1.ActiveGroup = frmScheduler.barOptions
    End Sub

    Private Sub rbGoToDocs_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGoToDocs.ItemClick
        Dim cDocs As New smcDocs.clsDocs
        cDocs.ShowDocs(WOData.MainConnect(), smcDocs.clsDocs.mods.WOs, "", False, "", "")
        cDocs = Nothing
    End Sub

    Private Sub rbGoToMailComposer_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbGoToMailComposer.ItemClick
        Dim oMail As New smcMail.clsMail
        oMail.ShowComposer(WOData.MainConnect(), "", "", "", "")
        oMail = Nothing
    End Sub

#End Region

#Region "Print, Export and Mail"

    ''' <summary>
    ''' Writes the current work order as a PDF to a file the user chooses.
    ''' </summary>
    Public Sub ExportWorkOrder()
        If bsWorkOrders.Count < 1 Then Exit Sub
        If Not Rt_Print Then NotAllowed() : Exit Sub

        Dim rView As DataRowView = bsWorkOrders.Current
        With SaveDialog
            .Title = "Export Work Order"
            .Filter = "PDF Files (*.pdf)|*.pdf|All Files (*.*)|*.*"
            .FilterIndex = 1
            .DefaultExt = "pdf"
            .FileName = "Work Order " & Trim(rView("TaskID").ToString) & ".pdf"
        End With
        If SaveDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim rptWO As New smcPrintWO.printWO
        rptWO.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, CInt(rView("UniqueID")), smcPrintWO.printWO.pntAction.PDF, SaveDialog.FileName, True)
        rptWO = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the e-mail composer with the current work order attached as a PDF.
    ''' </summary>
    Private Sub rbMailWorkOrder_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rbMailWorkOrder.ItemClick
        If bsWorkOrders.Count < 1 Then Exit Sub
        Dim rView As DataRowView = bsWorkOrders.Current
        Dim strAttach As String = TempFolderPath() & "\WorkOrder.pdf"

        Me.Cursor = Cursors.WaitCursor
        Dim rptWO As New smcPrintWO.printWO
        rptWO.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, CInt(rView("UniqueID")), smcPrintWO.printWO.pntAction.PDF, strAttach, True)
        rptWO = Nothing
        Me.Cursor = Cursors.Default

        Dim oMail As New smcMail.clsMail
        oMail.ShowComposer(WOData.MainConnect(), "", "Work Order: " & rView("TaskID").ToString, rView("Subject").ToString, strAttach)
        oMail = Nothing
    End Sub

#End Region

#Region "Chart and Dates"

    ''' <summary>
    ''' Counts the work requests, the open, the late and the on-hold work orders for the chart of
    ''' the main window. Each work order counts once.
    ''' </summary>
    Private Sub DoChart()
        Dim tbl As DataTable = SyraTia.WorkOrders
        Dim active As String = "Status > 0 AND Status < 9 AND Status <> " & WOStatusOnHold.ToString
        Dim cReqs As Integer = tbl.Select("Status = " & WOStatusRequest.ToString).Length
        Dim cHold As Integer = tbl.Select("Status = " & WOStatusOnHold.ToString).Length
        Dim cLate As Integer = tbl.Select(active & " AND EndDate < #" & Today.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#").Length
        Dim cOpen As Integer = tbl.Select(active).Length - cLate

        frmScheduler.CreateChart(cReqs, cOpen, cLate, cHold)
    End Sub

    ''' <summary>
    ''' An end date before the start date is moved to the start date. Only a date the user
    ''' changes is checked, not one a record change brings in: that date is the row's own (the user's is
    ''' not written to the row while the editor has the focus), whatever has the focus.
    ''' </summary>
    Private Sub ValidateDates(ByVal editor As DateEdit, ByVal field As String)
        If Not CurRecord Or Not editor.Focused Then Exit Sub
        If IsDate(dateStart.EditValue) And IsDate(dateEnd.EditValue) Then
            Dim own As Object = CType(bsWorkOrders.Current, DataRowView)(field)
            If IsDate(own) AndAlso CDate(own).Date = CDate(editor.EditValue).Date Then Exit Sub
            If CDate(dateStart.EditValue).Date > CDate(dateEnd.EditValue).Date Then dateEnd.EditValue = dateStart.EditValue
        End If
    End Sub

    Private Sub dateStart_EditValueChanged(sender As Object, e As EventArgs) Handles dateStart.EditValueChanged
        ValidateDates(dateStart, "StartDate")
    End Sub

    Private Sub dateEnd_EditValueChanged(sender As Object, e As EventArgs) Handles dateEnd.EditValueChanged
        ValidateDates(dateEnd, "EndDate")
    End Sub

#End Region

End Class
