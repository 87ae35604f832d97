Imports ZalleVo

''' <summary>The ribbon items joined to their handlers, clicked in the running scheduler.</summary>
Public Class RibbonTests

    <Fact>
    Public Sub Filters_ChangeTheWorkOrdersShown()
        Dim uc = Scheduler.Main()
        ' Opened records and cancels any window the click raises, then pumps messages so the
        ' binding source settles before it is read.
        Opened(Sub() uc.rbRefresh.PerformClick())
        Dim all = CInt(Scalar(WorkConn, "SELECT COUNT(*) FROM WorkOrders"))
        Opened(Sub() uc.rbShowAll.PerformClick())
        ' After Show All, the binding source must hold every row of WorkOrders.
        Assert.Equal(all, uc.bsWorkOrders.Count)
        Opened(Sub() uc.rbFilterRequests.PerformClick())
        ' Each filter's count must equal the rows with that Status value in the database.
        Assert.Equal(CInt(Scalar(WorkConn, "SELECT COUNT(*) FROM WorkOrders WHERE Status = 0")), uc.bsWorkOrders.Count)
        Opened(Sub() uc.rbFilterOnHold.PerformClick())
        Assert.Equal(CInt(Scalar(WorkConn, "SELECT COUNT(*) FROM WorkOrders WHERE Status = 6")), uc.bsWorkOrders.Count)
        Opened(Sub() uc.rbDefaultFilter.PerformClick())
        ' The default filter only has to hide some orders but not all, so the seed needs at least
        ' one order it excludes.
        Assert.InRange(uc.bsWorkOrders.Count, 1, all - 1)
    End Sub

    <Fact>
    Public Sub Navigation_MovesTheCurrentWorkOrder()
        Dim uc = Scheduler.Main()
        Opened(Sub() uc.rbShowAll.PerformClick())
        Opened(Sub() uc.rbDBMoveLast.PerformClick())
        ' Positions are zero-based, so the last row is Count - 1; the Next and Previous checks
        ' need at least two orders shown.
        Assert.Equal(uc.bsWorkOrders.Count - 1, uc.bsWorkOrders.Position)
        Opened(Sub() uc.rbDBMoveFirst.PerformClick())
        Assert.Equal(0, uc.bsWorkOrders.Position)
        Opened(Sub() uc.rbDBMoveNext.PerformClick())
        Assert.Equal(1, uc.bsWorkOrders.Position)
        Opened(Sub() uc.rbDBMovePrevious.PerformClick())
        Assert.Equal(0, uc.bsWorkOrders.Position)
    End Sub

    <Fact>
    Public Sub GoItems_OpenTheirScreens()
        Dim uc = Scheduler.Main()
        ' Open returns the same window that Main used, so GroupControl1 shows whatever control
        ' each Go item places there.
        Dim f = Scheduler.Open()
        ' The assets item opens a separate window, identified by its caption, while mechanics and
        ' budgets replace the control inside GroupControl1.
        Assert.Equal({"Equipment and Assets"}, Opened(Sub() uc.rbGoToAssets.PerformClick()))
        Opened(Sub() uc.rbGoToMechanics.PerformClick())
        Assert.IsType(Of ucEmployees)(f.GroupControl1.Controls(0))
        Opened(Sub() uc.rbGoToBudgets.PerformClick())
        Assert.IsType(Of ucBudgets)(f.GroupControl1.Controls(0))
        ' Main switches back to the first navigation group, so the next test finds the scheduler
        ' control.
        Scheduler.Main()
    End Sub

    <Fact>
    Public Sub PasteWorkOrder_IsOfferedAfterCopyAndWritesTheCopy()
        Dim uc = Scheduler.Main()
        Opened(Sub() uc.rbShowAll.PerformClick())
        ' Find gives the index of the row with that UniqueID, and setting Position makes it the
        ' current row the ribbon acts on.
        uc.bsWorkOrders.Position = uc.bsWorkOrders.Find("UniqueID", 1)
        Opened(Sub() uc.rbCopyWorkOrder.PerformClick())
        Assert.True(uc.rbPasteWorkOrder.Enabled)
        uc.bsWorkOrders.Position = uc.bsWorkOrders.Find("UniqueID", 24)
        ' With "Yes" given, the watcher clicks that button on the confirmation box the paste
        ' raises.
        Opened(Sub() uc.rbPasteWorkOrder.PerformClick(), "Yes")
        ' The current row, now order 24, must carry order 1's Subject after the paste.
        Assert.Equal(CStr(Scalar(WorkConn, "SELECT Subject FROM WorkOrders WHERE UniqueID = 1")), CStr(CType(uc.bsWorkOrders.Current, DataRowView)("Subject")))
    End Sub

End Class
