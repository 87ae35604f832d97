''' <summary>The product's own libraries that the jobs call without a dialog.</summary>
Public Class ModuleTests

    <Fact>
    Public Sub PartsMovement_LogsTheMovementOfAPart()
        ' Counts the rows before the call instead of assuming a fixed total, so the test holds
        ' whatever earlier runs left in the table.
        Dim before = CInt(Scalar(MainConn, "SELECT COUNT(*) FROM PartsMovement WHERE PartID = 3"))
        Call New smcModules.clsModules().PartsMovement(MainConn, 3, "Work Order Usage", 2, "", "", "")
        Assert.Equal(before + 1, CInt(Scalar(MainConn, "SELECT COUNT(*) FROM PartsMovement WHERE PartID = 3")))
        ' The newest row for part 3, taken as the one with the highest MoveID, must carry the
        ' quantity 2 passed to PartsMovement.
        Assert.Equal(2.0, CDbl(Scalar(MainConn, "SELECT Qty FROM PartsMovement WHERE PartID = 3 ORDER BY MoveID DESC LIMIT 1")))
    End Sub

    <Fact>
    Public Sub SendMail_LeavesTheMessageInThePickupFolder()
        Dim folder = CStr(Scalar(MainConn, "SELECT MailPickupDir FROM MainSettings LIMIT 1"))
        ' A fresh GUID makes the subject unique, so an .eml file left by an earlier run cannot
        ' satisfy the search of the pickup folder.
        Dim subject = "Work order 2612-1018 " & Guid.NewGuid().ToString("N")
        Assert.Equal(1, New smcMail.clsMail().sendMail(MainConn, "linda.chen@example.com", subject, "Status changed<BR>In-Progress", "", ""))
        Assert.Contains(IO.Directory.GetFiles(folder, "*.eml"), Function(f) IO.File.ReadAllText(f).Contains(subject))
    End Sub

    <Fact>
    Public Sub GetElementValue_ReadsThePrintOptionsOfTheSettings()
        ' GetTaskTypes is called before setPMOpts is read; with the seeded settings, element 1
        ' must read False and element 2 True.
        PrintWO.modWOSupport.GetTaskTypes()
        Assert.False(PrintWO.modWOSupport.GetElementValue(PrintWO.modWOSupport.setPMOpts, 1))
        Assert.True(PrintWO.modWOSupport.GetElementValue(PrintWO.modWOSupport.setPMOpts, 2))
    End Sub

End Class
