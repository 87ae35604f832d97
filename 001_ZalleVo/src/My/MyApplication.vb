Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Startup fires before the main form is created, so the rights check here decides whether
        ''' the scheduler window opens.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
            ZalleVo.modSchedulerRights.MainStartup()
        End Sub

    End Class

End Namespace
