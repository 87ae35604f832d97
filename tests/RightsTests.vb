Imports ZalleVo

''' <summary>The rights check of the start-up, against the users' security records.</summary>
Public Class RightsTests

    <Fact>
    Public Sub GetSchedulerRights_LoadsTheFlagsOfASeededUser()
        ' Cleared first, so the True read below shows that GetSchedulerRights set the flag, not an
        ' earlier test.
        modSchedulerRights.Rt_Edit = False
        Using Watch()
            Assert.True(smcModules.General.GetSchedulerRights())
        End Using
        ' An empty Seen means no window opened for a user who has a record.
        Assert.Empty(Seen)
        Assert.True(modSchedulerRights.Rt_Edit)
        Assert.True(modSchedulerRights.Rt_Admin)
        Assert.False(modSchedulerRights.gblnAuditOnly)
    End Sub

    <Fact>
    Public Sub GetSchedulerRights_RefusesAUserWithoutARecord()
        Dim user = Environment.UserName
        ' Renaming the current user's row hides it without deleting it; the Finally restores the
        ' name even when the assertion fails.
        Scalar(MainConn, "UPDATE UserSecurity SET UserName = 'away' WHERE UserName = ?", user)
        Try
            Using Watch()
                Assert.False(smcModules.General.GetSchedulerRights())
            End Using
        Finally
            Scalar(MainConn, "UPDATE UserSecurity SET UserName = ? WHERE UserName = 'away'", user)
        End Try
        ' Checked after the name is restored; the refusal shows exactly one window, captioned
        ' Scheduler.
        Assert.Equal({"Scheduler"}, Seen)
    End Sub

End Class
