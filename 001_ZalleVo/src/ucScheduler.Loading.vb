' Prepares the scheduler when it loads by filling its combos, loading and refreshing data,
' restoring the saved grid layout, and then applying the default filter, chart and user rights.
' Errors do not stop this sequence, and only the last one is reported at the end. The timer starts
' and FormIsLoading is cleared only after all setup is done.
#Region " Imports "
Imports MainModule.modGlobalConst
Imports MainModule.modGeneralFunctions
Imports MainModule.modWorkFunctions
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraScheduler

#End Region

Partial Public Class ucScheduler
    Inherits DevExpress.XtraEditors.XtraUserControl


    Private Sub ucScheduler_Load1(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This runs before On Error Resume Next, so a failure here leaves the handler instead of
        ' being collected.
        WOData.AutoReset(connWork, "WorkOrders", "UniqueID")

        ' From here on, each failing statement is skipped, and Err keeps the latest error for the
        ' check at the end.
        On Error Resume Next

        Cursor = Cursors.WaitCursor
        GridFile = AppPath() & "\PMMainGrid.xml"
        Dim p As Short

        'Load Recurrence types
        For p = 0 To 15
            cboFrequency.Properties.Items.Add(RecurFrequencies(p))
        Next
        cboFrequency.SelectedIndex = 0

        FillDataTables()

        RefreshData()

        FillWOQuickCombo(cboLocation, QuickCodeTypes.Location, False)
        FillWOQuickCombo(cboAccount, QuickCodeTypes.Account, True)
        FillWOQuickCombo(cboClassification, QuickCodeTypes.Classification, True)
        FillWOQuickCombo(cboProject, QuickCodeTypes.Project, True)


        For p = 0 To 59
            cboEstTimeMinutes.Properties.Items.Add(p.ToString)
            cboActMinutes.Properties.Items.Add(p.ToString)
        Next

        For p = 0 To 11
            cboStatus.Properties.Items.Add(WOStatus(p))
        Next

        ' A missing setting defaults to "RELOAD", so the layout is restored on first run, and the
        ' next line writes RELOAD back.
        If GetSetting("Maintenance Coordinator", "Scheduler", "MainGrid", "RELOAD") = "RELOAD" Then gridLookup.MainView.RestoreLayoutFromRegistry(regKey)
        SaveSetting("Maintenance Coordinator", "Scheduler", "MainGrid", "RELOAD")

        FillTaskTypes()
        FillComboTimes(cboStartTime, 30)
        FillComboTimes(cboEndTime, 30)

        DefaultFilter()

        DoChart()
        ApplyUserRights()

        RibbonControl1.SelectedPage = rpHome

        Cursor = Cursors.Default

        Timer1.Enabled = True
        FormIsLoading = False

        ShowCurrentRecord()

        Cursor = Cursors.Default

        If Err.Number > 0 Then MessageBox.Show(Err.Description, "Scheduler Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub FillTaskTypes()
        Try
            GetTaskTypes()
            cboTaskType.Properties.Items.Clear()
            gridcboTaskTypes.Items.Clear()

            ' There are twelve task types, indices 0 to 11. Clearing first stops repeated calls
            ' from adding duplicates, and inserting at p keeps both lists in the same order.
            For p As Short = 0 To 11
                cboTaskType.Properties.Items.Add(TaskType(p))
                gridcboTaskTypes.Items.Insert(p, TaskType(p).ToString)
            Next
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Fill Task Types", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
