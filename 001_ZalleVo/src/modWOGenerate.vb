' Regenerates recurring work orders from the WorkOrders table and PM_Groups. GenerateNewTasks runs
' the date-based passes. For each eligible row it computes the next dates with GetNewDate and
' checks CheckPossibleDuplicate. It marks the source through UpdateOriginalTask2 and then copies
' it with WONewCopy, which also copies the parts, labor, assets, instructions and attachments
' rows. After those passes it calls GenerateByMeter and then GeneratePMGroups. The module fields
' `connection` and NoCreated, plus the GenErrors and GenNewWOs text buffers, carry state across
' these calls. The order matters: a source is marked Generated before its copy exists, and its
' ChildID is filled in once the copy's UniqueID is known.
Imports Stubs.OleDb

Module modWOGenerate
    Const setGenTimeLimit As Short = 13 ' In minutes
    Dim connection As OleDbConnection = Nothing
    ''' <summary>
    ''' Incremented once for every row GenerateNewTasks reads, whether or not that row is
    ''' regenerated. Nothing in this module resets it, so it keeps growing across calls in the same
    ''' process and feeds the 100-row stop check.
    ''' </summary>
    Dim NoCreated As Integer = 0

    'Purpose : Function return a date that's adjusted for weekends or not
    Private Function GetNewDate(ByVal Recurr As String, ByVal OldDate As Date, ByVal Intervals As Integer, Optional ByVal SkipWeekends As Boolean = False, Optional ByVal Task_ID As String = "") As Date
        Dim ApptMsg As String
        Dim NewDate As Date

        ' Recurr is trimmed only for this match; the weekend check below compares the untrimmed
        ' text. "None" and any unrecognized frequency return OldDate unchanged, and callers treat
        ' an unchanged date as "nothing to generate". Month steps clamp to the end of a shorter
        ' month, so "Monthly" from the 31st before a 30-day month yields the 30th.
        Select Case Trim(Recurr)
            Case "None"
                NewDate = OldDate
            Case "Every XX Units"
                ' Intervals is ignored here and the date always moves two years ahead, the same
                ' two-year offset the meter code uses to park tasks whose meter target is not yet
                ' reached.
                NewDate = DateAdd(DateInterval.Year, 2, OldDate)
            Case "Every XX Days"
                NewDate = DateAdd(DateInterval.Day, Intervals, OldDate)
            ' Computed exactly like "Every XX Days"; the only difference is the forced weekend
            ' shift further down.
            Case "XX Days (Mon-Fri)"
                NewDate = DateAdd(DateInterval.Day, Intervals, OldDate)
            Case "Daily"
                NewDate = DateAdd(DateInterval.Day, 1, OldDate)
            Case "Daily (Mon-Fri)"
                NewDate = DateAdd(DateInterval.Day, 1, OldDate)
            Case "Weekly"
                NewDate = DateAdd(DateInterval.WeekOfYear, 1, OldDate)
            Case "Bi-Weekly"
                NewDate = DateAdd(DateInterval.WeekOfYear, 2, OldDate)
            Case "Every XX Weeks"
                NewDate = DateAdd(DateInterval.WeekOfYear, Intervals, OldDate)
            Case "Monthly"
                NewDate = DateAdd(DateInterval.Month, 1, OldDate)
            Case "Bi-Monthly"
                NewDate = DateAdd(DateInterval.Month, 2, OldDate)
            Case "Every XX Months"
                NewDate = DateAdd(DateInterval.Month, Intervals, OldDate)
            Case "Quarterly"
                NewDate = DateAdd(DateInterval.Quarter, 1, OldDate)
            Case "Semi-Annually"
                NewDate = DateAdd(DateInterval.Quarter, 2, OldDate)
            Case "Annually"
                NewDate = DateAdd(DateInterval.Year, 1, OldDate)
            Case "Every XX Years"
                NewDate = DateAdd(DateInterval.Year, Intervals, OldDate)
            ' Shows a blocking message box and returns the old date, so the caller's "date
            ' changed" test fails and nothing is generated for this row.
            Case Else
                ApptMsg = "Invalid Recurring Frequency Entered." & vbCrLf
                If Not Trim(Recurr) = "" Then
                    ApptMsg = ApptMsg & "Frequency: " & Recurr
                Else
                    ApptMsg = ApptMsg & "No recurring frequency provided!"
                End If
                If Not Trim(Task_ID) = "" Then
                    ApptMsg = ApptMsg & vbCrLf & vbCrLf & "Task ID: " & Task_ID
                End If
                MessageBox.Show(ApptMsg, "Function: GetNewDate", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GetNewDate = OldDate
                Exit Function
        End Select

        'Check for defined weekends
        If SkipWeekends Or Recurr = "XX Days (Mon-Fri)" Or Recurr = "Daily (Mon-Fri)" Then
            ' Both weekend days land on the following Monday: Sunday +1 and Saturday +2. For
            ' example, "Daily (Mon-Fri)" from a Friday gives Saturday, which is moved to Monday.
            ' Only Mon-Fri frequencies, or a caller passing SkipWeekends = True, get this shift.
            If Weekday(NewDate) = vbSunday Then
                NewDate = DateAdd(DateInterval.Day, 1, NewDate)
            ElseIf Weekday(NewDate) = vbSaturday Then
                NewDate = DateAdd(DateInterval.Day, 2, NewDate)
            End If
        End If

        GetNewDate = NewDate
    End Function

    ''' <summary>
    ''' Builds a new WorkOrders row from the row whose UniqueID is pFromID and returns the new
    ''' UniqueID, or -2 on failure. It reads the table schema for column names, types and sizes, and
    ''' reads the source row. It loads the whole table into a DataSet and fills the new row column
    ''' by column. It then takes an identity value, saves through WOData.SQLSave and copies the
    ''' child tables. pnewStart and pnewEnd are stored as StartDate and EndDate exactly as passed,
    ''' and only when pNewRec is True.
    ''' </summary>
    Public Function WONewCopy(ByVal pNewRec As Boolean, ByVal pnewStart As Date, ByVal pnewEnd As Date, ByVal pFromID As Integer) As Integer
        ' Any runtime error jumps to L19. Unless the command line matches the fixed value tested
        ' there, the handler falls through to End Function. The return value is then whatever was
        ' last assigned: -2 before the save, or the new UniqueID if the error happens while the
        ' child tables are copied.
        On Error GoTo L19
        'Purposes : Function creates a copy of a selected work order, and all its sub files.
        'Accepts: newStart - New start date; newEnd - newEndDate
        '         FromID - The unique ID of the record to copy
        'Returns: The Unique ID of new record
        Const ErrReturn As Integer = -2
        Dim dbConnect As OleDbCommand
        Dim WorkCon2 As OleDbConnection
        Dim aryColNames() As String
        Dim aryColSizes() As Integer
        Dim aryDataTypes() As String
        Dim newWOStart As Date
        Dim newWOEnd As Date
        Dim isNewRecord As Boolean = pNewRec
        Dim newStart As Date = pnewStart
        Dim newUniqueID As Integer
        Dim ApptMsg As String = ""
        Dim WorkComm As OleDbCommand
        Dim NewWorkComm As OleDbCommand
        Dim WorkCon, NewWorkCon As OleDbConnection
        Dim WorkDR, origWorkDR As OleDbDataReader
        Dim TableSchema As DataTable
        Dim FieldCount As Integer
        Dim colCount As Integer
        Dim WorkDataAdapter As OleDbDataAdapter
        Dim oledbConnect As OleDbConnection
        Dim WorkDS As DataSet
        Dim dt As DataTable
        Dim newRow As DataRow
        Dim selectStatement As String
        Dim modifiedCol(,) As String

        newWOStart = pnewStart
        newWOEnd = pnewEnd
        newUniqueID = pFromID
        Dim newID As Integer = ErrReturn

        ' Every early exit below reports failure, because the return value starts at -2 and
        ' changes only after a successful save.
        WONewCopy = ErrReturn

        Dim ConString As String
        ConString = WOData.WOConnect
        WorkCon = New OleDbConnection(ConString)
        WorkComm = New OleDbCommand
        ApptMsg = ""
        ' The ID is an Integer, so its ToString is only digits and the concatenated WHERE clause
        ' stays a single numeric comparison.
        selectStatement = "SELECT * FROM WorkOrders WHERE UniqueID = " & newUniqueID.ToString

        WorkCon.Open()
        WorkComm.Connection = WorkCon


        WorkComm.CommandText = "SELECT * FROM WorkOrders"

        ' The reader is used only for its schema and no rows are read. KeyInfo makes the schema
        ' table carry BaseColumnName, which is what the later Select Case matches on.
        WorkDR = WorkComm.ExecuteReader(CommandBehavior.KeyInfo)
        TableSchema = WorkDR.GetSchemaTable()
        FieldCount = WorkDR.FieldCount()
        ' ReDim takes an upper bound, so each array has FieldCount + 1 slots; only indexes 0 to
        ' FieldCount - 1 are filled and read.
        ReDim aryColNames(FieldCount), aryDataTypes(FieldCount), aryColSizes(FieldCount)
        colCount = 0

        For Each dr As DataRow In TableSchema.Rows
            aryColNames(colCount) = dr("BaseColumnName").ToString
            aryDataTypes(colCount) = dr("DataType").ToString
            aryColSizes(colCount) = CInt(dr("ColumnSize"))
            colCount += 1
        Next
        WorkDR.Close()
        WorkCon.Close()

        ' The schema was read through WOData.WOConnect, but the source row and the DataSet use
        ' connWork. Both connection strings have to point at the same WorkOrders layout for the
        ' column arrays to match the DataSet columns.
        NewWorkCon = New OleDbConnection(connWork)
        NewWorkCon.Open()
        origWorkDR = New OleDbCommand(selectStatement, NewWorkCon).ExecuteReader()
        connection = New OleDbConnection(connWork)
        ' The whole WorkOrders table is filled into WorkDS so that NewRow carries every column and
        ' the adapter has a table to save the added row from. The time this takes grows with the
        ' size of the table.
        NewWorkComm = New OleDbCommand("SELECT * FROM WorkOrders ORDER BY TaskID", connection)
        NewWorkComm.CommandTimeout = 30
        WorkDataAdapter = New OleDbDataAdapter
        WorkDataAdapter.SelectCommand = NewWorkComm

        'Fill Data Adapter
        connection.Open()
        WorkDS = New DataSet
        WorkDataAdapter.Fill(WorkDS, "WorkOrders")

        ' An exit here returns -2 and leaves the connections opened above as they are.
        If origWorkDR.IsClosed Then
            Exit Function
        End If

        ' With no source row, nothing is built and the code drops to the cleanup with -2 as the
        ' result.
        If origWorkDR.HasRows Then
            Dim origID As String = "----"
            Dim newWOID As Integer = -1
            Dim newID2 As String = "unknown"

            origWorkDR.Read()
            If Not IsDBNull(origWorkDR("TaskID")) Then
                origID = origWorkDR("TaskID")
                ApptMsg = "There was a problem generating a new work order for Task ID: " & origID & vbCrLf & vbCrLf
            Else
                ApptMsg = "There was a problem generating a new work order from Task: " & origID
            End If

            ' Each column of the new row is decided by its name from the schema arrays. Columns
            ' that no branch assigns keep the DataTable defaults.
            newRow = WorkDS.Tables("WorkOrders").NewRow
            newRow.BeginEdit()

            For k = 0 To FieldCount - 1

                Select Case aryColNames(k)
                    Case "UniqueID"
                        ' -1 is a placeholder. It is replaced from SELECT @@IDENTITY before
                        ' saving, and -1 is also the sentinel tested after that query.
                        newRow("UniqueID") = newWOID
                    Case "TaskID"
                        ' A regenerated copy gets a fresh TaskID from NewTaskID. A plain copy
                        ' reuses the source's TaskID, and newID2 carries it into the GenNewWOs log
                        ' line.
                        If isNewRecord Then
                            newID2 = NewTaskID(False)
                            newRow("TaskID") = newID2
                        Else
                            newRow("TaskID") = origID
                            newID2 = origWorkDR("TaskID")
                        End If
                    Case "WOType"
                        If Not IsDBNull(origWorkDR("WOType")) Then
                            newRow("WOType") = origWorkDR("WOType")
                        Else
                            newRow("WOType") = 0
                        End If
                    Case "StartDate"
                        If isNewRecord Then
                            newRow("StartDate") = newWOStart
                        Else
                            newRow("StartDate") = origWorkDR("StartDate")
                        End If
                    Case "EndDate"
                        If isNewRecord Then
                            newRow("EndDate") = newWOEnd
                        Else
                            newRow("EndDate") = origWorkDR("EndDate")
                        End If
                    Case "Status"
                        If isNewRecord Then
                            ' New copies always start with status 7 rather than the source's
                            ' status.
                            newRow("Status") = 7
                        Else
                            newRow("Status") = origWorkDR("Status")
                        End If
                    Case "DateCreated"
                        If isNewRecord Then
                            newRow("DateCreated") = DateTime.Now
                        Else
                            newRow("DateCreated") = origWorkDR("DateCreated")
                        End If
                    Case "Generated"
                        If isNewRecord Then
                            newRow("Generated") = False
                        Else
                            newRow(aryColNames(k)) = origWorkDR(aryColNames(k))
                        End If
                    Case "ParentID"
                        If isNewRecord Then
                            ' ParentID points the copy back to the source's UniqueID, while
                            ' UpdateOriginalTask2 later stores the copy's UniqueID in the source's
                            ' ChildID. Together they link the two rows both ways.
                            newRow("ParentID") = origWorkDR("UniqueID")
                        Else
                            newRow(aryColNames(k)) = origWorkDR(aryColNames(k))
                        End If
                    Case "AutoEmailSent"
                        If isNewRecord Then
                            newRow("AutoEmailSent") = False
                        Else
                            newRow(aryColNames(k)) = origWorkDR(aryColNames(k))
                        End If
                    Case "PercentDone"
                        If isNewRecord Then
                            newRow("PercentDone") = 0
                        Else
                            If Not IsDBNull(origWorkDR("PercentDone")) Then
                                newRow("PercentDone") = origWorkDR("PercentDone")
                            Else
                                newRow("PercentDone") = 0
                            End If
                        End If
                    ' Completion details are never carried over; the new row keeps its column
                    ' defaults for these fields.
                    Case "CompletionDate", "CompletedBy", "InspectedBy"

                    ' Meter readings, down time, costs and delays also start from column defaults
                    ' on the copy, in both new and plain copies.
                    Case "MeterValue", "ActualDownTime", "CostLabor", "CostContractor", "CostParts", "CostTaxes", "CostOther", "CostTotal", "Delays"

                    Case "History"
                        If isNewRecord Then
                            newRow("History") = False
                        Else
                            If Not IsDBNull(origWorkDR("History")) Then
                                newRow("History") = origWorkDR("History")
                            Else
                                newRow("History") = False
                            End If
                        End If

                    ' NextMeter advances only for "Every XX Units" tasks. Without MeterAddCurrent
                    ' the target moves from the old target: 5000 + 250 = 5250. With
                    ' MeterAddCurrent it moves from the asset's current meter: 5120 + 250 = 5370.
                    ' GetAssetMeter returns -1 for a missing asset, which would give 249 in that
                    ' example. Other frequencies leave NextMeter unset on a new copy.
                    Case "NextMeter"
                        Dim Current As Boolean = False
                        If Not IsDBNull(origWorkDR("MeterAddCurrent")) Then Current = CBool(origWorkDR("MeterAddCurrent"))
                        If isNewRecord Then
                            If Not Current Then
                                If origWorkDR("RecurranceInfo") = "Every XX Units" Then
                                    If Not IsDBNull(origWorkDR("RecurXX")) Then
                                        If Not IsDBNull(origWorkDR("NextMeter")) Then
                                            If (IsNumeric(origWorkDR("NextMeter"))) And (IsNumeric(origWorkDR("RecurXX"))) Then
                                                newRow("NextMeter") = origWorkDR("NextMeter") + origWorkDR("RecurXX")
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                If origWorkDR("RecurranceInfo") = "Every XX Units" Then
                                    If Not IsDBNull(origWorkDR("RecurXX")) Then
                                        If Not IsDBNull(origWorkDR("AssetID")) Then
                                            newRow("NextMeter") = GetAssetMeter(origWorkDR("AssetID")) + origWorkDR("RecurXX")
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            newRow(aryColNames(k)) = origWorkDR(aryColNames(k))
                        End If

                    ' oldID is not copied in either mode.
                    Case "oldID"

                    ' Every other non-null column is copied as is, except strings, which are cut
                    ' to the schema ColumnSize with Mid. A 60-character value in a 50-character
                    ' column keeps its first 50 characters. Null source values are left at the new
                    ' row's default.
                    Case Else
                        If Not IsDBNull(origWorkDR(aryColNames(k))) Then
                            If aryDataTypes(k) = "System.String" And aryColSizes(k) > 0 Then
                                newRow(aryColNames(k)) = Mid(origWorkDR(aryColNames(k)), 1, aryColSizes(k))
                            Else
                                newRow(aryColNames(k)) = origWorkDR(aryColNames(k))
                            End If
                        End If
                End Select
            Next

            ' If SQLSave updates through this adapter, OnRowUpdated runs after each insert and
            ' writes the database identity into the row's UniqueID.
            AddHandler WorkDataAdapter.RowUpdated, New OleDbRowUpdatedEventHandler(AddressOf OnRowUpdated)

            newRow.EndEdit()
            WorkDS.Tables("WorkOrders").Rows.Add(newRow)
            ' This identity query runs before SQLSave, so it returns whatever @@IDENTITY reports
            ' on `connection` at that moment. A null result leaves newWOID at -1 and triggers the
            ' exit below.
            Dim SelectIdentity As OleDbCommand = New OleDbCommand("SELECT @@IDENTITY", connection)
            newRow("UniqueID") = SelectIdentity.ExecuteScalar()

            If Not IsDBNull(newRow("UniqueID")) Then newWOID = newRow("UniqueID")

            ' This exit also returns -2 and leaves the readers and connections open.
            If newWOID = -1 Then
                GenErrors = GenErrors & vbCrLf & "Could Not Retreive the New 'Identity Seed' (" & origID & ")"
                WONewCopy = ErrReturn
                Exit Function
            End If

            ' On success one line, "Task <old> generated Task: <new>", is appended to GenNewWOs,
            ' and the caller shows that log.
            If Not WOData.SQLSave(WorkDS, WorkDataAdapter, "WorkOrders") Then
                WONewCopy = ErrReturn
            Else

                Dim tStr As String = "Task " & origWorkDR("TaskID") & " generated Task: " & newID2 & " "
                GenNewWOs = GenNewWOs & tStr & vbCrLf

                ' UniqueID is read again after the save because OnRowUpdated may have replaced the
                ' pre-save value with the identity assigned on insert.
                newWOID = newRow("UniqueID")
                Dim newTaskId As Integer = newRow("UniqueID")
                WONewCopy = newTaskId
                ' The child copies read the source rows by pFromID and write them under the new
                ' UniqueID. Their Boolean results are ignored, so a failed child copy still
                ' returns the new ID.
                CopyWOParts(newUniqueID, newTaskId)
                CopyWOLabor(newUniqueID, newTaskId)
                CopyWOAssets(newUniqueID, newTaskId)
                CopyWOInstructions(newUniqueID, newTaskId)
                CopyWOAttachments(newUniqueID, newTaskId)
                WONewCopy = newTaskId

            End If
        End If

        'Clean up
        origWorkDR.Close()
        ' WorkDR and WorkCon were already closed after the schema read; calling Close again on a
        ' closed reader or connection does nothing.
        WorkDR.Close()
        WorkCon.Close()
        NewWorkCon.Close()
        Exit Function

        'Problem Trying to Load New Data
L19:

        ' Only when the command line equals this fixed value is the user asked what to do. The
        ' result is a DialogResult number: 3 is Abort and leaves the function, 5 is Ignore and
        ' resumes at the next statement, and 4 (Retry) reruns the failing statement.
        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then
            Dim iReply As Short = CType(MessageBox.Show(Err.Description, " Create New Work Order", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error, MessageBoxDefaultButton.Button3), Short)
            If iReply = 5 Then
                Resume Next
            End If
            If iReply = 3 Then
                Exit Function
            Else
                Resume
            End If
        End If

    End Function

    ''' <summary>
    ''' Handler for the adapter's RowUpdated event that WONewCopy attaches. After an INSERT it reads
    ''' the new identity on the shared `connection` into the row's UniqueID. It then sets
    ''' SkipCurrentRow so the adapter moves on without further processing of that row.
    ''' </summary>
    Private Sub OnRowUpdated(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)

        If e.StatementType = StatementType.Insert Then
            Dim SelectIdentity As OleDbCommand = New OleDbCommand("SELECT @@IDENTITY", connection)
            e.Row("UniqueID") = CInt(SelectIdentity.ExecuteScalar())
            e.Status = UpdateStatus.SkipCurrentRow
        End If
    End Sub

    ''' <summary>
    ''' Marks a source task as regenerated by setting Generated = True and ChildID = NewTaskID on
    ''' its row. It loads the row through a data adapter and writes it back with a command-builder
    ''' UPDATE. It returns True only if every step succeeds, and it returns False at once for a
    ''' negative TaskID.
    ''' </summary>
    Private Function UpdateOriginalTask(ByVal TaskID As Integer, ByVal NewTaskID As Integer, Optional ByVal TaskRef As String = "Unknown", Optional ByVal NewTaskRef As String = "Unknown") As Boolean
        On Error GoTo L0
        'Purpose: Function to mark the original regeneratable task as generated.
        'Accepts: The uniqueID of the record and the uniqueID of the new task
        'Returns: True/False depends on success.

        Dim dbAdapter As OleDbDataAdapter
        Dim dbTable As System.Data.DataRow
        Dim MCDataSet As SyraTia
        Dim dbUpdate As OleDbCommandBuilder
        Dim cmdText As String
        Dim cmdAdapter As OleDbDataAdapter
        Dim strID As String
        Dim blnResult As Boolean = False
        Dim ErrStr As String

        ErrStr = "Could not update the Task: " & TaskRef & " as being regenerated. You should manually change the "
        ErrStr = ErrStr & "'Do Not Regenerate' flag to help prevent duplicates." & vbCrLf & Err.Description & vbCrLf
        ErrStr = ErrStr & "There may have been a problem that prevents it from being updated."

        ' The result is False until the final assignment, so every exit before it reports failure.
        UpdateOriginalTask = blnResult

        If TaskID < 0 Then Exit Function

        cmdText = "SELECT UniqueID, Generated, ChildID FROM WorkOrders WHERE UniqueID = " & TaskID.ToString
        dbAdapter = New OleDbDataAdapter(cmdText, WOData.WOConnect)
        MCDataSet = New SyraTia
        dbAdapter.Fill(MCDataSet, "WorkOrders")

        'Find the task in the data table
        strID = TaskID.ToString  'Add the task id to the string id
        ' Rows.Find needs a primary key on the SyraTia WorkOrders table. If no row matches,
        ' dbTable is Nothing and BeginEdit raises an error that goes to L0.
        dbTable = MCDataSet.Tables("WorkOrders").Rows.Find(strID)

        dbTable.BeginEdit()
        dbTable("Generated") = True
        dbTable("ChildID") = NewTaskID
        dbTable.EndEdit()

        'Setup the Update command of the data adapter 
        dbUpdate = New OleDbCommandBuilder(dbAdapter)
        dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand()

        'Attempt to update the database
        dbAdapter.Update(MCDataSet, "WorkOrders")
        MCDataSet.AcceptChanges()

        blnResult = True
        UpdateOriginalTask = blnResult
        Exit Function

L0:
        blnResult = False
        ' ErrStr was built at the top of the function, so the Err.Description inside it is
        ' whatever was current then, not this failure. Abort (3) runs End, which terminates the
        ' whole application. Outside the matching command line the function returns False.
        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then
            Dim iReply As Short = CType(MessageBox.Show(ErrStr & vbCrLf & vbCrLf & Err.Description, "Update Generated Work Order", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error, MessageBoxDefaultButton.Button3), Short)
            If iReply = 5 Then
                Resume Next
            End If
            If iReply = 3 Then
                End
            Else
                Resume
            End If
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Same marking as UpdateOriginalTask, but with structured error handling and a different
    ''' result. The return value comes from TestDoNotRegenrate, which rereads Generated from the
    ''' database. True therefore means the row is marked there, whether or not this call did it.
    ''' Callers use it first with ChildID -2 to claim a source before copying, then again with the
    ''' real new UniqueID.
    ''' </summary>
    Private Function UpdateOriginalTask2(ByVal TaskUid As Integer, ByVal NewTaskUid As Integer, Optional ByVal TaskID As String = "Unknown", Optional ByVal NewTaskID As String = "Unknown") As Boolean
        Dim dbAdapter As OleDbDataAdapter
        Dim dbTable As System.Data.DataRow
        Dim MCDataSet As SyraTia
        Dim dbUpdate As OleDbCommandBuilder
        Dim cmdText As String
        Dim strID As String
        Dim blnResult As Boolean = False
        Dim ErrStr As String

        ErrStr = "Could not update the Task: " & TaskID & " as being regenerated. You should manually change the "
        ErrStr = ErrStr & "'Do Not Regenerate' flag to help prevent duplicates." & vbCrLf & Err.Description & vbCrLf
        ErrStr = ErrStr & "There may have been a problem that prevents it from being updated."

        UpdateOriginalTask2 = blnResult

        If TaskUid < 0 Then
            UpdateOriginalTask2 = blnResult
            Exit Function
        End If

        cmdText = "SELECT Generated, UniqueID, ChildID FROM WorkOrders WHERE UniqueID = " & TaskUid.ToString
        dbAdapter = New OleDbDataAdapter(cmdText, WOData.WOConnect)
        MCDataSet = New SyraTia

        Try
            dbAdapter.Fill(MCDataSet, "WorkOrders")

            strID = TaskUid.ToString  'Add the task id to the string id
            dbTable = MCDataSet.Tables("WorkOrders").Rows.Find(strID)

            dbTable.BeginEdit()
            dbTable("Generated") = True
            dbTable("ChildID") = NewTaskUid
            dbTable.EndEdit()

            dbUpdate = New OleDbCommandBuilder(dbAdapter)
            dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand()
            ' With ContinueUpdateOnError a failed row update is recorded on the row instead of
            ' thrown. The database check at the end still decides the result.
            dbAdapter.ContinueUpdateOnError = True
            dbAdapter.Update(MCDataSet, "WorkOrders")
            MCDataSet.AcceptChanges()
            blnResult = True
        Catch expErr As Exception
            NewTaskID = "Error"
            blnResult = False
            MessageBox.Show(expErr.Message, "UpdateOriginalTask2", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' The check runs after both success and failure, so a row already marked Generated by an
        ' earlier run still reports True.
        UpdateOriginalTask2 = TestDoNotRegenrate(TaskUid)

    End Function

    ''' <summary>
    ''' Returns True only when the row exists and its Generated column is True. An open failure
    ''' shows a message and returns False.
    ''' </summary>
    Private Function TestDoNotRegenrate(ByVal TaskUID As Integer) As Boolean
        Dim rtnBool As Boolean = False
        Dim cmdText As String
        Dim cmdConnect As OleDbConnection
        Dim cmdRunIt As OleDbCommand
        Dim drWorkOrders As OleDbDataReader

        'Open a connection to the data
        cmdText = "SELECT Generated, UniqueID, ChildID FROM WorkOrders WHERE UniqueID = " & TaskUID.ToString
        cmdConnect = New OleDbConnection(connWork)
        Try
            cmdConnect.Open()
        Catch exErr As Exception
            MessageBox.Show(exErr.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try

        cmdRunIt = New OleDbCommand(cmdText, cmdConnect)
        drWorkOrders = cmdRunIt.ExecuteReader()

        If drWorkOrders.HasRows Then
            drWorkOrders.Read()
            If drWorkOrders("Generated") = True Then rtnBool = True
        End If

        drWorkOrders.Close()
        cmdConnect.Close()

        Return rtnBool
    End Function

    ''' <summary>
    ''' Reschedules a meter task while keeping its day span between StartDate and EndDate. Normally
    ''' the new start is today with no time part and the end is today plus the span. With
    ''' MeterNotSatisfied the start becomes two years from now, keeping the current time. For a
    ''' 3-day span that gives an end 3 days later. The rdr row must still be current, because the
    ''' error handler reads its TaskID.
    ''' </summary>
    Private Function UpdateMeterDates(ByVal TaskID As Integer, ByVal rdr As OleDbDataReader, Optional ByVal MeterNotSatisfied As Boolean = False) As Boolean
        On Error GoTo L0
        Dim taskResult As Boolean = False
        Dim dbAdapter As OleDbDataAdapter
        Dim cmdText As String
        Dim daysBetwween As Integer
        Dim stDate, stTime, newEndDate As Date
        Dim dbTable As System.Data.DataRow
        Dim MCDataSet As SyraTia
        Dim dbUpdate As OleDbCommandBuilder
        Dim updateSQLStr As String
        Dim strID As String

        If TaskID < 0 Then Exit Function

        ' DateDiff by day counts calendar-day boundaries, so a task running from the evening of
        ' one day to the morning of the next has a span of 1.
        daysBetwween = DateDiff(DateInterval.Day, rdr("StartDate"), rdr("EndDate"))
        ' Today has no time of day. The
        ' two-year date below keeps the current time.
        stDate = Today
        stTime = Now
        newEndDate = DateAdd(DateInterval.Day, daysBetwween, stDate)
        If MeterNotSatisfied Then
            stDate = DateAdd(DateInterval.Year, 2, Now)
            newEndDate = DateAdd(DateInterval.Day, daysBetwween, stDate)
        End If

        'modules and setup the data adapter
        cmdText = "SELECT UniqueID, StartDate, EndDate FROM WorkOrders WHERE UniqueID = " & TaskID.ToString
        dbAdapter = New OleDbDataAdapter(cmdText, WOData.WOConnect)

        'Setup the Update command of the data adapter
        Dim dbConnect As OleDbConnection = New OleDbConnection(WOData.WOConnect)
        ' OleDb binds parameters by position, not by name, so the Add calls below must stay in the
        ' same order as the placeholders in this statement: StartDate, EndDate, ID.
        updateSQLStr = "UPDATE WorkOrders SET StartDate = @StartDate, EndDate = @EndDate WHERE UniqueID = @ID;"
        Using wConnect As OleDbConnection = New OleDbConnection(connWork)
            Dim wCommand As OleDbCommand = New OleDbCommand(updateSQLStr, wConnect)
            wCommand.Parameters.AddWithValue("@StartDate", stDate)
            wCommand.Parameters.AddWithValue("@EndDate", newEndDate)
            wCommand.Parameters.Add("@ID", OleDbType.Integer)
            wCommand.Parameters("@ID").Value = TaskID
            wConnect.Open()

            ' The affected-row count is not checked, so the function returns True even when no row
            ' matched TaskID.
            Dim numChangedRows As Integer = wCommand.ExecuteNonQuery()
        End Using

        UpdateMeterDates = True

        Exit Function

L0:

        Dim ErrStr As String

        ' The failure is appended to GenErrors under a "GENERATE BY METERS ERROR" heading before
        ' the optional prompt. Outside the matching command line the function then returns False.
        ErrStr = "Could not update the scheduled dates for task " & rdr("TaskID") & vbCrLf &
          vbCrLf & vbCrLf & Err.Description

        GenErrors = GenErrors & vbCrLf & "GENERATE BY METERS ERROR" & vbCrLf &
          ErrStr

        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then
            Dim iReply As Short = CType(MessageBox.Show(ErrStr & vbCrLf & vbCrLf & Err.Description, "Create/Copy New Work Order", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error, MessageBoxDefaultButton.Button3), Short)
            If iReply = 5 Then
                Resume Next
            End If
            If iReply = 3 Then
                Exit Function
            Else
                Resume
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves a PM group's StartDate and EndDate to the next cycle through a data adapter and
    ''' command-builder UPDATE on the MCWorkConnectionString database. It returns False after
    ''' showing a warning if the edit or the update throws.
    ''' </summary>
    Private Function UpdatePM_Master(ByVal PMid As Integer, ByVal newPMStart As Date, ByVal newPMEnd As Date) As Boolean
        'Purpose : Update next start date for generated pm group.
        'Accepts: PMid - Unique id number of the PM group
        '         newPMStart - New start date as an object
        '         newPMEnd - New end date as an object'
        'Returns: True/False depends on success.

        Dim MCDataSet As SyraTia
        Dim dbAdapter As OleDbDataAdapter
        Dim dbTable As System.Data.DataRow
        Dim dbUpdate As OleDbCommandBuilder
        Dim cmdText As String
        Dim strID As String
        Dim blnResult As Boolean = False
        Dim WorkCon As String

        WorkCon = My.Settings.MCWorkConnectionString

        cmdText = "SELECT * FROM PM_Groups WHERE GroupID = " & PMid.ToString
        dbAdapter = New OleDbDataAdapter(cmdText, WorkCon)
        MCDataSet = New SyraTia
        ' The Fill sits outside the Try, so a fill error is not caught here and reaches the
        ' caller's error handler.
        dbAdapter.Fill(MCDataSet, "PM_Groups")

        Try
            strID = PMid.ToString  'Add the PMid to the string id
            ' The group is located by primary key from its GroupID text. A missing group leaves
            ' dbTable Nothing, and BeginEdit then throws into the Catch.
            dbTable = MCDataSet.Tables("PM_Groups").Rows.Find(strID)

            dbTable.BeginEdit()
            dbTable("StartDate") = newPMStart
            dbTable("EndDate") = newPMEnd
            dbTable.EndEdit()

            dbUpdate = New OleDbCommandBuilder(dbAdapter)
            dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand()
            dbAdapter.Update(MCDataSet, "PM_Groups")
            MCDataSet.AcceptChanges()
            blnResult = True
        Catch expErr As Exception
            MessageBox.Show(expErr.Message, "Update Generated Group", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            blnResult = False
        End Try

        Return blnResult

    End Function

    ''' <summary>
    ''' Copies each asset's current meter into MeterValue for every ungenerated "Every XX Units"
    ''' task that has an asset. GenerateByMeter then compares MeterValue against NextMeter. The same
    ''' query feeds a reader that drives the loop and an adapter that holds the rows to edit. Each
    ''' row is written back as soon as it is changed. A missing asset stores -1, from GetAssetMeter.
    ''' </summary>
    Private Sub UpdateAssetMeters()
        Dim cmdText As String
        Dim cmdConnect As OleDbConnection
        Dim cmdExec As OleDbCommand
        Dim cmdReader As OleDbDataReader
        Dim taskMeter As Double
        Dim uniqueID As String
        Dim dbAdapter As OleDbDataAdapter
        Dim dbTable As System.Data.DataRow
        Dim MCDataSet As SyraTia
        Dim dbUpdate As OleDbCommandBuilder

        'modules and setup the data adapter
        cmdText = "SELECT UniqueID, AssetID, MeterValue FROM WorkOrders WHERE Generated = False AND AssetID Is Not Null AND "
        cmdText = cmdText & "RecurranceInfo = 'Every XX Units' ORDER BY StartDate"

        'Establish connection and data reader
        cmdConnect = New OleDbConnection(WOData.WOConnect)
        cmdConnect.Open()
        cmdExec = New OleDbCommand(cmdText, cmdConnect)
        cmdReader = cmdExec.ExecuteReader

        ' The adapter opens its own connection for the Fill, because cmdConnect is busy with the
        ' open reader.
        dbAdapter = New OleDbDataAdapter(cmdText, WOData.WOConnect)
        MCDataSet = New SyraTia

        dbAdapter.Fill(MCDataSet, "WorkOrders")

        If cmdReader.HasRows Then
            While cmdReader.Read
                ' The row is looked up by primary key in the filled DataSet, so it has to be in
                ' the Fill result. Both come from the same query, so it is.
                taskMeter = GetAssetMeter(cmdReader("AssetID"))
                uniqueID = cmdReader("UniqueID").ToString

                'Setup the edit
                dbTable = MCDataSet.Tables("WorkOrders").Rows.Find(uniqueID)
                dbTable.BeginEdit()
                dbTable("MeterValue") = taskMeter
                dbTable.EndEdit()

                'Setup the Update command of the data adapter
                dbUpdate = New OleDbCommandBuilder(dbAdapter)
                dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand()
                dbAdapter.Update(MCDataSet, "WorkOrders")
                MCDataSet.AcceptChanges()

            End While
        End If

        cmdReader.Close()
        cmdConnect.Close()

    End Sub

    ''' <summary>
    ''' Runs 40 outer passes of three queries each. Copies are saved with Generated False and a
    ''' later StartDate, so a copy still before genDate is found again in a later pass and
    ''' regenerated. This catches up missed cycles: a monthly task three months behind gets a copy
    ''' per pass until one lands on or after genDate, up to 40 cycles. After all passes it runs
    ''' meter and PM group generation, unless a time or volume stop exits first.
    ''' </summary>
    Public Sub GenerateNewTasks(ByVal genDate As Date)
        Const ErrReturn As Integer = -2
        Dim genTimeLimit As Integer = GetTimeLimit()
        Dim newID As Integer = ErrReturn
        Dim strError As String
        Dim intRecurXX As Integer
        Dim NewStartDate As Date
        Dim NewEndDate As Date
        Dim origStartDate As Date
        Dim DeltaDays As Integer
        Dim ApptMsg As String
        Dim WorkCon As OleDbConnection
        Dim queryString As String
        Dim MyYear As String
        Dim Regen As Boolean = False
        Dim InterationCnt As Short
        Dim TimeStartPoint As DateTime
        Dim timePassed As Integer
        Dim typeIdx As Short
        Dim WorkComm As OleDbCommand
        Dim WorkDR As OleDbDataReader
        Dim okToGenerate, isRecurring As Boolean
        Dim strMsg, tMsg, strMsg2, strMsg3 As String
        Dim intAssetID As Integer

        On Error GoTo L0

        WorkCon = New OleDbConnection(connWork)
        ' The invariant culture writes the full date and time month-first, which is the form an
        ' Access #...# date literal is read in. Time is included, so StartDate < genDate compares
        ' to the second.
        MyYear = genDate.ToString(Globalization.CultureInfo.InvariantCulture)
        Regen = False
        strMsg = ""
        isRecurring = False
        TimeStartPoint = Now

        ' Regen is set whenever a query returns rows, but the outer loop always runs all 40 passes
        ' unless a stop condition exits the sub.
        For typeIdx = 1 To 40
            Regen = False

            ' Pass 1 takes ordinary recurring tasks due before genDate. Pass 2 takes "generate
            ' when done" tasks with status 9 and has no date filter. Pass 3 takes the ungenerated
            ' "Every XX Units" tasks.
            For InterationCnt = 1 To 3

                If InterationCnt = 1 Then
                    queryString = "SELECT * FROM WorkOrders WHERE (PMMember <> True) AND " &
                                "(StartDate < #" & MyYear & "#) AND (Generated <> True) AND (WOType < 5) "
                    queryString &= "AND (RecurranceInfo <> 'None') "
                    queryString &= "AND (GenerateWhenDone <> True) ORDER BY TaskID"
                ElseIf InterationCnt = 2 Then
                    queryString = "SELECT * FROM WorkOrders WHERE (PMMember = False) " &
                                " AND (Generated <> True) AND (WOType < 5) "
                    queryString &= "AND (RecurranceInfo <> 'None') "
                    queryString &= "AND (GenerateWhenDone = True) AND (Status = 9) ORDER BY TaskID"
                Else
                    ' queryString is assigned three times in this branch. Only the last statement,
                    ' with AssetID > -1 and ORDER BY TaskID, is executed.
                    queryString = "SELECT * FROM WorkOrders WHERE PMMember = False AND " &
                                "(StartDate < #" & MyYear & "#) AND Generated <> True AND (WOType < 5) "
                    queryString &= "ORDER BY TaskID"
                    queryString = "SELECT * FROM WorkOrders WHERE (Generated <> True) AND " &
                                "(AssetID Is Not Null) AND (RecurranceInfo = 'Every XX Units')"
                    queryString = "SELECT * FROM WorkOrders WHERE (Generated <> True) AND " &
                                "(AssetID > -1) AND RecurranceInfo = 'Every XX Units'"
                    queryString &= " ORDER BY TaskID"
                End If

                ' Closing a connection that is not open is allowed, so every inner pass can start
                ' from a closed connection before reopening it.
                If Not WorkCon Is Nothing Then WorkCon.Close()

                WorkCon.Open()
                WorkComm = New OleDbCommand(queryString, WorkCon)
                WorkDR = WorkComm.ExecuteReader

                If WorkDR.HasRows Then
                    Regen = True
                    While WorkDR.Read()
                        ' The count covers rows read, including rows rejected below, as the stop
                        ' message itself notes.
                        NoCreated += 1
                        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then
                            If WorkDR("TaskID") = "1707-1050" Then
                                MsgBox(WorkDR("TaskID"), MsgBoxStyle.OkOnly, "Development")
                            End If
                        End If
                        Debug.Print(NoCreated.ToString)
                        ' isRecurring is set from whether the frequency contains "Every XX Units"
                        ' anywhere in the text; the eligibility chain below tests the frequency
                        ' text separately.
                        If InStr(WorkDR("RecurranceInfo"), "Every XX Units") > 0 Then
                            isRecurring = True
                        Else
                            isRecurring = False
                        End If

                        ' The ElseIf chain stops at the first match, so its order decides which
                        ' problem is reported. Setup errors are added to GenErrors only on the
                        ' first inner and outer pass, so one bad row is not reported up to 40
                        ' times. The missing-date message is the exception and is logged on every
                        ' pass.
                        okToGenerate = True
                        'Recurring Work Order
                        origStartDate = WorkDR("StartDate")
                        NewStartDate = origStartDate

                        If IsDBNull(WorkDR("RecurranceInfo")) Then
                            okToGenerate = False
                            If typeIdx = 1 And InterationCnt = 1 Then
                                GenErrors = GenErrors & vbCrLf & "Task " & WorkDR("TaskID") & " is setup as a recurring type, but has not recurring frequency assigned."
                            End If
                        ElseIf IsDBNull(WorkDR("StartDate")) Or IsDBNull(WorkDR("EndDate")) Then
                            okToGenerate = False
                            GenErrors = GenErrors & vbCrLf & "Task " & WorkDR("TaskID") & " is missing valid start and/or end date value(s). ATTENTION NEEDED!"
                        ElseIf Trim(WorkDR("RecurranceInfo")) = "Every XX Units" Then
                            okToGenerate = False
                        ElseIf WorkDR("Generated") = True Or WorkDR("PMMember") = True Then
                            okToGenerate = False
                        ElseIf WorkDR("WOType") > 4 Then
                            okToGenerate = False
                        ElseIf WorkDR("RecurranceInfo") = "None" And WorkDR("WOType") < 5 Then
                            okToGenerate = False
                            If typeIdx = 1 And InterationCnt = 1 Then
                                GenErrors = GenErrors & vbCrLf & "NON COMPATIBLE SETTINGS" & vbCrLf & strMsg
                            End If
                        ElseIf WorkDR("GenerateWhenDone") = True And Not WOStatus(WorkDR("Status")) = "Completed" Then
                            okToGenerate = False
                        ElseIf WorkDR("RecurranceInfo") = "Every XX Units" And InterationCnt = 1 Then
                            okToGenerate = False
                        ElseIf WorkDR("GenerateWhenDone") = True And WOStatus(WorkDR("Status")) = "Completed" And typeIdx < 2 Then
                            If Not IsDBNull(WorkDR("CompletionDate")) Then
                                origStartDate = CDate(WorkDR("CompletionDate"))
                            Else
                                okToGenerate = False
                                strMsg = "Task " & WorkDR("TaskID") & " is set to regenerate when done, has been marked as completed,"
                                strMsg &= " but no completion date was set."
                                If typeIdx = 1 Then GenErrors = GenErrors & vbCrLf & strMsg
                            End If
                        ElseIf WorkDR("RecurranceInfo") = "Every XX Units" And InterationCnt = 2 Then
                            If IsDBNull(WorkDR("RecurXX")) Then
                                okToGenerate = False
                            ElseIf Val(WorkDR("RecurXX")) < 1 Then
                                okToGenerate = False
                            End If
                            okToGenerate = False
                        ElseIf WorkDR("RecurranceInfo") = "Every XX Units" And Not WOStatus(WorkDR("Status")) = "Completed" Then
                            okToGenerate = False
                        ElseIf InStr(WorkDR("RecurranceInfo"), "XX") > 1 Then
                            If IsDBNull(WorkDR("RecurXX")) Then
                                okToGenerate = False
                                strMsg = "Task " & WorkDR("TaskID") & " has a recurring frequency of " & Trim(WorkDR("RecurranceInfo"))
                                strMsg = strMsg & " but no 'Every XX Criteria' was supplied"
                                If typeIdx = 1 And InterationCnt = 1 Then
                                    GenErrors = GenErrors & vbCrLf & "BAD SETUP" & vbCrLf & strMsg
                                End If
                            ElseIf WorkDR("RecurXX") < 1 Then
                                okToGenerate = False
                                strMsg = "Task " & WorkDR("TaskID") & " has a recurring frequency of " & Trim(WorkDR("RecurranceInfo"))
                                strMsg = strMsg & " but the 'Every XX Criteria' has a value of less than 1"
                                If typeIdx = 1 And InterationCnt = 1 Then
                                    GenErrors = GenErrors & vbCrLf & "BAD SETUP" & vbCrLf & strMsg
                                End If
                            End If
                        End If

                        If okToGenerate Then
                            ' setInServiceOnly comes from outside this module. When it is on, a
                            ' task with an asset is generated only if CheckInService finds the
                            ' asset with a non-null True InService. Tasks without an asset are not
                            ' checked.
                            If setInServiceOnly Then
                                If Not IsDBNull(WorkDR("AssetID")) Then
                                    intAssetID = CInt(WorkDR("AssetID"))
                                    okToGenerate = CheckInService(intAssetID)
                                End If
                            End If
                        End If

                        If okToGenerate Then

                            ' DeltaDays is the source's day span, reused below to place the copy's
                            ' second date.
                            DeltaDays = DateDiff(DateInterval.Day, WorkDR("StartDate"), WorkDR("EndDate"))

                            If IsDBNull(WorkDR("RecurXX")) Then
                                intRecurXX = 0
                            Else
                                intRecurXX = WorkDR("RecurXX")
                            End If

                            If WorkDR("RecurranceInfo") = "Every XX Units" Then
                                NewEndDate = DateTime.Now
                            Else
                                ' NewEndDate receives the next start date, and NewStartDate below
                                ' becomes that date plus the span. The copy is made with
                                ' (NewEndDate, NewStartDate) as its (start, end). Example: a
                                ' weekly task running Monday to Wednesday has DeltaDays 2 and gets
                                ' next Monday and next Wednesday.
                                NewEndDate = GetNewDate(WorkDR("RecurranceInfo"), origStartDate, intRecurXX,
                                                        setSkipweekends, WorkDR("TaskID"))
                            End If

                            Dim IsDuplicate As Boolean = False
                            Dim AssetID As String = ""
                            If Not IsDBNull(WorkDR("AssetID")) Then AssetID = WorkDR("AssetID").ToString
                            ' The duplicate test uses the next start date before the time is
                            ' stripped, so a match needs the same subject, the same asset and an
                            ' identical date and time. On a hit the source is still marked
                            ' Generated with ChildID -2, so it is not retried. The message says
                            ' whether that mark was stored.
                            If CheckPossibleDuplicate(NewEndDate, WorkDR("Subject"), AssetID) Then
                                IsDuplicate = True
                                tMsg = "The regeneration of task " & WorkDR("TaskID") &
                                " could possibly create a duplicate work order. This would be a  "
                                tMsg &= "work order with the same subject, same primary asset and same start date. Therefore the operation was canceled."
                                Dim DoNotRegen As Boolean = UpdateOriginalTask2(WorkDR("UniqueID"), ErrReturn, WorkDR("TaskID"))
                                If DoNotRegen Then tMsg &= vbCrLf & "IMPORTANT: This work order was set not to regenerated in the future."
                                If typeIdx = 1 And InterationCnt = 1 Then
                                    GenErrors = GenErrors & vbCrLf & vbCrLf & "POSSIBLE DUPLICATE" & vbCrLf & tMsg
                                End If
                                okToGenerate = False
                            End If

                            If DeltaDays > 0 Then
                                NewStartDate = DateAdd(DateInterval.Day, DeltaDays, NewEndDate)
                            Else
                                NewStartDate = NewEndDate
                            End If

                            ' Each date is turned into short-date text and converted back to a
                            ' Date, which drops the time of day, so the comparison below is by
                            ' calendar day only.
                            origStartDate = FormatDateTime(origStartDate, DateFormat.ShortDate)
                            NewEndDate = FormatDateTime(NewEndDate, DateFormat.ShortDate)
                            NewStartDate = FormatDateTime(NewStartDate, DateFormat.ShortDate)

                            ' When GetNewDate leaves the date on the same day, as with "None", an
                            ' unknown frequency or a zero interval, nothing is generated for this
                            ' row.
                            If NewEndDate <> origStartDate And okToGenerate Then
                                ' The source is marked Generated before the copy exists. If
                                ' marking fails, no copy is made and the source is tried again
                                ' next run. If the copy fails afterwards, the source stays marked
                                ' and is not retried. ChildID is -2 until the copy exists, and is
                                ' then set to the copy's UniqueID.
                                If UpdateOriginalTask2(WorkDR("UniqueID"), ErrReturn, WorkDR("TaskId")) Then
                                    newID = WONewCopy(True, NewEndDate, NewStartDate, WorkDR("UniqueID"))
                                    If newID <> ErrReturn Then UpdateOriginalTask2(WorkDR("UniqueID"), newID, WorkDR("TaskId"))
                                Else
                                    tMsg = "Could not regenrate tasK " & WorkDR("TaskID") & ". As the regenerate flag could not be set!"
                                    GenErrors = GenErrors & vbCrLf & tMsg
                                    newID = ErrReturn
                                End If

                                ' -2 covers both a failed mark and a failed copy. Either way the
                                ' TaskId is added to GenErrors.
                                If newID = ErrReturn Then
                                    strMsg = "There was a problem creating a new work order from Task ID: " & WorkDR("TaskId")
                                    GenErrors = GenErrors & vbCrLf & vbCrLf & strMsg & vbCrLf & vbCrLf
                                End If
                            End If
                        End If
                    End While

                    ' These limits are checked only after a whole query's rows are read, so one
                    ' long pass can run past them. Because NoCreated is never reset, the 100-row
                    ' test can already be met from earlier runs, and then 30 seconds alone
                    ' triggers the stop. With the minimum limit of 2 minutes the second test fires
                    ' after 120 seconds. Either exit skips GenerateByMeter and GeneratePMGroups
                    ' for this run.
                    If NoCreated >= 100 And
                    DateDiff(DateInterval.Second, TimeStartPoint, Now) >= 30 Then

                        tMsg = "100 or more new work orders were 'processed'. To prevent the appearance that the program has quit working "
                        tMsg &= "the generation process was stopped. NOTE: A processed record may or not mean regenerated."
                        GenErrors = GenErrors & vbCrLf & tMsg

                        If Not Trim(GenNewWOs) = "" Then
                            GenErrors = GenErrors & vbCrLf & vbCrLf & "GENERATED WORK ORDERS" & vbCrLf & vbCrLf & GenNewWOs
                        End If

                        WorkCon.Close()
                        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then
                            MsgBox(Str(NoCreated), MsgBoxStyle.OkOnly, "Processed")
                        End If

                        Exit Sub

                    ElseIf DateDiff(DateInterval.Second, TimeStartPoint, Now) > (genTimeLimit * 60) Then

                        tMsg = vbCrLf & "More than " & genTimeLimit.ToString() & " minutes has passed in the generation of new work orders. To prevent the appearance that program has quit working "
                        tMsg &= "the generation process was stopped. NOTE: The regeneration process will resume the next time the module is opened."
                        GenErrors = GenErrors & vbCrLf & tMsg

                        If Not Trim(GenNewWOs) = "" Then
                            GenErrors = GenErrors & vbCrLf & vbCrLf & "GENERATED WORK ORDERS" & vbCrLf & vbCrLf & GenNewWOs
                        End If

                        WorkCon.Close()
                        Exit Sub

                    End If
                End If

                WorkDR.Close()
                WorkCon.Close()

            Next
        Next

        ' Meter and PM group generation run only when all 40 passes finish without a stop exit.
        GenerateByMeter()

        GeneratePMGroups(genDate)

        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then
            MsgBox(Str(NoCreated), MsgBoxStyle.OkOnly, "Processed")
        End If

        WorkCon.Close()

        Exit Sub

L0:

        ' The message includes the query that was current when the error happened. Outside the
        ' matching command line the whole sub ends here.
        strError = Err.Description & vbCrLf & vbCrLf & queryString
        MessageBox.Show(strError & vbCrLf & "Error No." & Err.Number.ToString, "Generate Work Orders", MessageBoxButtons.OK, MessageBoxIcon.Error)
        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then Resume Next
    End Sub

    ''' <summary>
    ''' Generates copies of "Every XX Units" tasks. It first refreshes every task's MeterValue from
    ''' its asset, then walks the ungenerated unit tasks. Each task's dates may be rescheduled based
    ''' on MeterValue against NextMeter. A task with RecurXX, NextMeter, an asset and status 9 is
    ''' copied, and the source is marked with the copy's UniqueID. The first failure to copy or mark
    ''' stops the whole sub.
    ''' </summary>
    Private Sub GenerateByMeter()
        On Error GoTo L0
        Dim qryString As String
        Dim strTaskID As String
        Dim WorkCon As OleDbConnection
        Dim WorkComm As OleDbCommand
        Dim WorkDR As OleDbDataReader
        Dim ErrStr As String
        Dim okToGenerate As Boolean
        Dim strMsg As String
        Const ErrReturn As Integer = -2

        'Setup done update the assets next meter, which is used for the generate by meter tasks
        UpdateAssetMeters()

        'Get next criteria
        qryString = "SELECT *FROM WorkOrders WHERE Generated = False AND AssetID Is Not Null AND "
        ' UpdateAssetMeters has already run at this point, so MeterValue on each row reflects the
        ' asset meter read just now.
        qryString = qryString & "RecurranceInfo = 'Every XX Units' ORDER BY StartDate"

        'Open a connection to the data
        WorkCon = New OleDbConnection(connWork)
        WorkCon.Open()
        WorkComm = New OleDbCommand(qryString, WorkCon)
        WorkDR = WorkComm.ExecuteReader

        okToGenerate = True

        If WorkDR.HasRows Then
            Do While WorkDR.Read()

                ' okToGenerate is reset for each row, so a failed check affects only that row.
                okToGenerate = True

                ' Each missing setting is appended to GenErrors without a leading line break, so
                ' consecutive entries run together on one line.
                If IsDBNull(WorkDR("RecurXX")) Then
                    okToGenerate = False
                    strMsg = WorkDR("TaskID") & " is set to regenerate by meters, however the 'XX Criteria' is missing."
                    GenErrors = GenErrors & "GENERATE BY METERS ERROR" & vbCrLf & strMsg
                ElseIf IsDBNull(WorkDR("NextMeter")) Then
                    strMsg = WorkDR("TaskID") & " is set to regenerate by meters, but the next meter value to reach has not been setup."
                    GenErrors = GenErrors & "GENERATE BY METERS ERROR" & vbCrLf & strMsg
                    okToGenerate = False
                ElseIf IsDBNull(WorkDR("AssetID")) Then
                    okToGenerate = False
                    strMsg = WorkDR("TaskID") & " is set to regenerate by meters, but there is no primary asset assigned."
                    GenErrors = GenErrors & "GENERATE BY METERS ERROR" & vbCrLf & strMsg
                ElseIf WorkDR("Status") <> 9 Then
                    okToGenerate = False
                End If

                'Code checks and updates the dates when they are to far off
                Dim testDate As Date = Today
                ' Rescheduling happens whether or not the row passed the checks above. A future
                ' start with MeterValue at or past NextMeter pulls the dates to today. A start on
                ' or before today with MeterValue below NextMeter parks the task two years out. A
                ' later start that is still within a year, again with MeterValue below NextMeter,
                ' is parked two years out as well.
                If Not IsDBNull(WorkDR("StartDate")) And Not IsDBNull(WorkDR("NextMeter")) Then
                    ' The rescheduled task is logged to GenNewWOs only in this first case, where
                    ' the dates are pulled to today.
                    If WorkDR("StartDate") >= testDate And WorkDR("MeterValue") >= WorkDR("NextMeter") Then
                        If UpdateMeterDates(WorkDR("UniqueID"), WorkDR) Then
                            strMsg = "Task " & WorkDR("TaskID") & " (Generate by Meters) has been rescheduled."
                            GenNewWOs &= strMsg & vbCrLf
                        End If
                    ElseIf WorkDR("StartDate") <= testDate And WorkDR("MeterValue") < WorkDR("NextMeter") Then
                        UpdateMeterDates(WorkDR("UniqueID"), WorkDR, True)
                    ElseIf WorkDR("MeterValue") < WorkDR("NextMeter") Then
                        Dim aYearFromToday As Date = DateAdd(DateInterval.Year, 1, Now)
                        If WorkDR("StartDate") < aYearFromToday Then
                            UpdateMeterDates(WorkDR("UniqueID"), WorkDR, True)
                        End If
                    End If
                End If

                If okToGenerate = True Then

                    ' The copy's dates are compared against the asset's live meter, not the row's
                    ' MeterValue.
                    Dim currentMeter As Double = GetAssetMeter(WorkDR("AssetID"))
                    Dim DeltaDays As Integer = DateDiff(DateInterval.Day, WorkDR("StartDate"), WorkDR("EndDate"))
                    Dim newEndDate, newStartDate As Date
                    Dim NewID As Integer
                    strTaskID = WorkDR("UniqueID").ToString
                    qryString = "SELECT Generated, UniqueID, ChildID FROM WorkOrders WHERE UniqueID = " & strTaskID

                    'Start dates are set at NOW for asset meter tasks
                    Dim useStartDate As Date = Now

                    newEndDate = DateAdd(DateInterval.Day, DeltaDays, useStartDate)
                    ' useStartDate moves two years ahead when the live meter is below NextMeter,
                    ' and WONewCopy is then given that date plus two more years. The copy
                    ' therefore starts now plus two years, or plus four years when the meter is
                    ' below its target. Its end is DeltaDays after that start.
                    If currentMeter < WorkDR("NextMeter") Then
                        useStartDate = DateAdd(DateInterval.Year, 2, useStartDate)
                        newEndDate = DateAdd(DateInterval.Day, DeltaDays, useStartDate)
                    End If

                    NewID = WONewCopy(True, DateAdd(DateInterval.Year, 2, useStartDate), DateAdd(DateInterval.Year, 2, newEndDate),
                                               WorkDR("UniqueID"))

                    ' UpdateOriginalTask2 runs even when the copy failed, so the source is then
                    ' marked Generated with ChildID -2. Either failure shows a message, adds a
                    ' warning to GenErrors and leaves the sub at once, so later rows wait for the
                    ' next run.
                    If UpdateOriginalTask2(WorkDR("UniqueID"), NewID, WorkDR("TaskId")) = False Or NewID = ErrReturn Then
                        strMsg = "Task " & WorkDR("TaskID") & " regenerated, but it could not set the 'Do Not Regenerate flag. "
                        strMsg &= vbCrLf & "IMPORTANT: This should be fixed to prevent duplicates work orders."
                        ErrStr = strMsg & vbCrLf & vbCrLf & "The regeneration process has been stopped."
                        MessageBox.Show(ErrStr, "Generation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        strMsg = vbCrLf & "W A R N I N G" & vbCrLf & strMsg
                        GenErrors = GenErrors & vbCrLf & strMsg
                        Exit Sub
                    End If
                End If
            Loop
        End If
        WorkDR.Close()
        WorkCon.Close()
        Exit Sub

L0:
        ' Only the text is kept in ErrStr; no message is shown and, outside the matching command
        ' line, the sub simply ends.
        ErrStr = Err.Description & vbCrLf & vbCrLf & qryString
        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then Resume Next
    End Sub

    ''' <summary>
    ''' A variant of GenerateByMeter with different rules. Copies start now, or two years out when
    ''' the meter is below NextMeter, with no extra two years. A future start whose meter is reached
    ''' is rescheduled and not copied. A missing NextMeter or asset is reported without blocking the
    ''' copy.
    ''' </summary>
    Private Sub GenerateByMeter_OLD()
        On Error GoTo L0
        Dim qryString As String
        Dim strTaskID As String
        Dim WorkCon As OleDbConnection
        Dim WorkComm As OleDbCommand
        Dim WorkDR As OleDbDataReader
        Dim ErrStr As String
        Dim okToGenerate As Boolean
        Dim strMsg As String
        Const ErrReturn As Integer = -2

        'Setup done update the assets next meter, which is used for the generate by meter tasks
        UpdateAssetMeters()

        'Get next criteria
        qryString = "SELECT *FROM WorkOrders WHERE Generated = False AND AssetID Is Not Null AND "
        qryString = qryString & "RecurranceInfo = 'Every XX Units' ORDER BY StartDate"

        'Open a connection to the data
        WorkCon = New OleDbConnection(connWork)
        WorkCon.Open()
        WorkComm = New OleDbCommand(qryString, WorkCon)
        WorkDR = WorkComm.ExecuteReader

        ' okToGenerate is set True only here, before the loop, so once any row clears it, no later
        ' row is copied in that run.
        okToGenerate = True

        If WorkDR.HasRows Then
            Do While WorkDR.Read()

                If IsDBNull(WorkDR("RecurXX")) Then
                    okToGenerate = False
                    strMsg = WorkDR("TaskID") & " is set to regenerate by meters, however the 'XX Criteria' is missing."
                    GenErrors = GenErrors & "GENERATE BY METERS ERROR" & vbCrLf & strMsg
                ElseIf IsDBNull(WorkDR("NextMeter")) Then
                    strMsg = WorkDR("TaskID") & " is set to regenerate by meters, but the next meter value to reach has not been setup."
                    GenErrors = GenErrors & "GENERATE BY METERS ERROR" & vbCrLf & strMsg
                ElseIf IsDBNull(WorkDR("AssetID")) Then
                    strMsg = WorkDR("TaskID") & " is set to regenerate by meters, but there is no primary asset assigned."
                    GenErrors = GenErrors & "GENERATE BY METERS ERROR" & vbCrLf & strMsg
                ElseIf WorkDR("Status") <> 9 Then
                    okToGenerate = False
                End If

                'Code checks and updates the dates when they are to far off
                If Not IsDBNull(WorkDR("StartDate")) And Not IsDBNull(WorkDR("NextMeter")) Then
                    ' Compares against Now including the time of day, where GenerateByMeter
                    ' compares against Today.
                    If WorkDR("StartDate") > Now And WorkDR("MeterValue") >= WorkDR("NextMeter") Then
                        If UpdateMeterDates(WorkDR("UniqueID"), WorkDR) Then
                            strMsg = "Task " & WorkDR("TaskID") & " (Generate by Meters) has been rescheduled."
                            GenNewWOs &= strMsg & vbCrLf
                        End If
                        okToGenerate = False
                    ElseIf WorkDR("StartDate") <= Now And WorkDR("MeterValue") >= WorkDR("NextMeter") Then
                        UpdateMeterDates(WorkDR("UniqueID"), WorkDR, True)
                    End If
                End If

                If okToGenerate = True Then

                    Dim currentMeter As Double = GetAssetMeter(WorkDR("AssetID"))
                    Dim DeltaDays As Integer = DateDiff(DateInterval.Day, WorkDR("StartDate"), WorkDR("EndDate"))
                    Dim newEndDate, newStartDate As Date
                    Dim NewID As Integer
                    strTaskID = WorkDR("UniqueID").ToString
                    qryString = "SELECT Generated, UniqueID, ChildID FROM WorkOrders WHERE UniqueID = " & strTaskID

                    'Start dates are set at NOW for asset meter tasks
                    newStartDate = Now
                    newEndDate = DateAdd(DateInterval.Day, DeltaDays, newStartDate)
                    If currentMeter < WorkDR("NextMeter") Then
                        newStartDate = DateAdd(DateInterval.Year, 2, newStartDate)
                        newEndDate = DateAdd(DateInterval.Day, DeltaDays, newStartDate)
                    End If

                    ' The copy receives the dates as computed here, so it starts today or two
                    ' years out.
                    NewID = WONewCopy(True, newStartDate, newEndDate, WorkDR("UniqueID"))

                    If UpdateOriginalTask2(WorkDR("UniqueID"), NewID, WorkDR("TaskId")) = False Or NewID = ErrReturn Then
                        strMsg = "Task " & WorkDR("TaskID") & " regenerated, but it could not set the 'Do Not Regenerate flag. "
                        strMsg &= vbCrLf & "IMPORTANT: This should be fixed to prevent duplicates work orders."
                        ErrStr = strMsg & vbCrLf & vbCrLf & "The regeneration process has been stopped."
                        MessageBox.Show(ErrStr, "Generation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        strMsg = vbCrLf & "W A R N I N G" & vbCrLf & strMsg
                        GenErrors = GenErrors & vbCrLf & strMsg
                        Exit Sub
                    End If
                End If

            Loop

        End If

        WorkDR.Close()
        WorkCon.Close()
        Exit Sub

L0:
        ErrStr = Err.Description & vbCrLf & vbCrLf & qryString
        MessageBox.Show(ErrStr, "Generate PM Groups", MessageBoxButtons.OK, MessageBoxIcon.Error)
        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then Resume Next

    End Sub

    ''' <summary>
    ''' Advances each ungenerated PM group whose StartDate is before genDate by one cycle. The next
    ''' start comes from GetNewDate, and the end keeps the group's day span. The member work orders
    ''' are copied to the new dates, then the group record is updated. Each group is read once per
    ''' call, so a group several cycles behind moves forward only one cycle per run.
    ''' </summary>
    Private Sub GeneratePMGroups(ByVal genDate As Date)
        On Error GoTo L0
        Dim IntervalDays, RecurXX As Integer
        Dim oldStart As Date
        Dim newStart, newEnd As Date
        Dim worktype, qryString, WorkCon As String
        Dim WorkComm As OleDbCommand
        Dim WorkCon2 As OleDbConnection
        Dim ErrStr As String
        Dim strGenDate As String
        Dim WorkDR As OleDbDataReader
        Dim LineOK As Boolean = True

        ' Only the date part, month-first, goes into the Access literal, so groups starting
        ' earlier on genDate's own day are not included.
        strGenDate = genDate.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)

        'Get next criteria
        qryString = "SELECT * FROM PM_Groups WHERE (StartDate < #" &
                    strGenDate & "#) AND Generated <> True ORDER BY StartDate"

        'Open a connection to the data
        WorkCon = My.Settings.MCWorkConnectionString
        WorkCon2 = New OleDbConnection(WorkCon)
        WorkCon2.Open()
        WorkComm = New OleDbCommand(qryString, WorkCon2)
        WorkDR = WorkComm.ExecuteReader


        'Establish connection and get data reader
        If WorkDR.HasRows = True Then
            Do While WorkDR.Read()
                LineOK = True

                ' A group with no frequency, "None" or blank text is skipped.
                If IsDBNull(WorkDR("RecurranceInfo")) Then
                    LineOK = False
                ElseIf WorkDR("RecurranceInfo") = "None" Or Trim(WorkDR("RecurranceInfo")) = "" Then
                    LineOK = False
                End If

                ' As in GenerateNewTasks, only frequencies with XX after the first character need
                ' RecurXX of at least 1.
                If InStr(WorkDR("RecurranceInfo"), "XX") > 1 Then
                    If IsDBNull(WorkDR("RecurXX")) Then
                        LineOK = False
                    ElseIf Val(WorkDR("RecurXX")) < 1 Then
                        LineOK = False
                    End If
                End If

                If LineOK = True Then

                    oldStart = WorkDR("StartDate")
                    IntervalDays = DateDiff(DateInterval.Day, WorkDR("StartDate"), WorkDR("EndDate"))

                    If IsDBNull(WorkDR("RecurXX")) Then
                        RecurXX = 0
                    Else
                        RecurXX = WorkDR("RecurXX")
                    End If

                    ' The group's own TaskID column is passed only so GetNewDate can name it in
                    ' its invalid-frequency message.
                    newStart = GetNewDate(WorkDR("RecurranceInfo"), oldStart, RecurXX, setSkipweekends, WorkDR("TaskID"))
                    If IntervalDays > 0 Then
                        newEnd = DateAdd(DateInterval.Day, IntervalDays, newStart)
                    Else
                        newEnd = newStart
                    End If
                    ' An unchanged date, from "None" or an unknown frequency, means neither the
                    ' members nor the group are touched.
                    If newStart <> oldStart Then

                        'Generate work orders and update pm group
                        GeneratePMWorkOrders(WorkDR("GroupID"), newStart, newEnd, oldStart)

                        ' Update PM Master Record (Current Start/End and Next Start/End), create work orders
                        If Not UpdatePM_Master(WorkDR("GroupID"), newStart, newEnd) Then
                            ' A failed group update is logged by Title. The members were already
                            ' copied and marked at this point.
                            ErrStr = "Could not update PM Group " & WorkDR("Title")
                            GenErrors = GenErrors & vbCrLf & "PM Group Regeneration Error" & vbCrLf & ErrStr
                        End If

                    End If
                End If

            Loop

        End If

        WorkDR.Close()
        Exit Sub

L0:
        ErrStr = Err.Description() & vbCrLf & vbCrLf & qryString
        MessageBox.Show(ErrStr, "Generate PM Groups", MessageBoxButtons.OK, MessageBoxIcon.Error)
        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then Resume Next

    End Sub

    ''' <summary>
    ''' Copies each ungenerated member of one PM group to the group's new start and end. Every
    ''' member gets the same two dates rather than its own offset. A member already starting on
    ''' newStart is left alone. A successful copy marks the member with the new UniqueID, and a
    ''' failed copy (-2) is logged without marking it.
    ''' </summary>
    Private Sub GeneratePMWorkOrders(ByVal GroupID As Integer, ByVal newStart As Date, ByVal newEnd As Date, ByVal oldStart As Date)
        'Purpose: Get all the work orders for the given PM group to copy and set up with new dates.
        Const ErrReturn As Integer = -2
        Dim newWorkID As Integer = -1
        Dim origWorkID As Integer = ErrReturn
        Dim qryString, WorkCon As String
        Dim WorkComm As OleDbCommand
        Dim WorkCon2 As OleDbConnection
        Dim WorkDR As OleDbDataReader
        Dim ErrStr, newErr, newErr2 As String

        ' The GroupID is an Integer, so the concatenated condition holds only digits.
        qryString = "SELECT * FROM WorkOrders WHERE (PMGroupID = " & GroupID.ToString & ") AND (PMMember= True) "
        qryString &= "AND (Generated = False) ORDER BY StartDate"
        WorkCon = My.Settings.MCWorkConnectionString

        WorkCon2 = New OleDbConnection(WorkCon)
        Try
            WorkCon2.Open()
        Catch expErr As Exception
            MessageBox.Show(expErr.Message, "Generate PM Work Orders (Open)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        'Establish connection and get data reader
        WorkComm = New OleDbCommand(qryString, WorkCon2)
        WorkDR = WorkComm.ExecuteReader

        'Copy entire cycle of work orders
        If WorkDR.HasRows = True Then
            Do While WorkDR.Read()
                If newStart <> WorkDR("StartDate") Then
                    newWorkID = WONewCopy(True, newStart, newEnd, WorkDR("UniqueID"))

                    ' origWorkID holds -2, the failure value returned by WONewCopy.
                    If Not newWorkID = origWorkID Then
                        If Not UpdateOriginalTask2(WorkDR("UniqueID"), newWorkID) Then
                            newErr = "There was a problem creating a new work order from Task ID: " & WorkDR("TaskId")
                            GenErrors = GenErrors & vbCrLf & "PM Group Error" & vbCrLf & newErr
                        End If
                    Else
                        newErr2 = "There was a problem creating a new work order from Task ID: " & WorkDR("TaskId")
                        GenErrors = GenErrors & vbCrLf & "PM Group Error" & vbCrLf & newErr2
                    End If
                End If

            Loop

        End If

        WorkDR.Close()
    End Sub

    ''' <summary>
    ''' Shows one message box for each WorkOrders column name, the same names WONewCopy matches its
    ''' Select Case branches against.
    ''' </summary>
    Public Sub ReadColumns()
        Dim WorkCon As String
        Dim WorkCon2 As OleDbConnection
        Dim WorkComm As OleDbCommand
        Dim WorkDR As OleDbDataReader
        Dim TableSchema As DataTable

        WorkCon = WOData.WOConnect
        WorkCon2 = New OleDbConnection(WorkCon)
        WorkComm = New OleDbCommand

        Try
            WorkCon2.Open()
        Catch expErr As Exception
            MessageBox.Show(expErr.Message, "Get Task Types (Open)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


        WorkComm.Connection = WorkCon2


        WorkComm.CommandText = "SELECT * FROM WorkOrders"

        WorkDR = WorkComm.ExecuteReader(CommandBehavior.KeyInfo)
        TableSchema = WorkDR.GetSchemaTable()

        For Each dr As DataRow In TableSchema.Rows
            MsgBox(dr("BaseColumnName").ToString)
        Next
        WorkDR.Close()
        WorkCon2.Close()

    End Sub

    ''' <summary>
    ''' Copies a work order's WOParts rows under a new WorkID. Source rows come from
    ''' WOData.WODataReader and are added as new rows to a SyraTia table. The adapter's SELECT for
    ''' the new WorkID is never filled; it only gives the command builder the columns to build
    ''' INSERT and UPDATE from. Added rows make Update run INSERTs. Returns False for a negative
    ''' FromRec or when the save throws.
    ''' </summary>
    Private Function CopyWOParts(ByVal FromRec As Integer, ByVal NewRec As Integer) As Boolean
        Dim rtnBool As Boolean = False
        Dim dbAdapter As OleDbDataAdapter
        Dim cmdText, selStr As String
        Dim MCData As SyraTia
        Dim dbUpdate As OleDbCommandBuilder
        Dim drWOParts As OleDbDataReader
        Dim newRow As DataRow

        ' A negative source ID returns False with nothing copied.
        If FromRec < 0 Then Exit Function

        ' Both IDs are Integers, so these statements contain only digits after "WorkID =".
        selStr = "SELECT * FROM WOParts WHERE WorkID = " & FromRec.ToString
        cmdText = "SELECT * FROM WOParts WHERE WorkID = " & NewRec.ToString
        drWOParts = WOData.WODataReader(selStr)

        dbAdapter = New OleDbDataAdapter(cmdText, WOData.WOConnect)
        MCData = New SyraTia

        If drWOParts.HasRows Then
            Do While drWOParts.Read()
                ' Parts are copied with CheckedOut reset to False. Null quantities and
                ' descriptions are left at the new row's defaults.
                newRow = MCData.Tables("WOParts").NewRow
                newRow.BeginEdit()
                newRow("WorkID") = NewRec
                newRow("PartID") = drWOParts("PartID")
                newRow("CheckedOut") = False
                If Not IsDBNull(drWOParts("QtyNeed")) Then newRow("QtyNeed") = drWOParts("QtyNeed")
                If Not IsDBNull(drWOParts("Description")) Then newRow("Description") = drWOParts("Description")
                newRow.EndEdit()
                MCData.Tables("WOParts").Rows.Add(newRow)
            Loop
        End If

        drWOParts.Close()

        Try
            ' Errors while reading the source rows happen before this Try and go to the caller's
            ' error handling, WONewCopy's On Error.
            dbUpdate = New OleDbCommandBuilder(dbAdapter)
            dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand()
            dbAdapter.InsertCommand = dbUpdate.GetInsertCommand()
            dbAdapter.Update(MCData, "WOParts")
            MCData.AcceptChanges()
            rtnBool = True
        Catch exErr As Exception
            MessageBox.Show(exErr.Message, "Copy WO Parts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            rtnBool = False
        End Try

        CopyWOParts = rtnBool
    End Function

    ''' <summary>
    ''' Same pattern as CopyWOParts for WOLabor: LaborID is copied, and HoursNeed and Mechanic are
    ''' copied when not null.
    ''' </summary>
    Private Function CopyWOLabor(ByVal FromRec As Integer, ByVal NewRec As Integer) As Boolean
        Dim rtnBool As Boolean = False
        Dim dbAdapter As OleDbDataAdapter
        Dim cmdText, selStr As String
        Dim MCData As SyraTia
        Dim dbUpdate As OleDbCommandBuilder
        Dim drWOParts As OleDbDataReader
        Dim newRow As DataRow

        If FromRec < 0 Then Exit Function

        selStr = "SELECT * FROM WOLabor WHERE WorkID = " & FromRec.ToString
        cmdText = "SELECT * FROM WOLabor WHERE WorkID = " & NewRec.ToString
        drWOParts = WOData.WODataReader(selStr)

        dbAdapter = New OleDbDataAdapter(cmdText, WOData.WOConnect)
        MCData = New SyraTia

        If drWOParts.HasRows Then
            Do While drWOParts.Read()
                newRow = MCData.Tables("WOLabor").NewRow
                newRow.BeginEdit()
                newRow("WorkID") = NewRec
                newRow("LaborID") = drWOParts("LaborID")
                If Not IsDBNull(drWOParts("HoursNeed")) Then newRow("HoursNeed") = drWOParts("HoursNeed")
                If Not IsDBNull(drWOParts("Mechanic")) Then newRow("Mechanic") = drWOParts("Mechanic")
                newRow.EndEdit()
                MCData.Tables("WOLabor").Rows.Add(newRow)
            Loop
        End If

        drWOParts.Close()

        Try
            dbUpdate = New OleDbCommandBuilder(dbAdapter)
            dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand()
            dbAdapter.InsertCommand = dbUpdate.GetInsertCommand()
            dbAdapter.Update(MCData, "WOLabor")
            MCData.AcceptChanges()
            rtnBool = True
        Catch exErr As Exception
            MessageBox.Show(exErr.Message, "Copy WO Labor", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            rtnBool = False
        End Try

        CopyWOLabor = rtnBool
    End Function

    ''' <summary>
    ''' Same pattern as CopyWOParts for WOAssets: AssetID is copied, and AssetRef, AssetName and
    ''' AssetType are copied when not null.
    ''' </summary>
    Private Function CopyWOAssets(ByVal FromRec As Integer, ByVal NewRec As Integer) As Boolean
        Dim rtnBool As Boolean = False
        Dim dbAdapter As OleDbDataAdapter
        Dim cmdText, selStr As String
        Dim MCData As SyraTia
        Dim dbUpdate As OleDbCommandBuilder
        Dim drWOParts As OleDbDataReader
        Dim newRow As DataRow

        If FromRec < 0 Then Exit Function

        selStr = "SELECT * FROM WOAssets WHERE WorkID = " & FromRec.ToString
        cmdText = "SELECT * FROM WOAssets WHERE WorkID = " & NewRec.ToString
        drWOParts = WOData.WODataReader(selStr)

        dbAdapter = New OleDbDataAdapter(cmdText, WOData.WOConnect)
        MCData = New SyraTia

        If drWOParts.HasRows Then
            Do While drWOParts.Read()
                newRow = MCData.Tables("WOAssets").NewRow
                newRow.BeginEdit()
                newRow("WorkID") = NewRec
                newRow("AssetID") = drWOParts("AssetID")
                If Not IsDBNull(drWOParts("AssetRef")) Then newRow("AssetRef") = drWOParts("AssetRef")
                If Not IsDBNull(drWOParts("AssetName")) Then newRow("AssetName") = drWOParts("AssetName")
                If Not IsDBNull(drWOParts("AssetType")) Then newRow("AssetType") = drWOParts("AssetType")
                newRow.EndEdit()
                MCData.Tables("WOAssets").Rows.Add(newRow)
            Loop
        End If

        drWOParts.Close()

        Try
            dbUpdate = New OleDbCommandBuilder(dbAdapter)
            dbAdapter.InsertCommand = dbUpdate.GetInsertCommand
            dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand()
            dbAdapter.Update(MCData, "WOAssets")
            MCData.AcceptChanges()
            rtnBool = True
        Catch exErr As Exception
            MessageBox.Show(exErr.Message, "Copy WO Assets", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            rtnBool = False
        End Try

        CopyWOAssets = rtnBool
    End Function

    ''' <summary>
    ''' Same pattern as CopyWOParts for WOInstructions: InstructID is copied, and Title and Sequence
    ''' are copied when not null.
    ''' </summary>
    Private Function CopyWOInstructions(ByVal FromRec As Integer, ByVal NewRec As Integer) As Boolean
        Dim rtnBool As Boolean = False
        Dim dbAdapter As OleDbDataAdapter
        Dim cmdText, selStr As String
        Dim MCData As SyraTia
        Dim dbUpdate As OleDbCommandBuilder
        Dim drWOParts As OleDbDataReader
        Dim newRow As DataRow

        ' Unlike the other copy helpers, a negative source ID here shows a message before
        ' returning False.
        If FromRec < 0 Then
            MessageBox.Show("Could not copy instructions. From Unique ID Not specified.", "Copy WO Instructions", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        selStr = "SELECT * FROM WOInstructions WHERE WorkID = " & FromRec.ToString
        cmdText = "SELECT * FROM WOInstructions WHERE WorkID = " & NewRec.ToString
        drWOParts = WOData.WODataReader(selStr)

        dbAdapter = New OleDbDataAdapter(cmdText, WOData.WOConnect)
        MCData = New SyraTia

        If drWOParts.HasRows Then
            Do While drWOParts.Read()
                newRow = MCData.Tables("WOInstructions").NewRow
                newRow.BeginEdit()
                newRow("WorkID") = NewRec
                newRow("InstructID") = drWOParts("InstructID")
                If Not IsDBNull(drWOParts("Title")) Then newRow("Title") = drWOParts("Title")
                If Not IsDBNull(drWOParts("Sequence")) Then newRow("Sequence") = drWOParts("Sequence")
                newRow.EndEdit()
                MCData.Tables("WOInstructions").Rows.Add(newRow)
            Loop
        End If

        drWOParts.Close()

        Try
            dbUpdate = New OleDbCommandBuilder(dbAdapter)
            dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand()
            dbAdapter.InsertCommand = dbUpdate.GetInsertCommand
            dbAdapter.Update(MCData, "WOInstructions")
            MCData.AcceptChanges()
            rtnBool = True
        Catch exErr As Exception
            ' Besides the message box, a save failure is recorded in GenErrors so it appears in
            ' the generation report.
            GenErrors &= vbCrLf & "Copy WO Instructions: " & exErr.Message
            MessageBox.Show(exErr.Message, "Copy WO Instructions", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            rtnBool = False
        End Try

        Return rtnBool
    End Function

    ''' <summary>
    ''' Copies attachment rows whose ParentID is the source work order under the new ID. Only the
    ''' listed columns are read and saved, and AttachID is not set on the new rows.
    ''' </summary>
    Private Function CopyWOAttachments(ByVal FromRec As Integer, ByVal NewRec As Integer) As Boolean
        Dim rtnBool As Boolean = False
        Dim dbAdapter As OleDbDataAdapter
        Dim cmdText, selStr As String
        Dim MCData As SyraTia
        Dim dbUpdate As OleDbCommandBuilder
        Dim drWOParts As OleDbDataReader
        Dim newRow As DataRow
        Dim strColumns As String

        If FromRec < 0 Then Exit Function

        strColumns = "AttachID, Link, AttType, ParentID, Description, Module"
        selStr = "SELECT " & strColumns & " FROM Attachments WHERE ParentID = " & FromRec.ToString
        cmdText = "SELECT " & strColumns & " FROM Attachments WHERE ParentID = " & NewRec.ToString
        drWOParts = WOData.WODataReader(selStr)

        dbAdapter = New OleDbDataAdapter(cmdText, WOData.WOConnect)
        MCData = New SyraTia

        If drWOParts.HasRows Then
            Do While drWOParts.Read
                newRow = MCData.Tables("Attachments").NewRow
                newRow.BeginEdit()
                newRow("ParentID") = NewRec
                If Not IsDBNull(drWOParts("Description")) Then newRow("Description") = drWOParts("Description")
                If Not IsDBNull(drWOParts("Module")) Then newRow("Module") = drWOParts("Module")
                If Not IsDBNull(drWOParts("Link")) Then newRow("Link") = drWOParts("Link")
                If Not IsDBNull(drWOParts("AttType")) Then newRow("AttType") = drWOParts("AttType")
                newRow.EndEdit()
                MCData.Tables("Attachments").Rows.Add(newRow)
            Loop
        End If

        drWOParts.Close()

        Try
            dbUpdate = New OleDbCommandBuilder(dbAdapter)
            ' Only UPDATE is set explicitly. The command builder still supplies the INSERT these
            ' added rows need, because it generates any command the adapter lacks at update time.
            dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand
            dbAdapter.Update(MCData, "Attachments")
            MCData.AcceptChanges()
            rtnBool = True
        Catch exErr As Exception
            MessageBox.Show(exErr.Message, "Copy WO Attachments", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            rtnBool = False
        End Try

        CopyWOAttachments = rtnBool
    End Function

    ''' <summary>
    ''' Returns the asset's InService flag from the Equipment table in the connMain database. A
    ''' missing asset, a null flag or a failed open all give False.
    ''' </summary>
    Private Function CheckInService(ByRef AssetUID As Integer) As Boolean
        Dim rtnBool As Boolean = False
        Dim cmdText As String
        Dim cmdConnect As OleDbConnection
        Dim cmdRunIt As OleDbCommand
        Dim drWorkOrders As OleDbDataReader

        'Open a connection to the data
        cmdText = "SELECT InService, EquipID FROM Equipment WHERE EquipID = " & AssetUID.ToString
        cmdConnect = New OleDbConnection(connMain)

        Try
            cmdConnect.Open()
        Catch exErr As Exception
            MessageBox.Show(exErr.Message, "CheckInService", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try

        cmdRunIt = New OleDbCommand(cmdText, cmdConnect)
        drWorkOrders = cmdRunIt.ExecuteReader()

        If drWorkOrders.HasRows Then
            drWorkOrders.Read()
            If Not IsDBNull(drWorkOrders("InService")) Then
                rtnBool = drWorkOrders("InService")
            End If
        End If

        drWorkOrders.Close()
        cmdConnect.Close()
        Return rtnBool
    End Function

    ''' <summary>
    ''' Returns True when a work order already exists with exactly this StartDate, down to the
    ''' second, the same Subject and, when given, the same AssetID. Any error returns False, which
    ''' callers read as "no duplicate".
    ''' </summary>
    Private Function CheckPossibleDuplicate(ByVal cStartDate As Date, ByVal cSubject As String, Optional ByVal AssetUID As String = "") As Boolean
        Dim rtnBool As Boolean = False
        Dim cmdConnect As OleDbConnection
        Dim cmdRunIt As OleDbCommand
        Dim drWorkOrders As OleDbDataReader
        Dim cmdText As String
        Dim strDays As String = Format(cStartDate, "MM/dd/yy")
        ' The date is embedded as an invariant, month-first Access literal. Subject and AssetID go
        ' through positional ? parameters added in the same order as the placeholders.
        cmdText = "SELECT Subject, StartDate, TaskID, AssetID FROM WorkOrders " &
                  "WHERE StartDate = #" & cStartDate.ToString(Globalization.CultureInfo.InvariantCulture) & "# AND "
        If Trim(AssetUID) = "" Then
            cmdText &= "Subject = ? ORDER BY StartDate"
        Else
            cmdText &= "Subject = ? AND " &
                    "AssetID = ? ORDER BY StartDate"
        End If

        cmdConnect = New OleDbConnection(connWork)

        Try
            Try
                cmdConnect.Open()
            Catch exErr As Exception
                MessageBox.Show(exErr.Message, "CheckPossibleDuplicate Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return rtnBool
            End Try

            cmdRunIt = New OleDbCommand(cmdText, cmdConnect)
            ' A Nothing subject is sent as an empty string. A non-numeric AssetUID makes CInt
            ' throw, which the outer Catch turns into False.
            cmdRunIt.Parameters.AddWithValue("@Subject", If(cSubject, ""))
            If Not Trim(AssetUID) = "" Then cmdRunIt.Parameters.AddWithValue("@AssetID", CInt(AssetUID))
            drWorkOrders = cmdRunIt.ExecuteReader()

            ' Any returned row counts as a duplicate.
            If drWorkOrders.HasRows Then rtnBool = True
            drWorkOrders.Close()
        Catch exErr As Exception
            If Microsoft.VisualBasic.Command() = "MSFenlemex" Then
                MessageBox.Show(exErr.Message & vbCrLf & vbCrLf & cmdText, "Check Dublicates", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            rtnBool = False
        Finally
            cmdConnect.Close()
        End Try

        Return rtnBool
    End Function

    ''' <summary>
    ''' Runs one UPDATE that sets WOType 9 on every ungenerated work order with frequency "None" and
    ''' WOType below 5, and logs the count to GenErrors. TaskGuid only decides whether the update
    ''' runs at all (an empty Guid returns False) and does not limit which rows change. Returns True
    ''' after the update.
    ''' </summary>
    Private Function ChangeToRepairType(ByVal TaskGuid As Guid) As Boolean
        'Change regenerated Task(s) to Rep[Work] Order type (Clear up incorrect setups)
        'Requested on 11/08/2018
        On Error GoTo L0
        Dim rtnBool As Boolean = False

        If TaskGuid = Guid.Empty Then Exit Function

        Dim qryString As String = "SELECT * FROM WorkOrders"
        Dim updateSQLStr As String = "UPDATE WorkOrders SET WOType = @WOType "
        ' The row count reported in GenErrors covers every row this WHERE clause matches across
        ' the table.
        updateSQLStr &= "WHERE (Generated <> 'True') AND (RecurranceInfo = 'None') AND (WOType < '5')"

        Dim dbAdapter As OleDbDataAdapter = New OleDbDataAdapter(qryString, WOData.WOConnect)
        Dim dbConnect As OleDbConnection = New OleDbConnection(WOData.WOConnect)

        Dim cmdText As String = updateSQLStr
        Using cmdConnect As OleDbConnection = New OleDbConnection(WOData.WOConnect)
            Dim OleDbComm As OleDbCommand = New OleDbCommand(cmdText, cmdConnect)
            OleDbComm.Parameters.AddWithValue("@WOType", 9)
            cmdConnect.Open()

            Dim numChangedRows As Integer = OleDbComm.ExecuteNonQuery()
            Dim tmpStr As String = "There were " & numChangedRows.ToString & " work orders setup as a recurring work order types, but had no matching recurring frequency assigned."
            tmpStr &= vbCrLf & "The program converted these work order to a 'Standard Work Order' types."
            GenErrors &= vbCrLf & tmpStr

        End Using

        Return True

' Outside the matching command line an error returns False with no message.
L0:
        If Microsoft.VisualBasic.Command() = "MSFenlemex" Then
            Dim errStr As String = "Could not update work order type."
            Dim iReply As Short = CType(MessageBox.Show(errStr & vbCrLf & vbCrLf & Err.Description, "Change Work Order Type", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error, MessageBoxDefaultButton.Button3), Short)
            If iReply = 5 Then
                Resume Next
            End If
            If iReply = 3 Then
                Exit Function
            Else
                Resume
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns the Equipment MeterValue for an asset from the WOData.MainConnect database. It
    ''' returns -1 for a negative ID, a failed open, a missing asset or a null meter. Callers add
    ''' RecurXX to the result, so -1 flows into NextMeter.
    ''' </summary>
    Private Function GetAssetMeter(ByVal AssetID As Integer) As Double
        GetAssetMeter = -1
        If Not AssetID > -1 Then Exit Function

        Dim cmdText As String
        Dim cmdConnect As OleDbConnection
        Dim cmdRunIt As OleDbCommand
        Dim drWorkOrders As OleDbDataReader
        Dim rtnbDouble As Double = -1

        'Open a connection to the data
        cmdText = "SELECT MeterValue, EquipID FROM Equipment WHERE EquipID = " & AssetID.ToString
        cmdConnect = New OleDbConnection(WOData.MainConnect)

        Try
            cmdConnect.Open()
            cmdRunIt = New OleDbCommand(cmdText, cmdConnect)
            drWorkOrders = cmdRunIt.ExecuteReader()
        Catch exErr As Exception
            MessageBox.Show(exErr.Message, "Get Asset Meter", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try


        If drWorkOrders.HasRows Then
            drWorkOrders.Read()
            If Not IsDBNull(drWorkOrders("MeterValue")) Then
                rtnbDouble = drWorkOrders("MeterValue")
            End If
        End If

        drWorkOrders.Close()
        cmdConnect.Close()
        Return rtnbDouble
    End Function

    ''' <summary>
    ''' Reads the generation time limit in minutes from the 13th character of PMOpts in the first
    ''' WOSettings row. A digit "5" gives 5 minutes, and a non-digit gives 0, which is raised to the
    ''' minimum of 2. Results therefore range from 2 to 9, and an open failure also returns 2.
    ''' </summary>
    Private Function GetTimeLimit() As Integer
        Dim rtnbVal As Integer = 2
        Dim cmdText As String
        Dim cmdConnect As OleDbConnection
        Dim cmdRunIt As OleDbCommand
        Dim drWorkOrders As OleDbDataReader

        'Open a connection to the data
        cmdText = "SELECT PMOpts FROM WOSettings"
        cmdConnect = New OleDbConnection(WOData.WOConnect)

        Try
            cmdConnect.Open()
            cmdRunIt = New OleDbCommand(cmdText, cmdConnect)
            drWorkOrders = cmdRunIt.ExecuteReader()
        Catch exErr As Exception
            MessageBox.Show(exErr.Message, "Get Asset Meter", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return rtnbVal
        End Try

        If drWorkOrders.HasRows Then
            drWorkOrders.Read()
            ' Val reads only the leading number, and a single character can hold only one digit,
            ' so 9 is the largest value.
            rtnbVal = CInt(Val(Mid(drWorkOrders("PMOpts"), 13, 1)))
        End If

        If rtnbVal < 2 Then rtnbVal = 2

        Return rtnbVal

    End Function

    ''' <summary>
    ''' A variant of UpdateMeterDates that edits the row through a data adapter instead of a
    ''' parameterized UPDATE. The new start is Now, keeping the time of day, rather than Today. It
    ''' returns False for a negative TaskID or when any step throws.
    ''' </summary>
    Private Function Update_MeterDates(ByVal TaskID As Integer, ByVal rdr As OleDbDataReader, Optional ByVal MeterNotSatisfied As Boolean = False) As Boolean
        Dim taskResult As Boolean = False
        Dim dbAdapter As OleDbDataAdapter
        Dim cmdText As String
        Dim daysBetwween As Integer
        Dim stDate, newEndDate As Date
        Dim dbTable As System.Data.DataRow
        Dim MCDataSet As SyraTia
        Dim dbUpdate As OleDbCommandBuilder
        Dim strID As String

        If TaskID < 0 Then Exit Function

        daysBetwween = DateDiff(DateInterval.Day, rdr("StartDate"), rdr("EndDate"))
        stDate = Now
        newEndDate = DateAdd(DateInterval.Day, daysBetwween, stDate)
        If MeterNotSatisfied Then
            stDate = DateAdd(DateInterval.Year, 2, Now)
            newEndDate = DateAdd(DateInterval.Day, daysBetwween, stDate)
        End If

        'Module and set up the data adapter
        cmdText = "SELECT UniqueID, StartDate, EndDate FROM WorkOrders WHERE UniqueID = " & TaskID.ToString
        dbAdapter = New OleDbDataAdapter(cmdText, connWork)
        MCDataSet = New SyraTia

        Try
            dbAdapter.Fill(MCDataSet, "WorkOrders")
            strID = TaskID.ToString  'Add the task id to the string id
            dbTable = MCDataSet.Tables("WorkOrders").Rows.Find(strID)
            dbTable.BeginEdit()
            dbTable("StartDate") = stDate
            dbTable("EndDate") = newEndDate
            dbTable.EndEdit()
            dbUpdate = New OleDbCommandBuilder(dbAdapter)
            dbAdapter.UpdateCommand = dbUpdate.GetUpdateCommand()
            ' Row update failures are recorded on the row instead of thrown, so taskResult can be
            ' True even when the database row was not changed.
            dbAdapter.ContinueUpdateOnError = True
            dbAdapter.Update(MCDataSet, "WorkOrders")
            MCDataSet.AcceptChanges()
            taskResult = True
        Catch expErr As Exception
            MessageBox.Show(expErr.Message, "Update Meter Dates", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Return taskResult
    End Function

End Module
