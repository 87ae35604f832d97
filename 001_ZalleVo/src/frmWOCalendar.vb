' Shows rows of the WorkOrders table as appointments in a DevExpress scheduler, and lets the user
' filter, open, add, print and export them. LoadAppointments is the one path by which data reaches
' the calendar. It clears the storage, runs either a default one-year query or a filter query
' passed in by the asset or mechanic handlers, and then sets the filter buttons from
' cal_ViewOption. Each appointment's Description holds the work order's UniqueID, which the click
' handlers read back to print or open that order. Handlers must set cal_ViewOption before calling
' LoadAppointments, because the button state is derived from it afterwards.
Imports DevExpress.XtraScheduler

Public Class frmWOCalendar
    ''' <summary>
    ''' These values are the choices for cal_ViewOption, which LoadAppointments reads to decide
    ''' which filter button to press and which caption to show.
    ''' </summary>
    Const cal_ViewAll As Short = 1
    Const cal_ViewMechanic As Short = 2
    Const cal_ViewAsset As Short = 3
    Dim cal_ViewOption As Short = cal_ViewAll
    ''' <summary>
    ''' Holds the id of the appointment picked by the last mouse click, or -1 when none is picked.
    ''' The print button is enabled only when this is not negative.
    ''' </summary>
    Dim WOid As Integer = -1


    Private Sub frmWOCalendar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        cal_ViewOption = cal_ViewAll
        Me.SchedulerControl1.Start = Now()
        ' Hands this form's scheduler to the date navigator that lives on frmScheduler.
        frmScheduler.DateNavigator1.SchedulerControl = Me.SchedulerControl1
        Call LoadAppointments()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' An empty or whitespace-only strSql selects the default date-window query. Any other value is
    ''' run exactly as given, so filter callers must supply a complete SELECT on WorkOrders with the
    ''' columns read below.
    ''' </summary>
    Private Sub LoadAppointments(Optional ByVal strSql As String = "")

        Me.SchedulerControl1.Storage.Appointments.Clear()

        Dim a As Appointment = Me.SchedulerControl1.Storage.CreateAppointment(AppointmentType.Normal)

        ' The default window spans 730 days, from 365 days before the current moment to 365 days
        ' after it.
        Dim startWkDate As Date = DateAdd(DateInterval.Day, -365, Now)
        Dim endWkDate As Date = DateAdd(DateInterval.Day, 365, Now)

        If Trim(strSql) = "" Then
            'Declare SQL statement that will return all work orders that start and end within a year of today
            strSql = "SELECT * FROM WorkOrders WHERE StartDate >= '" & startWkDate.ToString & _
                "' AND EndDate <= '" & endWkDate.ToString & "' ORDER BY StartDate"

        End If

        'Open SQL Connection
        Dim strConnect As String = WOData.WOConnect
        Dim myConnection As New OleDb.OleDbConnection(strConnect)
        Try
            ' If the connection cannot open, the error is shown and the calendar stays empty,
            ' because the appointments were already cleared above.
            myConnection.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Load Appointments", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        'Create the SQL command object
        Dim myCommand = New OleDb.OleDbCommand(strSql, myConnection)

        'Create a new reader object and assign it from the command
        Dim reader As OleDb.OleDbDataReader

        Dim s As String
        'Execute the command from database
        reader = myCommand.ExecuteReader()

        'Loop through each row and put the data from database into the scheduler using the column names as reference
        If reader.HasRows Then

            While reader.Read()

                'Validate record is not empty

                a = Me.SchedulerControl1.Storage.CreateAppointment(AppointmentType.Normal)

                ' Rows without a start date, end date or subject are skipped. Only these three
                ' columns are checked for null.
                If Not IsDBNull(reader("StartDate")) And Not IsDBNull(reader("EndDate")) And Not IsDBNull(reader("Subject")) Then
                    ' Builds a date literal from the short date of StartDate and the trimmed
                    ' StartTime text wrapped in # marks. The string is then converted implicitly
                    ' when it is assigned to a.Start. The end value is built the same way.
                    s = "#" & FormatDateTime(reader("StartDate"), DateFormat.ShortDate) & " " & Trim(reader("StartTime")) & "#"
                    a.Start = s

                    s = "#" & FormatDateTime(reader("EndDate"), DateFormat.ShortDate) & " " & Trim(reader("EndTime")) & "#"
                    a.End = s

                    a.Subject = reader("Subject")

                    ' The label is WOType plus one, capped at 10. For example, WOType 3 gives
                    ' label 4, and WOType 12 gives 13, which is clamped to 10.
                    Dim labID As Short = reader("WOType") + 1
                    If labID > 10 Then labID = 10
                    a.LabelId = labID

                    ' UniqueID is stored both as a custom field and as the Description. The mouse
                    ' handlers read the Description back as the work order id.
                    a.CustomFields("UniqueID") = reader("UniqueID").ToString

                    a.Description = reader("UniqueID").ToString

                    Me.SchedulerControl1.Storage.Appointments.Add(a)
                End If
            End While
        End If
        ' The reader is closed before the command and the connection are released.
        reader.Close()
        myCommand.Dispose()
        myConnection.Close()

        'Turn off all filter buttons
        Me.rbFilter_AllWorkOrders.Down = False
        Me.rbFilter_SingleAsset.Down = False
        Me.rbFilter_SingleMechanic.Down = False

        'Update filter selected
        If cal_ViewOption = cal_ViewAll Then
            ' The asset and mechanic handlers replace this caption after the method returns. The
            ' all-orders handler sets its caption before the call, so its text is overwritten by
            ' the one set here.
            Me.rbFilter_AllWorkOrders.Down = True
            Me.lblFilter.Caption = "Filter: View All"
        ElseIf cal_ViewOption = cal_ViewAsset Then
            Me.rbFilter_SingleAsset.Down = True

            Me.lblFilter.Caption = "Filter: Single Asset"
        ElseIf cal_ViewOption = cal_ViewMechanic Then
            Me.rbFilter_SingleMechanic.Down = True
            Me.lblFilter.Caption = "Filter: Single Mechanic"
        End If

    End Sub

    ''' <summary>
    ''' Opens the wizard on an existing work order and reloads only when it returns OK. The reload
    ''' uses the default one-year query, not any filter query that was active.
    ''' </summary>
    Private Sub ShowTask(ByVal TaskID As Integer)
        frmWOWizard.LoadandConnect(False, TaskID, False)
        frmWOWizard.ShowDialog()
        If frmWOWizard.DialogResult <> Windows.Forms.DialogResult.OK Then
        Else
            Call LoadAppointments()
        End If
        frmWOWizard.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the wizard in new-order mode with both the start and end fields set to the short date
    ''' of StartDate. Any result other than Cancel triggers a reload, and errors from that reload
    ''' are shown in a message rather than raised.
    ''' </summary>
    Private Sub AddTask(ByVal StartDate As Date)
        Dim cmpDate As Date = DateAdd(DateInterval.Day, setDaysInAdvance, Now)
        Dim taskid As Integer = -1
        With frmWOWizard
            .Activate()
            .LoadandConnect(True, taskid, False)
            .dateStart.Text = FormatDateTime(StartDate, DateFormat.ShortDate)
            .dateEnd.EditValue = FormatDateTime(StartDate, DateFormat.ShortDate)
            .ShowDialog()
        End With

        If frmWOWizard.DialogResult <> Windows.Forms.DialogResult.Cancel Then
            Try
                Call LoadAppointments()
            Catch ex As Exception
                Dim strEx As String = vbCrLf & vbCrLf & "Routine: frmWOCalendar.AddTask"
                MessageBox.Show(ex.Message & strEx, "Add Task Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        frmWOWizard.Dispose()
    End Sub

    Private Sub rbPrintPreview_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintPreview.ItemClick
        ' Preview needs the DevExpress printing library. Without it, a message is shown and
        ' nothing else happens.
        If Not SchedulerControl1.IsPrintingAvailable Then
            MessageBox.Show("The 'DevExpress.XtraPrinting.vX.Y.dll' is not found", "Error")

            Return
        End If

        SchedulerControl1.ShowPrintPreview()
    End Sub

    Private Sub rbPrintCalendar_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintCalendar.ItemClick

        ' The print options form has the same requirement as the preview above.
        If Not SchedulerControl1.IsPrintingAvailable Then
            MessageBox.Show("The 'DevExpress.XtraPrinting.vX.Y.dll' is not found", "Error")

            Return
        End If

        SchedulerControl1.ShowPrintOptionsForm()
    End Sub

    Private Sub rbCloseScheduler_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbCloseScheduler.ItemClick
        ' Closing does not close this form. It switches frmScheduler's nav bar back to its first
        ' group.
        frmScheduler.NavBarControl1.ActiveGroup = frmScheduler.NavBarControl1.Groups(0)

    End Sub

    Private Sub rbPrintWorkOrder_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintWorkOrder.ItemClick
        ' Printing needs a work order selected by a prior mouse click. The wait cursor covers the
        ' whole print call.
        If WOid < 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim wo As New smcPrintWO.printWO
        wo.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, WOid, smcPrintWO.printWO.pntAction.Print, "", False)
        wo = Nothing

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RibbonControl1_MinimizedChanged(sender As Object, e As System.EventArgs) Handles RibbonControl1.MinimizedChanged
        ' Both layouts keep the scheduler's bottom edge at 620 (53 + 567 and 145 + 475). Only the
        ' top moves, to follow the ribbon's height.
        If Me.RibbonControl1.Minimized Then
            Me.SchedulerControl1.Location = New Point(3, 53)
            Me.SchedulerControl1.Height = 567
        Else
            Me.SchedulerControl1.Location = New Point(3, 145)
            Me.SchedulerControl1.Height = 475
        End If

    End Sub

    Private Sub SchedulerControl1_ActiveViewChanged(sender As Object, e As System.EventArgs) Handles SchedulerControl1.ActiveViewChanged

    End Sub

    Private Sub SchedulerControl1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SchedulerControl1.MouseClick
        ' The id is reset on every click, so clicking empty space turns the print button off. The
        ' Description text is converted implicitly to Integer.
        WOid = -1
        If Me.SchedulerControl1.SelectedAppointments.Count > 0 Then
            Dim app As Appointment
            app = Me.SchedulerControl1.SelectedAppointments.Item(0)

            WOid = app.Description
        End If
        If WOid < 0 Then
            Me.rbPrintWorkOrder.Enabled = False
        Else
            Me.rbPrintWorkOrder.Enabled = True
        End If
    End Sub

    Private Sub SchedulerControl1_MouseDoubleClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SchedulerControl1.MouseDoubleClick
        Dim appointmentPoint As New Point(e.X, e.Y)
        Dim viewInfo As DevExpress.XtraScheduler.Drawing.SchedulerViewInfoBase = SchedulerControl1.ActiveView.ViewInfo

        Dim hitInfo As DevExpress.XtraScheduler.Drawing.SchedulerHitInfo = viewInfo.CalcHitInfo(appointmentPoint, True)

        ' Only a double-click on appointment content does anything. With an appointment selected,
        ' that work order is opened. Otherwise a new one is started at the beginning of the
        ' selected interval.
        If hitInfo.HitTest = DevExpress.XtraScheduler.Drawing.SchedulerHitTest.AppointmentContent Then
            If Me.SchedulerControl1.SelectedAppointments.Count > 0 Then
                Dim app As Appointment
                app = Me.SchedulerControl1.SelectedAppointments.Item(0)

                Dim TaskID As Integer = app.Description
                Call ShowTask(TaskID)
            Else
                Dim StartDate As Date = Me.SchedulerControl1.SelectedInterval.Start
                Call AddTask(StartDate)
            End If

        End If

    End Sub

    Private Sub rbFilter_AllWorkOrders_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilter_AllWorkOrders.ItemClick

        Me.lblFilter.Caption = "Current Filter: All Work Orders"
        ' The caption set above is replaced inside LoadAppointments by its own "View All" text.
        cal_ViewOption = cal_ViewAll
        Call LoadAppointments()

    End Sub

    Private Sub rbFilter_SingleAsset_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilter_SingleAsset.ItemClick

        Dim dlg As New smcLookups.clsLookups
        'Display list of asset numbers
        Dim iReply As Integer = dlg.ShowAssets(WOData.MainConnect, True, True, "")
        ' Only a reply of 1 applies the filter. The mechanic handler accepts any nonzero reply
        ' instead.
        If iReply = 1 Then
            Dim AssetID As Integer = dlg.recUID

            'Add filter parameter
            Dim strSQL As String = "SELECT * FROM WorkOrders WHERE AssetID = " & AssetID.ToString & " ORDER BY StartDate"
            cal_ViewOption = cal_ViewAsset

            'Re-Pull records
            Call LoadAppointments(strSQL)

            Me.lblFilter.Caption = "Current Filter (Single 'Primary' Asset): " & dlg.recDescription

        End If
        dlg = Nothing
    End Sub

    Private Sub rbFilter_SingleMechancic_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilter_SingleMechanic.ItemClick
        Dim dlg As New smcLookups.clsLookups
        'Display list of employees
        Dim iReply As Integer = dlg.ShowEmployees(WOData.MainConnect, True, True, "")
        If iReply <> 0 Then
            Dim UID As Integer = dlg.recUID

            'Add filter parameter
            Dim strSQL As String
            ' A mechanic matches if their id appears in any of the three assignment columns. This
            ' query also has no date window.
            strSQL = "SELECT * FROM WorkOrders WHERE Assign1 = " & UID.ToString & " OR Assign2 = " & UID.ToString
            strSQL = strSQL & " OR Assign3 = " & UID.ToString & " ORDER BY StartDate"
            cal_ViewOption = cal_ViewMechanic

            'Re-Pull records
            Call LoadAppointments(strSQL)

            Me.lblFilter.Caption = "Current Filter (Single Mechanic): " & dlg.recName
        End If

        dlg = Nothing
    End Sub

    Private Sub rbExport_PDF_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbExport_PDF.ItemClick
        Dim DefaultFileName = "Work Order Calendar.pdf"
        Dim DefaultFileType As String = "Adobe PDF|*.pdf"

        ' The dialog suggests a default file name and offers only PDF files.
        With SaveDialog
            .FileName = DefaultFileName
            .Filter = DefaultFileType
            .Title = "Export Schedule"
        End With
        If SaveDialog.ShowDialog = DialogResult.OK Then
            Try
                ' Exports what the scheduler control prints, then opens the file with its
                ' associated program. Any exception from either step is caught and shown.
                Dim component As New DevExpress.XtraPrinting.ComponentPrinter(Me.SchedulerControl1)
                component.Export(DevExpress.XtraPrinting.ExportTarget.Pdf, SaveDialog.FileName)

                Dim appProc As New System.Diagnostics.Process
                appProc.StartInfo.FileName = SaveDialog.FileName
                appProc.Start()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Export Schedule", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub rbAddWorkOrder_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbAddWorkOrder.ItemClick

        ' The new order's start and end fields default to today's date.
        Call AddTask(Now)

    End Sub
End Class
