Imports ZalleVo

''' <summary>The scheduler started as its users start it: the application framework's Run.</summary>
Public Class StartTests

    <Fact>
    Public Sub Run_ChecksRightsGeneratesAndShowsTheSeededWorkOrders()
        ' Stays at -1 if the scheduler control never appears, and that value then shows in the
        ' last assertion's message.
        Dim shown As Integer = -1
        ' Closing any open scheduler first means the watcher meets the window Run creates as a new
        ' form, not one already in its known set.
        For Each running In Application.OpenForms.OfType(Of frmScheduler).ToList()
            running.Close()
        Next
        Using Watch(Function(f)
                        If Not TypeOf f Is frmScheduler Then Return False
                        ' Waits for the end of Load, which shows the scheduler control.
                        Dim poll As New Timer With {.Interval = 200, .Enabled = True}
                        AddHandler poll.Tick,
                            Sub()
                                ' Until Load has placed a ucScheduler in GroupControl1, the tick
                                ' returns and fires again 200 ms later.
                                Dim uc = CType(f, frmScheduler).GroupControl1.Controls.OfType(Of ucScheduler).FirstOrDefault()
                                If uc Is Nothing Then Return
                                poll.Stop()
                                shown = uc.bsWorkOrders.Count
                                ' Closing the main form ends Run's message loop, so the Run call
                                ' below returns.
                                f.Close()
                            End Sub
                        Return True
                    End Function)
            Call New ZalleVo.My.MyApplication().Run({})
        End Using
        ' Both the splash screen and the generation report must have shown; the failure message
        ' lists every caption that was seen.
        Assert.True(Seen.Contains("SplashScreen1") AndAlso Seen.Contains("Work Order Generation Report"), String.Join(vbLf, Seen))
        Assert.True(modSchedulerRights.Rt_Edit)
        ' More than 20 work orders must be bound once Load has finished.
        Assert.True(shown > 20, "work orders shown: " & shown)
    End Sub

End Class
