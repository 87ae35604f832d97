Imports DevExpress
Imports DevExpress.XtraEditors
Imports System
Imports System.Windows
Imports Microsoft.VisualBasic
Imports System.Threading
Imports smcLookups
Imports smcModules
Imports smcSplashScreen

Module modSchedulerRights
    ''' <summary>
    ''' These flags stay False until GetZalleVoRights fills them from the user's security
    ''' record.
    ''' </summary>
    Public gblnAuditOnly As Boolean
    Public gblnReportCharts As Boolean
    Public gblnEmployeeReportCharts As Boolean
    Public gblnAuditRights As Boolean
    Public gblnLaborRights As Boolean
    Public gblnShowWaitForm As Boolean 'test for multithreading making dashboard load faster
    Public gblnShowSplashForm As Boolean 'test for multithreading

    Public gblnGeneratedBy As Boolean
    Public gblnIsSchedulerEditing As Boolean = False
    Public gblnShowWaitForm_MultiThreading As Boolean = False
    Public Rt_Edit, Rt_New, Rt_Delete, Rt_Print, Rt_Reports, Rt_Grid, Rt_Setup, Rt_Planner, Rt_Calendar, Rt_Budgets, Rt_Docs, Rt_Filter, Rt_Admin As Boolean

    Public Sub NotAllowed()
        MessageBox.Show("You do not have rights for this action." & vbCrLf & "     Please see your administrator for access.", "Not Allowed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Public Sub MainStartup()

        Dim areRights As Boolean

        If Application.LogOnUserName = "jsmith" Then
            Application.Exit()
            Exit Sub
        End If

        ' Spreadsheet components are registered before the rights check, so this runs even when
        ' access is then refused.
        InitializeSpreadsheet.RegisterComponent()
        InitializeSpreadsheet.RegisterDocuments()

        areRights = General.GetSchedulerRights

        ' Without rights the app exits before the skin is read or the window shown.
        If areRights = False Then
            GoTo Appexit
        Else
            ReadSkinIni()
            frmScheduler.Show()
        End If

        Exit Sub

Appexit:
        Application.Exit()

    End Sub
    Public Sub MultiThread()
        'Create a new thread with our start procedure (started below).
        Dim objThread As Thread = New Thread(AddressOf ShowStartProc1)
        Dim objThread2 As Thread = New Thread(AddressOf ShowStartProc2)

        'Set background to true, so the application can shut down even if the thread is active.
        objThread.IsBackground = True
        objThread2.IsBackground = True

        objThread.Start()

    End Sub

    Public Sub ShowStartProc1()
    End Sub
    Public Sub ShowStartProc2()
    End Sub
    Public Sub CloseSplash()

        'Removing splash screen.
        If My.Application.SplashScreen IsNot Nothing Then
            My.Application.SplashScreen.Close()
            My.Application.SplashScreen.Dispose()
        End If

    End Sub

    Function GetZalleVoRights() As Boolean

        Const cnPad As String = "Scheduler"

        Dim rsTemp As ADODB.Recordset
        Dim strSQL As String
        Dim strUserID As String

        strUserID = Application.LogOnUserName

        Try
            ' Single quotes are doubled so a name like O'Neil stays inside the literal as
            ' 'O''Neil'.
            strSQL = "USP_GET_USER_NAME '" & Replace(strUserID, "'", "''") & "'"
            rsTemp = General.GetDBRecordset(strSQL)

            With rsTemp

                ' An empty recordset, missing field or Null value throws here and falls to the
                ' Catch, which refuses access.
                gblnAuditOnly = .Fields("Chk33").Value
                gblnLaborRights = .Fields("Chk23").Value
                gblnReportCharts = .Fields("Chk37").Value
                gblnAuditRights = .Fields("Chk39").Value
                gblnEmployeeReportCharts = .Fields("Chk42").Value
                gblnGeneratedBy = .Fields("Chk28").Value
                Rt_Edit = .Fields("Rt_Edit").Value
                Rt_New = .Fields("Rt_New").Value
                Rt_Delete = .Fields("Rt_Delete").Value
                Rt_Print = .Fields("Rt_Print").Value
                Rt_Reports = .Fields("Rt_Reports").Value
                Rt_Grid = .Fields("Rt_Grid").Value
                Rt_Setup = .Fields("Rt_Setup").Value
                Rt_Planner = .Fields("Rt_Planner").Value
                Rt_Calendar = .Fields("Rt_Calendar").Value
                Rt_Budgets = .Fields("Rt_Budgets").Value
                Rt_Docs = .Fields("Rt_Docs").Value
                Rt_Filter = .Fields("Rt_Filter").Value
                Rt_Admin = .Fields("Rt_Admin").Value


            End With

            Return True

        Catch ex As Exception
            'In most cases, there is no security record for user or is different pad.
            MessageBox.Show("This user " & strUserID & " does not have access to the " & cnPad & " application." & vbCrLf & "     Please see your administrator for access.", _
                            cnPad, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached only after the access error has been shown.
        Return False

    End Function

End Module
