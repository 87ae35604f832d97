Imports ZalleVo

''' <summary>The work database read and written through the first commit's data code.</summary>
Public Class DataTests
    Implements IDisposable

    ''' <summary>
    ''' Tests the program's data routines against the work database. Each Fact calls a routine from
    ''' modWorkFunctions, modWOGenerate or WOData, then checks the stored rows through Scalar, whose
    ''' ? placeholders are bound by position. xUnit builds a new instance for each test, so GetMCSet
    ''' runs before every test and Dispose after it, while the Watch handle in Messages stays open
    ''' throughout.
    ''' </summary>
    Private ReadOnly Messages As IDisposable = Watch()

    Public Sub New()
        MainModule.GetMCSet()
    End Sub

    ''' <summary>
    ''' The Watch handle is released before Seen is checked, and a test that leaves anything in Seen
    ''' fails here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Messages.Dispose()
        Assert.Empty(Seen)
    End Sub

    <Fact>
    Public Sub GetTaskTypes_ReadsTheSettingsRow()
        modWorkFunctions.GetTaskTypes()
        Assert.Equal("Planned Maintenance", modWorkFunctions.TaskType(0))
        Assert.Equal(14, modWorkFunctions.setDaysInAdvance)
    End Sub

    <Fact>
    Public Sub WONewCopy_InsertsTheCopyUnderItsNewKeyWithItsChildRows()
        Dim newID = modWOGenerate.WONewCopy(True, Today.AddDays(40), Today.AddDays(41), 18)
        Assert.True(newID > 28)
        Assert.Equal(18, CInt(Scalar(WorkConn, "SELECT ParentID FROM WorkOrders WHERE UniqueID = ?", newID)))
        Assert.Equal(7, CInt(Scalar(WorkConn, "SELECT Status FROM WorkOrders WHERE UniqueID = ?", newID)))
        ' Child counts are compared with order 18's own counts, so each child table must be copied
        ' row for row; only Attachments is held to a fixed count of 2.
        For Each child In {"WOParts", "WOLabor", "WOAssets", "WOInstructions"}
            Assert.Equal(CInt(Scalar(WorkConn, "SELECT COUNT(*) FROM " & child & " WHERE WorkID = 18")),
                         CInt(Scalar(WorkConn, "SELECT COUNT(*) FROM " & child & " WHERE WorkID = ?", newID)))
        Next
        Assert.Equal(2, CInt(Scalar(WorkConn, "SELECT COUNT(*) FROM Attachments WHERE ParentID = ?", newID)))
    End Sub

    <Fact>
    Public Sub DeleteWorkOrder_RemovesTheOrderAndItsChildRows()
        ' Copying order 1 first means the delete removes only rows this test made, and the zero
        ' counts show that child rows go with the order.
        Dim newID = modWOGenerate.WONewCopy(True, Today.AddDays(50), Today.AddDays(51), 1)
        Assert.True(WOData.DeleteWorkOrder(newID))
        Assert.Equal(0, CInt(Scalar(WorkConn, "SELECT COUNT(*) FROM WorkOrders WHERE UniqueID = ?", newID)))
        For Each child In {"WOParts", "WOLabor", "WOAssets", "WOInstructions"}
            Assert.Equal(0, CInt(Scalar(WorkConn, "SELECT COUNT(*) FROM " & child & " WHERE WorkID = ?", newID)))
        Next
    End Sub

    <Fact>
    Public Sub GenerateNewTasks_CopiesADueRecurringOrderAndReportsTheBadOnes()
        ' This loads setDaysInAdvance (14, per the test above) before the cutoff is computed.
        modWorkFunctions.GetTaskTypes()
        ' Dated three and two days ago, this copy falls before the cutoff of Now plus 14 days, so
        ' it is due.
        Dim due = modWOGenerate.WONewCopy(True, Today.AddDays(-3), Today.AddDays(-2), 1)
        Dim task = CStr(Scalar(WorkConn, "SELECT TaskID FROM WorkOrders WHERE UniqueID = ?", due))
        Scalar(WorkConn, "UPDATE WorkOrders SET Subject = ? WHERE UniqueID = ?", "Compressor check " & task, due)
        ' Both strings are cleared so the Contains checks see only this run's text.
        modWorkFunctions.GenErrors = ""
        modWorkFunctions.GenNewWOs = ""
        modWOGenerate.GenerateNewTasks(Now.AddDays(modWorkFunctions.setDaysInAdvance))
        Assert.Contains("Task " & task & " generated Task", modWorkFunctions.GenNewWOs)
        Assert.True(CBool(Scalar(WorkConn, "SELECT Generated FROM WorkOrders WHERE UniqueID = ?", due)))
        ' ChildID must name the first order generated from the due one, the smallest key whose
        ' ParentID points back at it.
        Assert.Equal(CInt(Scalar(WorkConn, "SELECT MIN(UniqueID) FROM WorkOrders WHERE ParentID = ?", due)),
                     CInt(Scalar(WorkConn, "SELECT ChildID FROM WorkOrders WHERE UniqueID = ?", due)))
        Assert.Contains("BAD SETUP", modWorkFunctions.GenErrors)
    End Sub

    <Fact>
    Public Sub SQLSave_ReportsAnOrderThatAnotherUserChangedMeanwhile()
        ' Fill reads row 27, then a direct UPDATE changes its stored Subject, so the DataSet's
        ' original values no longer match when SQLSave writes the local edit.
        Dim da As New Stubs.OleDb.OleDbDataAdapter("SELECT * FROM WorkOrders WHERE UniqueID = 27", WOData.WOConnect)
        Dim ds As New DataSet
        da.Fill(ds, "WorkOrders")
        Scalar(WorkConn, "UPDATE WorkOrders SET Subject = 'Changed by another user' WHERE UniqueID = 27")
        ds.Tables("WorkOrders").Rows(0)("Subject") = "Changed here"
        Assert.False(WOData.SQLSave(ds, da, "WorkOrders"))
        Assert.Equal(DataRowState.Modified, ds.Tables("WorkOrders").Rows(0).RowState)
    End Sub

    <Fact>
    Public Sub WOSaveChanges_SavesTheChangesOfTheGivenDataSet()
        Dim sSQL As String = "SELECT * FROM WorkOrders WHERE UniqueID = 27"
        Dim ds As New DataSet
        ' WOSaveChanges takes the SELECT text instead of an adapter; Subject is read back to prove
        ' the write reached the database.
        Call New Stubs.OleDb.OleDbDataAdapter(sSQL, WOData.WOConnect).Fill(ds, "WorkOrders")
        ds.Tables("WorkOrders").Rows(0)("Subject") = "Saved by WOSaveChanges"
        Assert.True(WOData.WOSaveChanges(ds, "WorkOrders", sSQL))
        Assert.Equal("Saved by WOSaveChanges", CStr(Scalar(WorkConn, "SELECT Subject FROM WorkOrders WHERE UniqueID = 27")))
    End Sub

    <Fact>
    Public Sub UpdateInstructions_SavesThroughTheCommandBuilder()
        modWorkFunctions.UpdateInstructions(1, "Check the belts.")
        Assert.Equal("Check the belts.", CStr(Scalar(WorkConn, "SELECT Instructions FROM Instructions WHERE InstructID = 1")))
    End Sub

End Class
