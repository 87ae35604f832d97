' Fills a DevExpress scheduler with work orders read over OleDb and lets the user filter, open,
' add, print and export them. LoadAppointments is the single loading path: it clears the storage,
' runs either a default date-window query or one built by a filter handler, and turns each usable
' row into an appointment whose Description carries the row's UniqueID. Mouse handlers read that
' UniqueID back: a single click stores it in WO_ID for printing, and a double click opens the
' work-order wizard for it or for a new order. Filter handlers set cal_ViewOption before calling
' LoadAppointments, which then uses it to set the filter buttons and label.
Imports smcWorkOrders
Imports smcModules
Public Class ucWOCalendar

    Const cal_ViewAll As Short = 1
    Const cal_ViewMechanic As Short = 2
    Const cal_ViewAsset As Short = 3
    ''' <summary>
    ''' Filter used by the latest load; LoadAppointments reads it afterwards to choose which filter
    ''' button is pressed and which label text is shown.
    ''' </summary>
    Dim cal_ViewOption As Short = cal_ViewAll

    ''' <summary>
    ''' UniqueID of the appointment picked by the last single click, or -1 when none is selected;
    ''' the print-work-order button acts only when it is above -1.
    ''' </summary>
    Dim WO_ID As Integer = -1

    Private Sub ucWOCalendar_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        cal_ViewOption = cal_ViewAll

        Me.SchedulerControl1.Start = Now()

        ' Attaches the date navigator on frmScheduler to this scheduler before the first load.
        frmScheduler.DateNavigator1.SchedulerControl = SchedulerControl1
        LoadAppointments()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A blank strSql selects the default date window; any other text is run as the query, so it
    ''' must return the columns read below (StartDate, StartTime, EndDate, EndTime, Subject, TaskID,
    ''' WOType, UniqueID, PercentDone).
    ''' </summary>
    Private Sub LoadAppointments(Optional ByVal strSql As String = "")
        'Note:  Used to 'bind' with datamember on Scheduler.  Decided not to worry with it though

        SchedulerControl1.Storage.Appointments.Clear()
        Dim apt As DevExpress.XtraScheduler.Appointment = SchedulerControl1.Storage.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)


        'Default range: 150 days back and 90 days ahead
        Dim curIntDate As Date = DateAdd(DateInterval.Day, -150, Now())
        Dim curOutDate As Date = DateAdd(DateInterval.Day, 90, Now())

        ' Invariant culture with MM/dd/yy keeps month-first order in the #...# literals whatever
        ' the user's regional settings are.
        Dim StartDateF As String = curIntDate.ToString("MM/dd/yy", Globalization.CultureInfo.InvariantCulture)
        Dim EndDateF As String = curOutDate.ToString("MM/dd/yy", Globalization.CultureInfo.InvariantCulture)

        If Trim(strSql) = "" Then
            ' A row is returned only if it both starts and ends inside the window, so an order
            ' starting in range but ending past 90 days ahead is left out.
            strSql = "SELECT * FROM WorkOrders WHERE StartDate >= #" & StartDateF & "# AND EndDate <= #" & EndDateF & "# ORDER BY StartDate"
        End If


        Dim conStr As String = WOData.WOConnect
        Dim OleDbConn As New OleDb.OleDbConnection(conStr)
        ' If the connection fails, the error is shown and the method returns with the appointments
        ' already cleared, leaving the calendar empty.
        Try
            OleDbConn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Load Appointments", MessageBoxButtons.OK, MessageBoxIcon.Error)
            OleDbConn.Dispose()
            Return
        End Try
        Dim oleDbCmnd As New OleDb.OleDbCommand(strSql, OleDbConn)

        Dim rs As OleDb.OleDbDataReader = Nothing
        ' A query error closes the connection and is rethrown to the caller; AddTask catches it
        ' and shows a message.
        Try
            rs = oleDbCmnd.ExecuteReader
        Catch ex As Exception
            OleDbConn.Close()
            Throw
        End Try
        Dim txt As String = ""

        If rs.HasRows Then

            Do While rs.Read


                ' An exception on one row skips only that row, so the rest still load.
                Try


                    apt = SchedulerControl1.Storage.CreateAppointment(0)

                    'Load as many as you can (could be incomplete)!
                    If Not IsDBNull(rs("StartDate")) And Not IsDBNull(rs("EndDate")) And Not IsDBNull(rs("Subject")) Then

                        Dim xDate As String
                        ' Start is the date part of StartDate joined with the trimmed StartTime
                        ' text; a null StartTime or EndTime makes the conversion fail, and the row
                        ' is then dropped by the catch below.
                        xDate = "#" & FormatDateTime(rs("StartDate"), DateFormat.ShortDate) & " " & Trim(rs("StartTime")) & "#"
                        apt.Start = CDate(xDate)

                        xDate = "#" & FormatDateTime(rs("EndDate"), DateFormat.ShortDate) & " " & Trim(rs("EndTime")) & "#"
                        apt.End = CDate(xDate)

                        txt = ""
                        ' Subject reads as TaskID-Subject, e.g. TaskID 12 and Subject Pump give
                        ' "12-Pump"; with no TaskID only the subject shows.
                        If Not IsDBNull(rs("TaskID")) Then txt = Trim(rs("TaskID")) & "-"

                        If Not IsDBNull(rs("Subject")) Then txt &= Trim(rs("Subject"))
                        apt.Subject = txt

                        ' Label is WOType plus one, capped at 10: WOType 0 gives label 1, and
                        ' WOType 9 or higher all give label 10.
                        Dim WOType As Short = CShort(rs("WOType") + 1)
                        If WOType > 10 Then WOType = 10
                        apt.LabelId = WOType

                        apt.CustomFields.Item("UniqueID") = rs("UniqueID").ToString
                        ' Description holds the UniqueID as text; the click handlers convert it
                        ' with CInt to find the work order.
                        apt.Description = rs("UniqueID").ToString()

                        If Not IsDBNull(rs("PercentDone")) Then apt.PercentComplete = CInt(rs("PercentDone"))

                        SchedulerControl1.Storage.Appointments.Add(apt)


                    End If


                Catch ex As Exception
                End Try


            Loop
        End If
        rs.Close()
        OleDbConn.Close()

        ' All three filter buttons are released, then only the one matching cal_ViewOption is
        ' pressed; the label set here is overwritten by the asset and mechanic handlers after this
        ' call returns.
        rbFilter_AllWorkOrders.Down = False
        rbFilter_SingleAsset.Down = False
        rbFilter_SingleMechanic.Down = False

        If cal_ViewOption = cal_ViewAll Then
            rbFilter_AllWorkOrders.Down = True
            lblFilter.Caption = "Filter: View All"
        ElseIf cal_ViewOption = cal_ViewAsset Then
            rbFilter_SingleAsset.Down = True
            lblFilter.Caption = "Filter: Single Asset"
        ElseIf cal_ViewOption = cal_ViewMechanic Then
            rbFilter_SingleMechanic.Down = True
            lblFilter.Caption = "Filter: Single Mechanic"
        End If

    End Sub

    ''' <summary>
    ''' Needs the edit right; opens the wizard on the existing work order, reloads only when it
    ''' closes with OK, then disposes the form so the next use of frmWOWizard gets a fresh instance.
    ''' </summary>
    Private Sub ShowTask(ByVal TaskID As Integer)

        If Rt_Edit = False Then
            NotAllowed()
            Exit Sub
        End If

        frmWOWizard.LoadandConnect(False, TaskID, False)
        frmWOWizard.ShowDialog()

        If frmWOWizard.DialogResult = DialogResult.OK Then
            LoadAppointments()
        End If

        frmWOWizard.Dispose()

    End Sub


    ''' <summary>
    ''' Needs both the edit and the new right; the wizard is opened on a new record (-1 with True)
    ''' and its start and end are set to the day passed in.
    ''' </summary>
    Private Sub AddTask(ByVal StartDate As Date)

        If modSchedulerRights.Rt_Edit = False Then
            modSchedulerRights.NotAllowed()
            Exit Sub
        End If

        If modSchedulerRights.Rt_New = False Then
            modSchedulerRights.NotAllowed()
            Exit Sub
        End If

        Dim enddate As Date = DateAdd(DateInterval.Day, setDaysInAdvance, Now)

        Dim xWO_ID As Integer = -1

        With frmWOWizard
            .Activate()
            .LoadandConnect(True, xWO_ID, False)
            .dateStart.Text = FormatDateTime(StartDate, DateFormat.ShortDate)
            .dateEnd.EditValue = FormatDateTime(StartDate, DateFormat.ShortDate)
            ' Mono binds the date editors only when their page is shown, so the new row takes the day too.
            CType(.bsWorkOrders.Current, DataRowView)("StartDate") = StartDate.Date
            CType(.bsWorkOrders.Current, DataRowView)("EndDate") = StartDate.Date

            .ShowDialog()
        End With

        ' Reloads on any result other than Cancel, unlike ShowTask, which reloads only on OK.
        If frmWOWizard.DialogResult <> Windows.Forms.DialogResult.Cancel Then

            Try
                LoadAppointments()
            Catch ex As Exception
                'Move on...didn't work
                Dim errMsg As String
                ' Adds the routine name under the error text so the message shows where it came
                ' from.
                errMsg = vbCrLf & vbCrLf & "Routine: ucCalendar.AddTask"

                MessageBox.Show(ex.Message & errMsg, "Add Task Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        frmWOWizard.Dispose()

    End Sub


    ''' <summary>
    ''' Preview needs the print right and the scheduler's printing support; without either the
    ''' method stops with a message.
    ''' </summary>
    Private Sub rbPrintPreview_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintPreview.ItemClick

        If modSchedulerRights.Rt_Print = False Then
            modSchedulerRights.NotAllowed()
            Exit Sub
        End If

        If Not SchedulerControl1.IsPrintingAvailable Then
            MessageBox.Show("The 'DevExpress.XtraPrinting.vX.Y.dll' is not found", "Error")
            Return
        End If
        SchedulerControl1.ShowPrintPreview()

    End Sub

    Private Sub rbPrintCalendar_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintCalendar.ItemClick

        If modSchedulerRights.Rt_Print = False Then
            modSchedulerRights.NotAllowed()
            Exit Sub
        End If


        If Not SchedulerControl1.IsPrintingAvailable Then
            MessageBox.Show("The 'DevExpress.XtraPrinting.vX.Y.dll' is not found", "Error")
            Return
        End If
        ' Same checks as the preview, but opens the print options form.
        SchedulerControl1.ShowPrintOptionsForm()
    End Sub


    Private Sub rbCloseScheduler_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbCloseScheduler.ItemClick
        ' Switches the host form's navigation bar back to its first group.
        frmScheduler.NavBarControl1.ActiveGroup = frmScheduler.NavBarControl1.Groups(0)

    End Sub

    Private Sub rbPrintWorkOrder_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbPrintWorkOrder.ItemClick

        If modSchedulerRights.Rt_Print = False Then
            modSchedulerRights.NotAllowed()
            Exit Sub
        End If

        ' Prints only after a single click has set WO_ID, passing both connection strings and the
        ' UniqueID to the print object.
        If WO_ID > -1 Then
            Me.Cursor = Cursors.WaitCursor

            Dim workOrderObj As smcPrintWO.printWO = New smcPrintWO.printWO
            workOrderObj.PrintWorkOrder(WOData.MainConnect, WOData.WOConnect, WO_ID, smcPrintWO.printWO.pntAction.Print, "", False)
            workOrderObj = Nothing


            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub RibbonControl1_MinimizedChanged(sender As Object, e As System.EventArgs) Handles RibbonControl1.MinimizedChanged
        'Reposition scheduler based on whether the ribbon group is minimized or not
        If Me.RibbonControl1.Minimized Then
            ' Both layouts end at y = 620 (53 + 567 and 145 + 475), so the scheduler's bottom edge
            ' stays put while its top follows the ribbon.
            SchedulerControl1.Location = New System.Drawing.Point(3, 53)
            SchedulerControl1.Height = 567
        Else
            SchedulerControl1.Location = New System.Drawing.Point(3, 145)
            SchedulerControl1.Height = 475

        End If

    End Sub

    Private Sub SchedulerControl1_ActiveViewChanged(sender As Object, e As System.EventArgs) Handles SchedulerControl1.ActiveViewChanged

    End Sub

    Private Sub SchedulerControl1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SchedulerControl1.MouseClick
        'Keeps track of the current work order when a user clicks a WorkOrder


        WO_ID = -1

        If SchedulerControl1.SelectedAppointments.Count > 0 Then
            ' Only the first selected appointment is used when several are selected.
            Dim apt As DevExpress.XtraScheduler.Appointment = SchedulerControl1.SelectedAppointments.Item(0)
            WO_ID = CInt(apt.Description)
        End If

        'Check the button to print a WO as enabled/disabled
        If WO_ID > -1 Then
            rbPrintWorkOrder.Enabled = True

        Else
            rbPrintWorkOrder.Enabled = False
        End If


    End Sub

    Private Sub SchedulerControl1_MouseDoubleClick1(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SchedulerControl1.MouseDoubleClick

        ' Edit right is checked before any hit test, so without it double clicks never open the
        ' wizard.
        If modSchedulerRights.Rt_Edit = False Then
            modSchedulerRights.NotAllowed()
            Exit Sub
        End If

        Dim pt As New System.Drawing.Point(e.X, e.Y)
        Dim viewInfo As DevExpress.XtraScheduler.Drawing.SchedulerViewInfoBase = SchedulerControl1.ActiveView.ViewInfo
        Dim hi As DevExpress.XtraScheduler.Drawing.SchedulerHitInfo
        ' Hit info tells whether the double click landed on an appointment's content; clicks
        ' anywhere else do nothing.
        hi = viewInfo.CalcHitInfo(pt, True)

        If hi.HitTest = DevExpress.XtraScheduler.Drawing.SchedulerHitTest.AppointmentContent Then
            If SchedulerControl1.SelectedAppointments.Count > 0 Then
                Dim apt As DevExpress.XtraScheduler.Appointment = SchedulerControl1.SelectedAppointments.Item(0)
                ' This local WO_ID is separate from the field, so a double click does not change
                ' what the print button uses.
                Dim WO_ID As Integer = CInt(apt.Description)
                Me.ShowTask(WO_ID)
            Else
                ' Runs only when the hit was appointment content but no appointment is selected; a
                ' new order starts on the selected interval's start.
                Dim selectedDate As Date = SchedulerControl1.SelectedInterval.Start
                Me.AddTask(selectedDate)
            End If

        End If

    End Sub

    Private Sub rbFilter_AllWorkOrders_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilter_AllWorkOrders.ItemClick

        ' This caption is replaced by "Filter: View All" inside LoadAppointments, since
        ' cal_ViewOption is set to view-all just before that call.
        lblFilter.Caption = "Current Filter: All Work Orders"

        cal_ViewOption = cal_ViewAll
        LoadAppointments()

    End Sub

    Private Sub rbFilter_SingleAsset_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilter_SingleAsset.ItemClick
        Dim objLookup As smcLookups.clsLookups = New smcLookups.clsLookups


        ' A return of 1 means an asset was picked; the query then filters by AssetID with no date
        ' window, so all dates for that asset load.
        If (objLookup.ShowAssets(WOData.MainConnect, True, True, "")) = 1 Then
            Dim nUID As Integer
            nUID = objLookup.recUID
            Dim strSql As String
            strSql = "SELECT * FROM WorkOrders WHERE AssetID = " + nUID.ToString() + " ORDER BY StartDate"
            cal_ViewOption = cal_ViewAsset
            LoadAppointments(strSql)

            lblFilter.Caption = "Current Filter (Single 'Primary' Asset): " & objLookup.recDescription

        End If


        objLookup = Nothing
    End Sub

    Private Sub rbFilter_SingleMechancic_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbFilter_SingleMechanic.ItemClick

        Dim objLookup As smcLookups.clsLookups = New smcLookups.clsLookups

        If (objLookup.ShowEmployees(WOData.MainConnect, True, True, "")) = 1 Then
            Dim nUID As Integer
            nUID = objLookup.recUID
            Dim strSql As String
            ' Matches the employee in any of the three assignment columns, again with no date
            ' window.
            strSql = "SELECT * FROM WorkOrders WHERE Assign1 = " + nUID.ToString() + " OR Assign2 = " + nUID.ToString()
            strSql &= " OR Assign3 = " + nUID.ToString() + " ORDER BY StartDate"

            cal_ViewOption = cal_ViewMechanic
            LoadAppointments(strSql)

            lblFilter.Caption = "Current Filter (Single Mechanic): " & objLookup.recName

        End If


        objLookup = Nothing
    End Sub

    Private Sub rbExport_PDF_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbExport_PDF.ItemClick
        ' Specify the name of the pdf file.
        Dim sFile As String = "Work Order Calendar.pdf"

        ' Create a SaveFileDialog to select the pdf file name and location.
        Dim sFilter As String = "Adobe PDF|*.pdf"

        With SaveDialog
            SaveDialog.FileName = sFile
            SaveDialog.Filter = sFilter
            SaveDialog.Title = "Export Schedule"
        End With

        ' Exports the scheduler's printed layout to the chosen file, then opens it.
        If SaveDialog.ShowDialog() = DialogResult.OK Then
            Try
                ' Export the schedule to the pdf file.
                Dim printer As New DevExpress.XtraPrinting.ComponentPrinter(SchedulerControl1)
                printer.Export(DevExpress.XtraPrinting.ExportTarget.Pdf, SaveDialog.FileName)

                ' View the pdf.
                Dim process As New System.Diagnostics.Process()
                ' The exported file is opened with whatever program the system associates with
                ' .pdf files; an error while exporting or opening it is shown in a message.
                process.StartInfo.FileName = SaveDialog.FileName
                process.Start()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Export Schedule", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub rbAddWorkOrder_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbAddWorkOrder.ItemClick

        If modSchedulerRights.Rt_Edit = False Then
            modSchedulerRights.NotAllowed()
            Exit Sub
        End If

        ' The edit right is checked again in AddTask, which also requires the new right; the new
        ' order starts today.
        AddTask(Now)

    End Sub

End Class
