' The work-order printing that ZalleVo calls (smcPrintWO.printWO): hands each request on to PrintWO's modPrintWO.
Namespace Global.smcPrintWO

    Public Class printWO

        Public Enum pntAction
            Preview
            PreviewOnly
            Print
            PrintOnly
            PrintAll
            QuickPrint
            PDF
            Design
        End Enum

        ''' <summary>
        ''' Preview, PreviewOnly and Design show the work order in the preview window; Print, PrintOnly,
        ''' PrintAll and QuickPrint print it; PDF exports it to fileName. flag is not used.
        ''' Only modPrintWO.PrintWorkOrder loads the WOSettings names and options itself, so the export and the
        ''' two reports load them first.
        ''' </summary>
        Public Sub PrintWorkOrder(ByVal mainConn As String, ByVal workConn As String, ByVal taskID As Integer,
                                  ByVal action As pntAction, ByVal fileName As String, ByVal flag As Boolean)
            UseConnections(mainConn, workConn)
            Select Case action
                Case pntAction.PDF
                    Global.PrintWO.modWOSupport.GetTaskTypes()
                    Global.PrintWO.modPrintWO.ExportWorkOrder(taskID, fileName)
                Case pntAction.Print, pntAction.PrintOnly, pntAction.PrintAll, pntAction.QuickPrint
                    Global.PrintWO.modPrintWO.PrintWorkOrder(taskID, False, True)
                Case Else
                    Global.PrintWO.modPrintWO.PrintWorkOrder(taskID, True, False)
            End Select
        End Sub

        Public Sub rptWODetails(ByVal taskID As Integer, ByVal mainConn As String, ByVal workConn As String)
            UseConnections(mainConn, workConn)
            Global.PrintWO.modWOSupport.GetTaskTypes()
            Global.PrintWO.modPrintWO.rptWODetails(taskID)
        End Sub

        Public Sub rptWOEstimatedCosts(ByVal taskID As Integer)
            Global.PrintWO.modWOSupport.GetTaskTypes()
            Global.PrintWO.modPrintWO.rptWOEstimatedCosts(taskID)
        End Sub

        ''' <summary>
        ''' The caller's connection strings (the same databases) take the place of PrintWO's settings
        ''' for the rest of the process; empty ones leave the settings as they are.
        ''' </summary>
        Public Sub UseConnections(ByVal mainConn As String, ByVal workConn As String)
            If Trim(mainConn) <> "" Then Global.PrintWO.My.Settings.Item("MCMainConnectionString") = mainConn
            If Trim(workConn) <> "" Then Global.PrintWO.My.Settings.Item("MCWorkConnectionString") = workConn
        End Sub

    End Class

End Namespace
