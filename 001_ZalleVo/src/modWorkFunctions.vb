''' <summary>
''' Shared helpers for work-order handling. Module-level fields hold the settings row loaded from
''' WOSettings, lookup functions turn stored indexes into display text, and small query functions
''' fetch single values (names, prices, meter readings, instruction text) by record ID. GetTaskTypes
''' must run before anything reads TaskType or the set* fields, and it inserts a default settings
''' row through CreateWOSettings when the table is empty. NewTaskID reads and advances the NextWO
''' counter, using CheckIDIsUnique to step past numbers already in WorkOrders. WOLaborCosts and
''' WOPartsCosts call the per-row price lookups, and SaveToHistory combines HistoryString, PartsUsed
''' and LaborUsed into equipment log entries. Most query functions open and close their own OleDb
''' connection and report failures in a message box; FillWOQuickCombo rethrows instead, and
''' AutoNoReset and GetCurrentMeter exit quietly.
''' </summary>
Module modWorkFunctions
    ''' <summary>
    ''' Set from the DefStart column by GetTaskTypes and left at its previous value when that column
    ''' is null; setEndTime below comes from DefEnd the same way.
    ''' </summary>
    Public setStartTime As String
    Public setEndTime As String
    ''' <summary>
    ''' Loaded from the SkipWeekends column, and setInServiceOnly from InServiceOnly, both through
    ''' CBool and only when the column is not null.
    ''' </summary>
    Public setSkipWeekends As Boolean
    Public setInServiceOnly As Boolean
    ''' <summary>
    ''' Read from DaysAdvance, falling back to 30 when that column is null; a new settings row from
    ''' CreateWOSettings also stores 30.
    ''' </summary>
    Public setDaysInAdvance As Integer

    ''' <summary>
    ''' setWOControl and setPMControl are copied as text from WOControlNo and PMControlNo; each
    ''' keeps its previous value when its column is null.
    ''' </summary>
    Public setWOControl As String
    Public setPMControl As String

    ''' <summary>
    ''' Loaded from the UseDefined column, while setUser1 and setUser2 come from the User1 and User2
    ''' columns.
    ''' </summary>
    Public setUseUser As Boolean
    Public setUser1 As String
    Public setUser2 As String
    ''' <summary>
    ''' Loaded from the PMUseComments column, not from a column with a matching name.
    ''' </summary>
    Public setUseCustom As Boolean
    Public setComments As String

    ''' <summary>
    ''' Option strings copied verbatim from the PMOpts and WOOpts columns; a settings row created by
    ''' CreateWOSettings stores a twenty-character string of 1s and 0s in each.
    ''' </summary>
    Public setPMOpts As String
    Public setWOOpts As String

    ''' <summary>
    ''' Loaded from the UseAudits column.
    ''' </summary>
    Public setUseAudit As Boolean

    Public GenErrors As String
    Public GenNewWOs As String

    Public DicPath As String
    Public SettingsGuid As Guid
#Region "Settings"
    ''' <summary>
    ''' Twelve task-type names, indexes 0 to 11, filled by GetTaskTypes from PM1-PM4,
    ''' Contract1-Contract2 and WO1-WO6 in that order; HistoryString indexes it with a work order's
    ''' WOType.
    ''' </summary>
    Public TaskType(11) As String
#Region "Lookups"
    ''' <summary>
    ''' Choose is one-based, so FreqIndex 0 maps to the first text and valid indexes run 0 to 15;
    ''' FreqIndex 9 becomes Choose(10) = "Monthly", and any index outside that range makes Choose
    ''' return Nothing.
    ''' </summary>
    Public Function RecurFrequencies(ByVal FreqIndex As Integer) As String
        RecurFrequencies = Choose(FreqIndex + 1, "None", "Every XX Units", "Every XX Days", "XX Days (Mon-Fri)", "Daily", "Daily (Mon-Fri)", "Weekly", "Bi-Weekly", _
                                          "Every XX Weeks", "Monthly", "Bi-Monthly", "Every XX Months", "Quarterly", "Semi-Annually", "Annually", "Every XX Years")
    End Function
    ''' <summary>
    ''' Maps a stored status index 0 to 11 to its label through one-based Choose, so StatusIndex 8
    ''' yields "In-Progress"; out-of-range indexes return Nothing.
    ''' </summary>
    Public Function WOStatus(ByVal StatusIndex As Integer) As String

        WOStatus = Choose(StatusIndex + 1, "New Request", "Waiting Approval", "Waiting on Parts", "Waiting on Labor", "Waiting on Production", "Waiting on Contractor", _
                          "On Hold (General)", "Ready", "In-Progress", "Completed", "Disapproved", "Other")

    End Function


#End Region
#Region "Settings"

    ''' <summary>
    ''' Reads only the first WOSettings row into TaskType and the set* fields. With no row at all,
    ''' it fills TaskType with built-in names, asks CreateWOSettings to insert a default row, and
    ''' returns without touching the other settings. With a row, each optional column is applied
    ''' only when not null, so a null leaves the field at whatever it held before. An open failure
    ''' shows a message and changes nothing, and a read error shows a message and stops at the
    ''' failing column.
    ''' </summary>
    Public Sub GetTaskTypes()
        Dim stSQL As String = "SELECT * FROM WOSettings"
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        Try
            ' Empty-table path: the in-memory names are set before the insert, so TaskType is
            ' populated whatever CreateWOSettings returns.
            If Not myReader.HasRows Then
                TaskType(0) = "Planned Maintenance"
                TaskType(1) = "Recurring Inspection"
                TaskType(2) = "Recurring Calibration"
                TaskType(3) = "Recurring Mini-PM"
                TaskType(4) = "Contracted PM"
                TaskType(5) = "Contracted Work Order"
                TaskType(6) = "Safety - Imminent Danger"
                TaskType(7) = "Safety - Safety Hazard"
                TaskType(8) = "Safety - Safety Concern"
                TaskType(9) = "Standard Work Order"
                TaskType(10) = "Emergency Repair"
                TaskType(11) = "Urgent Repair"
                myReader.Close()

                ' Inserting a default row lets the next GetTaskTypes call take the read path
                ' below; the method exits here whether or not the insert succeeded.
                Dim boolCreated As Boolean = CreateWOSettings()
                myReader.Close()
                Exit Sub
            End If
            myReader.Read()

            ' The twelve name columns are assigned without a null check, so a null in any of them
            ' raises into the catch, and every setting after it is left unread.
            TaskType(0) = myReader.Item("PM1")
            TaskType(1) = myReader.Item("PM2")
            TaskType(2) = myReader.Item("PM3")
            TaskType(3) = myReader.Item("PM4")
            TaskType(4) = myReader.Item("Contract1")
            TaskType(5) = myReader.Item("Contract2")
            TaskType(6) = myReader.Item("WO1")
            TaskType(7) = myReader.Item("WO2")
            TaskType(8) = myReader.Item("WO3")
            TaskType(9) = myReader.Item("WO4")
            TaskType(10) = myReader.Item("WO5")
            TaskType(11) = myReader.Item("WO6")
            ' DaysAdvance is the only optional column with a fallback value; the others keep their
            ' previous in-memory value when null.
            If Not IsDBNull(myReader.Item("DaysAdvance")) Then
                setDaysInAdvance = CInt(myReader.Item("DaysAdvance"))
            Else : setDaysInAdvance = 30
            End If
            If Not IsDBNull(myReader.Item("DefEnd")) Then
                setEndTime = myReader.Item("DefEnd")
            End If
            If Not IsDBNull(myReader.Item("InServiceOnly")) Then
                setInServiceOnly = CBool(myReader.Item("InServiceOnly"))
            End If
            If Not IsDBNull(myReader.Item("PMControlNo")) Then
                setPMControl = CStr(myReader.Item("PMControlNo"))
            End If
            If Not IsDBNull(myReader.Item("WOControlNo")) Then
                setWOControl = CStr(myReader.Item("WOControlNo"))
            End If

            If Not IsDBNull(myReader.Item("PMOpts")) Then
                setPMOpts = CStr(myReader.Item("PMOpts"))
            End If

            If Not IsDBNull(myReader.Item("SkipWeekends")) Then
                setSkipWeekends = CBool(myReader.Item("SkipWeekends"))
            End If
            If Not IsDBNull(myReader.Item("DefStart")) Then
                setStartTime = CStr(myReader.Item("DefStart"))
            End If
            If Not IsDBNull(myReader.Item("UseAudits")) Then
                setUseAudit = CBool(myReader.Item("UseAudits"))
            End If

            If Not IsDBNull(myReader.Item("PMUseComments")) Then
                setUseCustom = CBool(myReader.Item("PMUseComments"))

            End If

            If Not IsDBNull(myReader.Item("User1")) Then
                setUser1 = CStr(myReader.Item("User1"))
            End If
            If Not IsDBNull(myReader.Item("User2")) Then
                setUser2 = CStr(myReader.Item("User2"))
            End If
            If Not IsDBNull(myReader.Item("UseDefined")) Then
                setUseUser = CBool(myReader.Item("UseDefined"))
            End If
            If Not IsDBNull(myReader.Item("WOOpts")) Then
                setWOOpts = CStr(myReader.Item("WOOpts"))
            End If
            myReader.Close()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Task Types (Read)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Connect.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds an ID from the current two-digit year and month plus the NextWO value as read, then
    ''' writes NextWO back one higher, or one lower when RowBack is set. For example, NextWO 57
    ''' gives "&lt;yyMM&gt;-57" and stores 58, or 56 with RowBack. The ID is not checked against
    ''' WorkOrders. The results "Error", "Error-Read" and "Error-Save" mark where it stopped; on
    ''' "Error-Save" the counter may not have moved.
    ''' </summary>
    Public Function NewTaskID_OLD(Optional ByVal RowBack As Boolean = False) As String
        Dim stSQL As String = "SELECT * FROM WOSettings"
        Dim NextNo As Integer
        Dim SettingsID As Integer
        NewTaskID_OLD = "Error"
        Dim ConnectW As OleDb.OleDbConnection = _
                    New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            ConnectW.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, ConnectW)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        Try
            If Not myReader.HasRows Then
                myReader.Close()
                NewTaskID_OLD = "Error-Read"
                Exit Function
            End If
            myReader.Read()
            ' SettingsID lets the write step below find the same settings row again through
            ' Rows.Find.
            SettingsID = CInt(myReader.Item("SettingsID"))
            If RowBack Then
                NextNo = myReader.Item("NextWO") - 1
            Else
                NextNo = myReader.Item("NextWO") + 1
            End If
            NewTaskID_OLD = Format(Now, "yyMM") & "-" & Trim(myReader.Item("NextWO").ToString)

        Catch myerror As Exception
            NewTaskID_OLD = "Error"
            MessageBox.Show(myerror.Message, "New Task ID (Read)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try

        ' The reader and connection are closed before the write, which goes through a separate
        ' adapter on WOData.WOConnect.
        myReader.Close()
        ConnectW.Close()

        'Write New Next
        Dim stRecords As String = "SELECT NextWO, SettingsID " & _
                                    "FROM WOSettings"
        Dim adpwo As OleDb.OleDbDataAdapter = _
            New OleDb.OleDbDataAdapter(stRecords, WOData.WOConnect)

        Dim setDS As SyraTia = New SyraTia 'wosettings ds
        Try
            adpwo.Fill(setDS, "WOSettings")
            Dim findings As String
            Dim found As DataRow

            findings = SettingsID.ToString
            ' Rows.Find relies on the WOSettings table in SyraTia having a primary key; if no row
            ' matches, found is Nothing, BeginEdit throws, and the catch returns "Error-Save".
            found = setDS.Tables("WOSettings").Rows.Find(findings)
            found.BeginEdit()
            found.Item("NextWO") = NextNo

            found.EndEdit()

            Dim bltw As New OleDb.OleDbCommandBuilder(adpwo)
            ' With ContinueUpdateOnError set, a row the database rejects is flagged with a row
            ' error instead of throwing, so that failure does not reach the catch and the ID is
            ' still returned.
            adpwo.ContinueUpdateOnError = True
            adpwo.UpdateCommand = bltw.GetUpdateCommand()
            adpwo.Update(setDS, "WOSettings")
            setDS.AcceptChanges()
        Catch myerror As Exception
            NewTaskID_OLD = "Error-Save"
            MessageBox.Show(myerror.Message, "New Task ID (Save)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Function

    ''' <summary>
    ''' Returns True only when no WorkOrders row has this TaskID; a failed open returns False, which
    ''' NewTaskID reads as taken and so moves on to the next number. OleDb binds the ? placeholder
    ''' by position, and a Nothing ID is sent as an empty string.
    ''' </summary>
    Private Function CheckIDIsUnique(ByVal IDtoTest As String) As Boolean
        Dim stSQL As String = "SELECT * FROM WorkOrders WHERE TaskID = ?"
        CheckIDIsUnique = False
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(connWork)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        myCommand.Parameters.AddWithValue("TaskID", If(IDtoTest, ""))
        Dim myreader As OleDb.OleDbDataReader = myCommand.ExecuteReader
        If Not myreader.HasRows Then CheckIDIsUnique = True
        myreader.Close()
        Connect.Close()
    End Function

    ''' <summary>
    ''' Reads NextWO from the first WOSettings row and proposes "&lt;yyMM&gt;-n", where n is the
    ''' stored value and yyMM is the current two-digit year and month. Moving forward, each
    ''' candidate is checked with CheckIDIsUnique, and the number is bumped until a free one is
    ''' found; the stored counter then becomes one past the ID returned. For example, NextWO 57 with
    ''' "-57" taken tries "-58", finds it free, returns it and stores 59. With RowBack the check is
    ''' skipped: NextWO 57 gives NextNo 56, returns "-55" and stores 56.
    ''' </summary>
    Public Function NewTaskID(Optional ByVal RowBack As Boolean = False) As String
        Dim stSQL As String = "SELECT * FROM WOSettings"
        Dim NextNo As Integer
        Dim SettingsID As Integer
        NewTaskID = "Error"
        Dim ConnectW As OleDb.OleDbConnection = _
                    New OleDb.OleDbConnection(connWork)
        Try
            ConnectW.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, ConnectW)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        Try
            If Not myReader.HasRows Then
                myReader.Close()
                ConnectW.Close()
                NewTaskID = "Error-Read"
                Exit Function
            End If
            myReader.Read()
            ' LastNo is the counter as stored; NextNo is LastNo plus or minus one, depending on
            ' RowBack.
            Dim LastNo As Integer = CInt(myReader.Item("NextWO"))
            SettingsID = CInt(myReader.Item("SettingsID"))
            Dim unique As Boolean = True
            Do
                If RowBack Then
                    NextNo = LastNo - 1
                Else
                    NextNo = LastNo + 1
                End If
                ' On the forward path NextNo - 1 equals LastNo, so the ID shows the current
                ' candidate and NextNo is the value that gets saved.
                NewTaskID = Format(Now, "yyMM") & "-" & Trim((NextNo - 1).ToString)
                If Not RowBack Then
                    unique = CheckIDIsUnique(NewTaskID)
                    ' Advancing LastNo moves both the next candidate ID and the value to be saved
                    ' up by one.
                    If Not unique Then LastNo = LastNo + 1
                Else : unique = True
                End If
            Loop Until unique
        Catch myerror As Exception
            NewTaskID = "Error-Read"
            MessageBox.Show(myerror.Message, "New Task ID_New (Read)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myReader.Close()
            ConnectW.Close()
            Exit Function
        End Try
        myReader.Close()
        ConnectW.Close()

        'Write New Next
        Dim stRecords As String = "SELECT NextWO, SettingsID " & _
                                    "FROM WOSettings"
        ' The counter is written through WOData.WOConnect, while the read and the uniqueness
        ' checks above used connWork.
        Dim adpwo As OleDb.OleDbDataAdapter = _
            New OleDb.OleDbDataAdapter(stRecords, WOData.WOConnect)

        Dim setDS As SyraTia = New SyraTia 'wosettings ds
        Try
            adpwo.Fill(setDS, "WOSettings")
            Dim findings As String
            Dim found As DataRow

            findings = SettingsID.ToString
            found = setDS.Tables("WOSettings").Rows.Find(findings)
            found.BeginEdit()
            ' NextNo is the value left by the last loop pass, one past the returned number when
            ' moving forward.
            found.Item("NextWO") = NextNo

            found.EndEdit()

            Dim bltw As New OleDb.OleDbCommandBuilder(adpwo)
            adpwo.UpdateCommand = bltw.GetUpdateCommand()
            ' With ContinueUpdateOnError cleared, a row that fails to save throws, so the catch
            ' returns "Error-Save".
            adpwo.ContinueUpdateOnError = False
            adpwo.Update(setDS, "WOSettings")
            setDS.AcceptChanges()
        Catch myerror As Exception
            NewTaskID = "Error-Save"
            MessageBox.Show(myerror.Message, "New Task ID (Save)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Function
    ''' <summary>
    ''' Maps reminder index 0 to 21 to text through one-based Choose. The list goes from "4 days"
    ''' straight to "6 days", so index 20 is "6 days" and index 21 is "7 days". The function is
    ''' declared without a return type, so the result is an Object, and indexes outside 0 to 21 give
    ''' Nothing.
    ''' </summary>
    Public Function WOReminders(ByVal rIndex As Int16)
        WOReminders = Choose(rIndex + 1, _
            "None", "5 minutes", "10 minutes", "15 minutes", "30 minutes", "1 hour", "2 hours", "3 hours", "4 hours", _
            "5 hours", "6 hours", "7 hours", "8 hours", "9 hours", "10 hours", "11 hours", _
            "1 day", "2 days", "3 days", "4 days", "6 days", "7 days")
    End Function
#End Region
#End Region
#Region "General"
    ''' <summary>
    ''' Returns the Title of the matching Instructions row, or "Error: unknown" when none matches.
    ''' It reads through WOData.WODataReader and closes that reader afterwards. A null Title makes
    ''' CStr fail, which shows a message and keeps the default.
    ''' </summary>
    Public Function InstructionTitle(ByVal InsID As Integer) As String
        Dim stSQL As String = "SELECT * FROM Instructions WHERE InstructID = " & InsID.ToString
        InstructionTitle = "Error: unknown"
        ' The query still runs for negative IDs; the empty default survives only if no row
        ' matches.
        If InsID < 0 Then InstructionTitle = ""
        Dim myReader As OleDb.OleDbDataReader
        myReader = WOData.WODataReader(stSQL)
        Try
            If myReader.HasRows Then
                myReader.Read()
                InstructionTitle = CStr(myReader.Item("Title"))
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Instruction Title", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        myReader.Close()
    End Function
    ''' <summary>
    ''' Returns the Instructions text, or a single space when the row is missing, the column is null
    ''' or the connection cannot open.
    ''' </summary>
    Public Function GetInstructions(ByVal RecID As Integer) As String
        Dim stSQL As String = "SELECT * FROM Instructions WHERE InstructID = " & RecID.ToString
        GetInstructions = " "

        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        Try
            If myReader.HasRows Then
                myReader.Read()
                If Not IsDBNull(myReader.Item("Instructions")) Then
                    GetInstructions = CStr(myReader.Item("Instructions"))
                End If

            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Instructions", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        myReader.Close()
        Connect.Close()
    End Function

    ''' <summary>
    ''' Returns the Title of a PM_Groups row by GroupID, or an empty string when no row matches; a
    ''' null Title is reported in a message and also leaves the result empty.
    ''' </summary>
    Public Function GetPMGroup(ByVal RecID As Integer) As String
        Dim stSQL As String = "SELECT * FROM PM_Groups WHERE GroupID = " & RecID.ToString
        GetPMGroup = ""
        Dim myReader As OleDb.OleDbDataReader
        myReader = WOData.WODataReader(stSQL)
        Try
            If myReader.HasRows Then
                myReader.Read()
                GetPMGroup = CStr(myReader.Item("Title"))
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get PM Group", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        myReader.Close()
    End Function

    ''' <summary>
    ''' Same single-row pattern against RepairCodes, returning Description or an empty string.
    ''' </summary>
    Public Function GetRepairCode(ByVal RecID As Integer) As String
        Dim stSQL As String = "SELECT * FROM RepairCodes WHERE RepairID = " & RecID.ToString
        GetRepairCode = ""
        Dim myReader As OleDb.OleDbDataReader
        myReader = WOData.WODataReader(stSQL)
        Try
            If myReader.HasRows Then
                myReader.Read()
                GetRepairCode = CStr(myReader.Item("Description"))
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Repair Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        myReader.Close()
    End Function

    ''' <summary>
    ''' Same single-row pattern against AuditGroups, returning Description or an empty string.
    ''' </summary>
    Public Function GetAuditGroup(ByVal RecID As Integer) As String
        Dim stSQL As String = "SELECT * FROM AuditGroups WHERE GroupID = " & RecID.ToString
        GetAuditGroup = ""
        Dim myReader As OleDb.OleDbDataReader
        myReader = WOData.WODataReader(stSQL)
        Try
            If myReader.HasRows Then
                myReader.Read()
                GetAuditGroup = CStr(myReader.Item("Description"))
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get PM Group", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        myReader.Close()
    End Function
    ''' <summary>
    ''' Builds one WOSettings row in a new SyraTia dataset with starting values (NextWO 1,
    ''' DaysAdvance 30, default start and end times, all flags False, the twelve task-type names)
    ''' and inserts it through a command-builder adapter. Returns True only after the insert and
    ''' AcceptChanges succeed; any failure shows a message and returns False. It does not look for
    ''' an existing row, and GetTaskTypes calls it only after finding the table empty.
    ''' </summary>
    Public Function CreateWOSettings() As Boolean
        CreateWOSettings = False
        Dim newDs As New SyraTia 'WOSettings ds
        Dim newRow As DataRow = newDs.Tables("WOSettings").NewRow
        newRow.BeginEdit()
        With newRow
            .Item("NextWO") = 1
            .Item("DaysAdvance") = 30
            ' The option strings are stored exactly as given; GetTaskTypes later copies PMOpts and
            ' WOOpts into setPMOpts and setWOOpts.
            .Item("PMOpts") = "11111111100000000000"
            .Item("WOOpts") = "11111111100000000000"
            .Item("MiscOpts") = "00000000000000000000"
            .Item("DefStart") = "8:00 AM"
            .Item("DefEnd") = "5:00 PM"
            .Item("PMComments") = "Comments"
            .Item("PMUseComments") = False
            .Item("UseDefined") = False
            .Item("InServiceOnly") = False
            .Item("SkipWeekends") = False
            .Item("UseAudits") = False
            .Item("PM1") = "Planned Maintenance"
            .Item("PM2") = "Recurring Inspection"
            .Item("PM3") = "Recurring Calibration"
            .Item("PM4") = "Recurring Mini-PM"
            .Item("Contract1") = "Contracted PM"
            .Item("Contract2") = "Contracted Work Order"
            .Item("WO1") = "Safety - Imminent Danger"
            .Item("WO2") = "Safety - Safety Hazard"
            .Item("WO3") = "Safety - Safety Concern"
            .Item("WO4") = "Standard Work Orders"
            .Item("WO5") = "Emergency Repair"
            .Item("WO6") = "Urgent Repair"

        End With
        newRow.EndEdit()
        ' The row must be in the table in the Added state for the adapter's Update to send it as
        ' an INSERT.
        newDs.Tables("WOSettings").Rows.Add(newRow)
        Try
            Dim stConn As String = WOData.WOConnect
            Dim stRecord As String = "SELECT * FROM WOSettings "
            Dim adp As OleDb.OleDbDataAdapter = _
                New OleDb.OleDbDataAdapter(stRecord, stConn)

            Dim otblc As New OleDb.OleDbCommandBuilder(adp)
            adp.InsertCommand = otblc.GetInsertCommand()
            adp.Update(newDs, "WOSettings")
            newDs.AcceptChanges()
            CreateWOSettings = True
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Create WO Settings", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CreateWOSettings = False
        End Try

    End Function

    ''' <summary>
    ''' Returns a summary of a WorkOrders row found by UniqueID: a heading, a blank line, then Task
    ''' ID, short start date and Subject. It returns "error" when no row matches. A null StartDate
    ''' makes CDate throw, and the catch shows a message while the result stays "error".
    ''' </summary>
    Public Function TaskInformation(ByVal WorkID As Integer) As String
        Dim stSQL As String = "SELECT * FROM WorkOrders WHERE UniqueID = " & WorkID.ToString
        TaskInformation = "error"
        If WorkID < 0 Then TaskInformation = "error"
        Dim myReader As OleDb.OleDbDataReader = WOData.WODataReader(stSQL)
        Dim strStat As String
        Try
            If Not myReader.HasRows Then
                myReader.Close()
                Exit Function
            End If
            myReader.Read()
            strStat = "Work Order Information: " & vbCrLf & vbCrLf & _
                "Task ID: " & myReader.Item("TaskID") & vbCrLf
            strStat &= "Start Date: " & FormatDateTime(CDate(myReader.Item("StartDate")), _
                           DateFormat.ShortDate) & vbCrLf & _
                "Subject: " & myReader.Item("Subject")
            TaskInformation = strStat

        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Task Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        myReader.Close()
    End Function

    ''' <summary>
    ''' Returns True when IDtoCheck is unused, or is used only by the work order whose UniqueID is
    ''' TaskID, so an order can keep its own ID while being edited. For example, an ID stored only
    ''' on UniqueID 12 returns True for TaskID 12 and False for TaskID 15. A negative TaskID or a
    ''' blank ID shows a notice and returns False.
    ''' </summary>
    Public Function UniqueTaskID(ByVal IDtoCheck As String, ByVal TaskID As Integer) As Boolean
        Dim myReader As OleDb.OleDbDataReader
        Dim checkSQL As String

        UniqueTaskID = False
        If TaskID < 0 Then
            MessageBox.Show("There is no work order supplied to test the Task ID against.", "Check Task ID", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If
        If Trim(IDtoCheck) = "" Then
            MessageBox.Show("There is no valid 'Task ID' supplied to test against.", "Check Task ID", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If
        ' Single quotes are doubled so an ID containing an apostrophe stays inside the SQL string
        ' literal.
        checkSQL = "SELECT * FROM WorkOrders WHERE TaskID = '" & Replace(IDtoCheck, "'", "''") & "'" 'need unique task id
        myReader = WOData.WODataReader(checkSQL)
        If myReader.HasRows Then
            Try
                Do While myReader.Read()
                    ' Any matching row owned by another work order makes the ID a duplicate, and
                    ' the loop stops at the first one.
                    If myReader.Item("UniqueID") <> TaskID Then
                        myReader.Close()
                        UniqueTaskID = False
                        Exit Function
                    End If
                Loop
            Catch myerror As Exception
                ' A read error is reported, then execution falls through to the True result below.
                MessageBox.Show(myerror.Message, "Check Task ID", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
        myReader.Close()
        ' Reached when no row matched, when every match belonged to TaskID, or after a read error
        ' was reported.
        UniqueTaskID = True
    End Function

#Region "Equipment/Assets"
    ''' <summary>
    ''' Reads MeterValue from Equipment through WOData.MainConnect and returns it as an Integer, or
    ''' 0 when the row or value is missing. CInt rounds halves to even, so 12.5 becomes 12 and 13.5
    ''' becomes 14.
    ''' </summary>
    Public Function EquipMeterValue(ByVal RecID As Integer) As Integer
        Dim stSQL As String = "SELECT * FROM Equipment WHERE EquipID = " & RecID.ToString
        EquipMeterValue = 0

        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.MainConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "EquipMeterValue Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader

        Try
            If myReader.HasRows Then
                myReader.Read()
                If Not IsDBNull(myReader.Item("MeterValue")) Then
                    EquipMeterValue = CInt(myReader.Item("MeterValue"))
                End If

            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Meter Value", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        myReader.Close()

        Connect.Close()
    End Function
    ''' <summary>
    ''' Returns the trimmed Reference of an Equipment row, or an empty string. It connects with
    ''' connMain, and an open failure includes that connection string in the error text.
    ''' </summary>
    Public Function EquipReference(ByVal RecID As Integer) As String
        Dim stSQL As String = "SELECT * FROM Equipment WHERE EquipID = " & RecID.ToString
        EquipReference = ""

        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(connMain)
        Try
            Connect.Open()
        Catch myerror As Exception
            Dim msgError As String
            msgError = "OPEN CONNECTION ERROR" & vbCrLf & myerror.Message & vbCrLf & vbCrLf & connMain
            MessageBox.Show(msgError, "EquipReference Reader (Open)", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader

        Try
            If myReader.HasRows Then
                myReader.Read()
                If Not IsDBNull(myReader.Item("Reference")) Then
                    EquipReference = Trim(CStr(myReader.Item("Reference")))
                End If

            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Asset Reference", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        myReader.Close()

        Connect.Close()
    End Function
    ''' <summary>
    ''' Opens the instruction editor from clsWorkOrders for one category: InsType 1 is PM, 2 is
    ''' Safety, and any other value is Comments. Only when ShowInstructions returns 1 are its InsUID
    ''' and InsText written back through UpdateInstructions; any other return leaves the table
    ''' untouched.
    ''' </summary>
    Public Sub AddEditInstructions(ByVal InsType As Int16)
        Dim insForm As New smcWorkOrders.clsWorkOrders
        Dim insID As Integer = -1
        Dim insTitle As String
        Dim insText As String = ""
        If InsType = 1 Then
            insTitle = "PM Instructions"
            If insForm.ShowInstructions(WOData.WOConnect, smcWorkOrders.clsWorkOrders.InsTypes.PM, False, True) = 1 Then
                insID = insForm.InsUID
                insText = insForm.InsText
                UpdateInstructions(insID, insText)
            End If
            insForm = Nothing
        ElseIf InsType = 2 Then
            insTitle = "Safety Instructions"
            If insForm.ShowInstructions(WOData.WOConnect, smcWorkOrders.clsWorkOrders.InsTypes.Safety, False, True) = 1 Then
                insID = insForm.InsUID
                insText = insForm.InsText
                UpdateInstructions(insID, insText)
            End If
            insForm = Nothing
        Else
            insTitle = "Comments-Work Instructions"
            If insForm.ShowInstructions(WOData.WOConnect, smcWorkOrders.clsWorkOrders.InsTypes.Comments, False, True) = 1 Then
                insID = insForm.InsUID
                insText = insForm.InsText
                UpdateInstructions(insID, insText)
            End If
            insForm = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Loads the single Instructions row for InstructID into a SyraTia dataset, replaces its text,
    ''' and saves it through a command-builder UPDATE. Rows.Find depends on the table's primary key.
    ''' When no row matches, found is Nothing, BeginEdit throws, and the failure appears only in the
    ''' message box.
    ''' </summary>
    Public Sub UpdateInstructions(ByVal InstructID As Integer, ByVal NewInstructions As String)
        Dim stSQL As String = "SELECT InstructID, Instructions FROM Instructions WHERE InstructID = " & InstructID.ToString
        Dim adpIns As OleDb.OleDbDataAdapter = _
                    New OleDb.OleDbDataAdapter(stSQL, connWork)
        Dim insDS As SyraTia = New SyraTia
        Try
            adpIns.Fill(insDS, "Instructions")
            Dim findings As String = InstructID.ToString
            Dim found As DataRow
            found = insDS.Tables("Instructions").Rows.Find(findings)
            found.BeginEdit()
            found.Item("Instructions") = NewInstructions
            found.EndEdit()

            Dim insCB As New OleDb.OleDbCommandBuilder(adpIns)
            adpIns.UpdateCommand = insCB.GetUpdateCommand()
            adpIns.Update(insDS, "Instructions")
            insDS.AcceptChanges()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Update Instructions", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Runs an explicit parameterised UPDATE for the row, then accepts the in-memory change. OleDb
    ''' binds parameters by position, so the AddWithValue calls must follow the placeholders' order.
    ''' Fill, Open and Rows(0) run outside any Try, so a missing row or a failed open raises to the
    ''' caller.
    ''' </summary>
    Public Sub UpdateInstructionsOld(ByVal InstructID As Integer, ByVal NewInstructions As String)
        Dim stConn As String = connWork
        Dim stSelect As String = "SELECT InstructID,  Instructions FROM Instructions WHERE InstructID = @InstructID"
        ' The WHERE clause carries the ID as literal text, while the SET values come from the two
        ' parameters in order.
        Dim stUpdate As String = "UPDATE Instructions  SET InstructID = @InstructID_New, Instructions = @Instructions_New WHERE InstructID = " & InstructID.ToString
        Dim adpIns As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(stSelect, stConn)
        adpIns.SelectCommand.Parameters.AddWithValue("InstructID", InstructID)
        Dim insTable As New DataTable("Instructions")
        adpIns.Fill(insTable)
        Dim Connect As OleDb.OleDbConnection = New OleDb.OleDbConnection(stConn)
        Connect.Open()
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stUpdate, Connect)
        Dim insRow As DataRow = insTable.Rows(0)
        insRow.Item("Instructions") = NewInstructions
        myCommand.Parameters.AddWithValue("@InstructID_New", insRow.Item("InstructID"))
        myCommand.Parameters.AddWithValue("@Instructions_New", insRow.Item("Instructions"))
        Try
            myCommand.ExecuteNonQuery()
            ' Accepting the change marks the row unchanged, so the adapter Update below finds
            ' nothing pending to send.
            insRow.AcceptChanges()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Update Instructions Error 1", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Connect.Close()
            Exit Sub
        End Try
        Try
            adpIns.Update(insTable)
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Update Instructions Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Connect.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sums HoursWorked, or HoursNeed when UseActual is False, over a work order's WOLabor rows,
    ''' skipping nulls. Returns 0 for a negative ID, a failed open or no rows. HistoryString passes
    ''' the sum to TimeToString, which reads it as minutes, and WOLaborCosts divides the same
    ''' columns by 60 before applying an hourly rate. For example, rows of 90 and 45 give 135.
    ''' </summary>
    Public Function GetActualManHours(ByVal TaskID As Integer, Optional ByVal UseActual As Boolean = True) As Double
        If TaskID < 0 Then Exit Function
        Dim totHours As Double = 0.0
        Dim stSQL As String = "SELECT * FROM WOLabor WHERE WorkID = " & TaskID.ToString
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        If myReader.HasRows Then
            Do While myReader.Read()
                ' The null test is combined with the UseActual flag, so each row contributes only
                ' the column that UseActual selects.
                If Not IsDBNull(myReader.Item("HoursWorked")) And UseActual Then
                    totHours = totHours + myReader.Item("HoursWorked")
                ElseIf Not IsDBNull(myReader.Item("HoursNeed")) And Not UseActual Then
                    totHours = totHours + myReader.Item("HoursNeed")
                End If
            Loop
        End If
        myReader.Close()
        Connect.Close()
        GetActualManHours = totHours
    End Function
    ''' <summary>
    ''' Returns "(TaskID) Subject" for a WorkOrders row, such as "(A-57) Replace belt". Either part
    ''' is dropped when null, and the result is an empty string when no row matches.
    ''' </summary>
    Public Function GetWorkOrderID(ByVal TaskID As Integer) As String
        GetWorkOrderID = ""
        Dim stWO As String = ""
        Dim stSQL As String = "SELECT Subject, TaskID FROM WorkOrders WHERE UniqueID = " & TaskID.ToString
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "GetWorkOrderID Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        If myReader.HasRows Then
            myReader.Read()
            If Not IsDBNull(myReader.Item("TaskID")) Then
                stWO = "(" & Trim(CStr(myReader.Item("TaskID"))) & ") "
            End If
            If Not IsDBNull(myReader.Item("Subject")) Then
                stWO += myReader.Item("Subject")
            End If
        End If
        myReader.Close()
        Connect.Close()
        GetWorkOrderID = stWO
    End Function
    ''' <summary>
    ''' Fills four ByRef outputs from one Equipment row. All are reset to empty or 0 first, so a
    ''' missing row, a null column or a failed open leaves those defaults. MeterValue goes through
    ''' text and CInt, so a stored 1234.6 comes back as 1235. RecID is passed ByRef but never
    ''' changed.
    ''' </summary>
    Public Sub GetAssetInfo(ByRef RecID As Integer, ByRef aRef As String, _
                            ByRef aSerial As String, ByRef aMaker As String, _
                            ByRef aMeter As Integer)
        aRef = ""
        aSerial = ""
        aMaker = ""
        aMeter = 0

        Dim stSQL As String = "SELECT * FROM Equipment WHERE EquipID = " & RecID.ToString
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.MainConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader

        Try
            If myReader.HasRows Then
                myReader.Read()
                If Not IsDBNull(myReader.Item("Reference")) Then
                    aRef = Trim(CStr(myReader.Item("Reference")))
                End If
                If Not IsDBNull(myReader.Item("SerialNo")) Then
                    aSerial = Trim(CStr(myReader.Item("SerialNo")))
                End If
                If Not IsDBNull(myReader.Item("Manufacturer")) Then
                    aMaker = Trim(CStr(myReader.Item("Manufacturer")))
                End If
                If Not IsDBNull(myReader.Item("MeterValue")) Then
                    aMeter = CInt(Trim(CStr(myReader.Item("MeterValue"))))
                End If

            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Asset Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        myReader.Close()

        Connect.Close()
    End Sub
    ''' <summary>
    ''' Returns the Name column of an Employees row, or an empty string for a negative ID or no
    ''' match; a null Name is reported in a message and leaves the result empty.
    ''' </summary>
    Public Function EmployeeName(ByVal EmployID As Integer) As String
        Dim stSQL As String = "SELECT * FROM Employees WHERE EmployID = " & EmployID.ToString
        EmployeeName = ""
        If EmployID < 0 Then Exit Function
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.MainConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        Try
            If myReader.HasRows Then
                myReader.Read()
                EmployeeName = CStr(myReader.Item("Name"))
                myReader.Close()
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Employee Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        myReader.Close()
        Connect.Close()
    End Function
    ''' <summary>
    ''' Returns name and PayRate through ByRef parameters; each is reset first and set only from a
    ''' non-null column.
    ''' </summary>
    Public Sub EmployeeNamePay(ByVal EmployID As Integer, ByRef empName As String, _
                               ByRef empHourRate As Double)
        Dim stSQL As String = "SELECT * FROM Employees WHERE EmployID = " & EmployID.ToString
        empName = ""
        empHourRate = 0.0
        If EmployID < 0 Then Exit Sub
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.MainConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "EmployeeNamePay Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        Try
            If myReader.HasRows Then
                myReader.Read()
                If Not IsDBNull(myReader.Item("Name")) Then
                    empName = CStr(myReader.Item("Name"))
                End If
                If Not IsDBNull(myReader.Item("PayRate")) Then
                    empHourRate = CDbl(myReader.Item("PayRate"))
                End If
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Employee Name and Pay", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        myReader.Close()
        Connect.Close()

    End Sub
    ''' <summary>
    ''' Looks up Inventory.UnitPrice by PartCnt, returning 0 for a negative ID, no row or a null
    ''' price; WOPartsCosts treats a price of 0 as no cost for that part.
    ''' </summary>
    Public Function PartUnitPrice(ByVal PartID As Integer) As Double
        Dim stSQL As String = "SELECT * FROM Inventory WHERE PartCnt = " & PartID.ToString
        PartUnitPrice = 0.0
        If PartID < 0 Then Exit Function
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.MainConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "PartUnitPrice Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        Try
            If myReader.HasRows Then
                myReader.Read()
                If Not IsDBNull(myReader.Item("UnitPrice")) Then
                    PartUnitPrice = CDbl(myReader.Item("UnitPrice"))
                End If

            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Part Unit Price", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        myReader.Close()
        Connect.Close()
    End Function

    ''' <summary>
    ''' Returns PayRate as a Single after an IsNumeric check, so a non-numeric value yields 0
    ''' instead of an error; Val turns "18.5" into 18.5. WOLaborCosts calls this once per labor row,
    ''' and each call opens its own connection.
    ''' </summary>
    Public Function EmployeePayRate(ByVal EmployID As Integer) As Single
        Dim stSQL As String = "SELECT * FROM Employees WHERE EmployID = " & EmployID.ToString
        EmployeePayRate = 0.0
        If EmployID < 0 Then Exit Function
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.MainConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "EmployeePayRate Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        Try
            If myReader.HasRows Then
                myReader.Read()
                If Not IsDBNull(myReader.Item("PayRate")) Then
                    If IsNumeric(myReader.Item("PayRate")) Then
                        EmployeePayRate = CSng(Val(myReader.Item("PayRate")))
                    End If
                End If

            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Employee Name and Pay", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        myReader.Close()
        Connect.Close()
    End Function


#End Region
#Region "WorkOrders"

    ''' <summary>
    ''' Totals labor cost for a work order. For each WOLabor row, it looks up the pay rate for
    ''' LaborID, converts the minutes in HoursWorked (or HoursNeed when UseActual is False) to
    ''' hours, and multiplies. Rows with a null time or a rate of 0 or less add nothing. For
    ''' example, 90 minutes at a rate of 20 gives 1.5 × 20 = 30. A negative WorkID or a failed open
    ''' returns 0.
    ''' </summary>
    Public Function WOLaborCosts(ByVal WorkID As Integer, Optional ByVal UseActual As Boolean = True) As Double
        If WorkID < 0 Then Exit Function
        Dim totalCost As Double

        Dim stSQL As String = "SELECT * FROM WOLabor WHERE WorkID = " & WorkID.ToString
        Dim empRate As Double
        Dim rowRate As Double = 0.0
        Dim hrConvert As Double = 0.0
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "WOLaborCosts Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        If myReader.HasRows Then
            Do While myReader.Read()
                rowRate = 0.0
                empRate = EmployeePayRate(myReader.Item("LaborID"))
                If UseActual Then 'based on actual time spent
                    If Not IsDBNull(myReader.Item("HoursWorked")) And empRate > 0.0 Then
                        ' Dividing by 60 treats the stored value as minutes, which matches how
                        ' TimeToString formats the same column.
                        hrConvert = CDbl(myReader.Item("HoursWorked") / 60)
                        rowRate = hrConvert * empRate
                    End If
                Else
                    If Not IsDBNull(myReader.Item("HoursNeed")) And empRate > 0.0 Then
                        hrConvert = CDbl(myReader.Item("HoursNeed") / 60)
                        rowRate = hrConvert * empRate
                    End If
                End If

                totalCost = totalCost + rowRate
            Loop
        End If
        myReader.Close()
        Connect.Close()
        WOLaborCosts = totalCost
    End Function
    ''' <summary>
    ''' Formats a minute count as "H hrs M mins", and from 1440 minutes on adds a leading "D days"
    ''' part. Zero or negative input returns an empty string. Examples: 45 gives "0 hrs 45 mins", 95
    ''' gives "1 hrs 35 mins", and 1500 gives 1 day with 60 minutes left, shown as "1 days 1 hrs 0
    ''' mins".
    ''' </summary>
    Public Function TimeToString(ByVal intTime As Integer) As String
        Dim tDay As Integer, tHr As Integer, tRemainder As Integer
        TimeToString = ""
        If intTime < 1 Then Exit Function
        tDay = 0 : tHr = 0 : tRemainder = 0
        Dim origTime As Integer = intTime
        If intTime >= 1440 Then
            ' The / operator yields a Double and Fix truncates it, so 2000 minutes becomes 1 day
            ' with 560 minutes left.
            tDay = Fix(intTime / 1440)
            intTime -= (tDay * 1440)
        End If
        ' Remaining values of 60 or more split into hours and minutes (560 gives 9 hrs 20 mins);
        ' smaller values are all minutes, with tHr staying 0.
        If intTime > 59 Then
            tHr = Fix(intTime / 60)

            tRemainder = intTime Mod 60
        Else : tRemainder = intTime
        End If

        'formatting options
        If origTime < 1440 Then
            TimeToString = Trim(Str(tHr)) & " hrs " & Trim(Str(tRemainder)) & " mins"
        Else
            TimeToString = Trim(Str(tDay)) & " days " & Trim(Str(tHr)) & " hrs " & _
                Trim(Str(tRemainder)) & " mins"
        End If
    End Function
    ''' <summary>
    ''' Totals parts cost for a work order by multiplying each WOParts row's QtyUsed, or QtyNeed
    ''' when UseActual is False, by the part's unit price from PartUnitPrice. Rows with a null
    ''' quantity or a price of 0 add nothing. For example, a QtyUsed of 3 at 4.25 adds 12.75.
    ''' Returns 0 for a negative WorkID or a failed open.
    ''' </summary>
    Public Function WOPartsCosts(ByVal WorkID As Integer, Optional ByVal UseActual As Boolean = True) As Double
        If WorkID < 0 Then Exit Function
        Dim totalCost As Double
        Dim stSQL As String = "SELECT * FROM WOParts WHERE WorkID = " & WorkID.ToString
        Dim partPrice As Double = 0.0
        Dim rowPrice As Double
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "WOPartsCosts Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        If myReader.HasRows Then
            Do While myReader.Read()
                rowPrice = 0.0 : partPrice = 0.0
                ' PartUnitPrice opens its own connection for each row while this reader stays
                ' open.
                partPrice = PartUnitPrice(myReader.Item("PartID"))
                If UseActual Then
                    If Not IsDBNull(myReader.Item("QtyUsed")) And partPrice > 0.0 Then
                        rowPrice = myReader.Item("QtyUsed") * partPrice
                    End If
                Else 'using just what is needed
                    If Not IsDBNull(myReader.Item("QtyNeed")) And partPrice > 0.0 Then
                        rowPrice = myReader.Item("QtyNeed") * partPrice
                    End If

                End If
                totalCost = totalCost + rowPrice
            Loop
        End If
        myReader.Close()
        Connect.Close()
        WOPartsCosts = totalCost
    End Function
#Region "Work History"
    ''' <summary>
    ''' Calls SaveToHistory once, with AllAssets True, when any WOAssets row of the work order
    ''' has an AssetID.
    ''' </summary>
    Public Function SaveALLToHistory(ByVal WorkID As Integer, Optional ByVal HideFeedback As Boolean = False) As Boolean
        SaveALLToHistory = False
        Dim stSQL As String
        If WorkID < 0 Then Exit Function
        stSQL = "SELECT * FROM WOAssets WHERE WorkID = " & WorkID.ToString
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "SaveALLToHistory Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        If myReader.HasRows Then
            Do While myReader.Read()
                If Not IsDBNull(myReader.Item("AssetID")) Then
                    ' With AllAssets, SaveToHistory itself walks every WOAssets row of this work
                    ' order, so one call logs all assets; leaving the loop here stops that set
                    ' from being written again for each asset.
                    SaveALLToHistory = SaveToHistory(WorkID, HideFeedback, True)
                    Exit Do
                End If
            Loop
        End If
        myReader.Close()
        Connect.Close()
    End Function
    ''' <summary>
    ''' Builds the log title and body for a work order and returns its AssetID and completion date
    ''' through ByRef parameters. The outputs stay empty when the ID is negative, the open fails, no
    ''' row matches, or the work order's AssetID is null; DoneDate then keeps the caller's value.
    ''' The header joins task-type name, TaskID and Subject with hyphens, such as "Standard Work
    ''' Order-A-57-Replace belt". The body lists schedule, completion, down time, man-hours, meter,
    ''' parts, labor and delays, each added only when its data is present.
    ''' </summary>
    Private Sub HistoryString(ByVal WorkID As Integer, ByRef strHeader As String, _
                              ByRef strBody As String, ByRef strAssetID As String, _
                              ByRef DoneDate As DateTime)
        strHeader = ""
        strBody = ""
        strAssetID = ""
        If WorkID < 0 Then Exit Sub
        Dim stSQL As String = "SELECT * FROM WorkOrders WHERE UniqueID = " & WorkID.ToString

        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "SaveALLToHistory Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        If myReader.HasRows Then
            myReader.Read()
        Else : myReader.Close() : Connect.Close() : Exit Sub
        End If
        If Not IsDBNull(myReader.Item("AssetID")) Then
            If myReader.HasRows Then
                If Not IsDBNull(myReader.Item("AssetID")) Then
                    strAssetID = myReader.Item("AssetID").ToString
                End If
                If Not IsDBNull(myReader.Item("CompletionDate")) Then
                    ' A stored CompletionDate overrides the date passed in, and SaveToHistory
                    ' writes that value as LogDate.
                    DoneDate = myReader.Item("CompletionDate")
                End If
                '************Header ***************
                strHeader = "Unknown Task Type"
                If Not IsDBNull(myReader.Item("WOType")) Then
                    ' WOType indexes TaskType directly, so it must be 0 to 11 and GetTaskTypes
                    ' should have run first; this method has no Try, so an out-of-range index
                    ' raises to the caller.
                    strHeader = TaskType(CInt(myReader.Item("WOType")))
                End If
                If Not IsDBNull(myReader.Item("TaskID")) Then 'should display the number
                    strHeader += "-" & myReader.Item("TaskID")
                End If
                If Not IsDBNull(myReader.Item("Subject")) Then
                    strHeader += "-" & myReader.Item("Subject")
                End If
                strBody = "Scheduled Start: "
                If Not IsDBNull(myReader.Item("StartDate")) Then
                    strBody += FormatDateTime(CDate(myReader.Item("StartDate")), DateFormat.ShortDate)
                End If
                If Not IsDBNull(myReader.Item("StartTime")) Then
                    strBody += " " & myReader.Item("StartTime")
                End If
                strBody += vbCrLf & "Scheduled End: "
                If Not IsDBNull(myReader.Item("EndDate")) Then
                    strBody += FormatDateTime(CDate(myReader.Item("EndDate")), DateFormat.ShortDate)
                End If
                If Not IsDBNull(myReader.Item("EndTime")) Then
                    strBody += " " & myReader.Item("EndTime")
                End If
                strBody += vbCrLf & "Completion Date: "
                If Not IsDBNull(myReader.Item("CompletionDate")) Then
                    strBody = strBody & FormatDateTime(CDate(myReader.Item("CompletionDate")), _
                                                   DateFormat.ShortDate)
                Else
                    ' Without a stored completion date, the caller's DoneDate is shown in full
                    ' with its time, unlike the short dates above.
                    strBody = strBody & CStr(DoneDate)
                End If
                strBody += vbCrLf
                If Not IsDBNull(myReader.Item("ActualDownTime")) Then
                    ' TimeToString reads ActualDownTime as minutes.
                    strBody += "Recorded Down Time: " & TimeToString(CInt(myReader.Item("ActualDownTime"))) & vbCrLf
                End If
                Dim actManHours As Double
                actManHours = GetActualManHours(WorkID)
                If actManHours > 0.0 Then
                    ' CInt rounds the man-hour sum to whole minutes before formatting.
                    strBody += "Recorded Man-Hours: " & TimeToString(CInt(actManHours)) & vbCrLf
                End If
                If Not IsDBNull(myReader.Item("MeterValue")) Then
                    strBody += "Recorded Meter Value: " & FormatNumber(myReader.Item("MeterValue"), 1) & vbCrLf
                End If
                ' PartsUsed and LaborUsed each open their own connection, and each adds nothing
                ' when the work order has no rows of its kind.
                strBody += PartsUsed(WorkID)
                strBody += LaborUsed(WorkID)
                If Not IsDBNull(myReader.Item("Delays")) Then
                    strBody += vbCrLf & "Completion Comments and Delays: " & vbCrLf & _
                        myReader.Item("Delays") & vbCrLf
                End If
                ' Command() returns the program's command-line arguments, so the body is shown
                ' only when the program starts with exactly DevTester.
                If Command() = "DevTester" Then
                    MsgBox(strBody, , "Development")

                End If

            End If
        End If
        myReader.Close()
        Connect.Close()
    End Sub

    ''' <summary>
    ''' Writes one EquipLog entry per asset for a work order, using the title and body from
    ''' HistoryString. With AllAssets, it reads every WOAssets row of the work order and suppresses
    ''' the no-asset message; otherwise it reads the single WorkOrders row and uses its AssetID. A
    ''' successful save sets the result to True. A failure while adding a row sets it to False and
    ''' stops. Save errors only show messages.
    ''' </summary>
    Public Function SaveToHistory(ByVal WorkID As Integer, Optional ByVal HideFeedback As Boolean = False, _
                                  Optional ByVal AllAssets As Boolean = False, Optional ByVal strDoneDate As String = "") As Boolean
        SaveToHistory = False
        If WorkID < 0 Then Exit Function
        Dim stTitle As String = ""
        Dim stDet As String = ""
        Dim stAssetID As String = ""
        ' LogDate defaults to now. A parsable strDoneDate replaces it with that date at midnight,
        ' and HistoryString replaces either with a stored CompletionDate.
        Dim DoneDate As DateTime = Now
        If Trim(strDoneDate) <> "" Then
            If IsDate(strDoneDate) Then DoneDate = DateValue(strDoneDate)
        End If
        HistoryString(WorkID, stTitle, stDet, stAssetID, DoneDate)
        Dim stLog As String = ""
        Dim stSQL As String = "SELECT * FROM WOAssets WHERE WorkID = " & WorkID.ToString
        If Not AllAssets Then
            stSQL = "SELECT * FROM WorkOrders WHERE UniqueID = " & WorkID.ToString
        Else
            ' Bulk saves never show the per-row no-asset message.
            HideFeedback = True
        End If

        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(connWork)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "SaveToHistory Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        If myReader.HasRows Then
            Do While myReader.Read()
                If Not IsDBNull(myReader.Item("AssetID")) Then
                    Dim strSQL As String = "SELECT * FROM EquipLog WHERE EquipID = ?"
                    Dim adpEq As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strSQL, WOData.MainConnect)
                    adpEq.SelectCommand.Parameters.AddWithValue("EquipID", myReader.Item("AssetID").ToString)
                    ' Each asset gets a fresh MCMainDataSet holding only the new log row, so the
                    ' adapter's Update sends that single row.
                    Dim dsEqLog As MCMainDataSet = New MCMainDataSet
                    Dim newRow As DataRow = dsEqLog.Tables("EquipLog").NewRow 'New work history
                    newRow.BeginEdit()
                    With newRow
                        ' EquipCnt takes the asset ID, and ParentID links the entry back to the
                        ' work order.
                        .Item("EquipCnt") = myReader.Item("AssetID")
                        .Item("LogDate") = DoneDate
                        .Item("LogType") = "Work Order"
                        .Item("ParentID") = WorkID
                        .Item("Entry") = stTitle
                        .Item("Details") = stDet

                    End With
                    Try
                        newRow.EndEdit()

                        dsEqLog.Tables("EquipLog").Rows.Add(newRow)
                    Catch myerror As Exception
                        MessageBox.Show(myerror.Message, "Save To History", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        SaveToHistory = False
                        myReader.Close()
                        Connect.Close()
                        Exit Function
                    End Try


                    Try
                        ' The command builder attached to adpEq generates the INSERT for the added
                        ' row during Update; the UpdateCommand assigned here applies only to
                        ' modified rows.
                        Dim eqLogCB As New OleDb.OleDbCommandBuilder(adpEq)
                        adpEq.UpdateCommand = eqLogCB.GetUpdateCommand()
                        adpEq.Update(dsEqLog, "EquipLog")
                        dsEqLog.AcceptChanges()
                        SaveToHistory = True
                    Catch xError As Exception
                        Dim sMsg As String = xError.Message
                        ' An error text containing "currency" triggers one retry after merging the
                        ' table into itself; if the retry fails, the original error is shown.
                        ' Errors mentioning "Delete" are not shown. Neither path changes the
                        ' result.
                        If InStr(sMsg, "currency") > 0 Then
                            Try
                                dsEqLog.EquipLog.Merge(dsEqLog.EquipLog)
                                newRow.EndEdit()
                                adpEq.Update(dsEqLog, "EquipLog")
                            Catch myerror As Exception
                                MessageBox.Show(xError.Message, "Merge History", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        Else
                            If InStr(sMsg, "Delete") < 1 Then
                                MessageBox.Show(xError.Message, "Save History", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End If
                    End Try
                Else
                    If Not HideFeedback Then
                        MessageBox.Show("There is no asset assigned to this work order. Action Aborted.", "Save History", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                    End If

                End If
            Loop
        End If
        myReader.Close()
        Connect.Close()
    End Function
    ''' <summary>
    ''' Returns a "PARTS USAGE:" section with one line per WOParts row, such as "Qty Used: 3, Drive
    ''' belt", followed by a currency-formatted total from WOPartsCosts when that total is above 0.
    ''' Returns an empty string for a negative ID, a failed open, or a work order without part rows.
    ''' </summary>
    Private Function PartsUsed(ByVal WorkID As Integer) As String
        PartsUsed = ""
        If WorkID < 0 Then Exit Function
        Dim stHistory As String = ""
        Dim stSQL As String = "SELECT * FROM WOParts WHERE WorkID = " & WorkID.ToString
        Dim totCost As Double = 0.0
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "PartsUsed Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        If myReader.HasRows Then
            stHistory = vbCrLf & "PARTS USAGE:" & vbCrLf
            Do While myReader.Read()
                If Not IsDBNull(myReader.Item("QtyUsed")) Then
                    ' FormatNumber with -1 decimal digits uses the regional default.
                    stHistory = stHistory & "Qty Used: " & _
                        FormatNumber(myReader.Item("QtyUsed"), -1) & ", "
                End If
                If Not IsDBNull(myReader.Item("Description")) Then
                    stHistory = stHistory & Trim(CStr(myReader.Item("Description")))
                End If
                stHistory = stHistory & vbCrLf
            Loop
        End If
        ' The total is priced from QtyUsed through a separate query and connection.
        Dim partsCost As Double = WOPartsCosts(WorkID)
        If partsCost > 0.0 Then
            stHistory += vbCrLf & "TOTAL PARTS COSTS: " & FormatCurrency(partsCost, 2) & vbCrLf
        End If
        PartsUsed = stHistory
        myReader.Close()
        Connect.Close()
    End Function

    ''' <summary>
    ''' Returns a "LABOR USAGE:" section listing each mechanic with time worked, plus a TOTAL TIME
    ''' line when the minutes add up to more than 0. For example, rows of 90 and 45 minutes give "1
    ''' hrs 30 mins" and "0 hrs 45 mins", then "TOTAL TIME: 2 hrs 15 mins".
    ''' </summary>
    Private Function LaborUsed(ByVal WorkID As Integer) As String
        LaborUsed = ""
        If WorkID < 0 Then Exit Function
        Dim stHistory As String = ""
        Dim stSQL As String = "SELECT * FROM WOLabor WHERE WorkID = " & WorkID.ToString
        Dim totTime As Double = 0.0
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.WOConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "History LaborUsed Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        If myReader.HasRows Then
            stHistory = vbCrLf & "LABOR USAGE:" & vbCrLf
            Do While myReader.Read()
                If Not IsDBNull(myReader.Item("Mechanic")) Then
                    stHistory += Trim(CStr(myReader.Item("Mechanic")))
                End If
                If Not IsDBNull(myReader.Item("HoursWorked")) Then
                    ' CInt rounds each row to whole minutes for display, while totTime adds the
                    ' unrounded values.
                    stHistory = stHistory & ", Time Worked: " & _
                        TimeToString(CInt(myReader.Item("HoursWorked")))
                    totTime += myReader.Item("HoursWorked")
                End If
                stHistory += vbCrLf
            Loop
        End If
        If totTime > 0.0 Then stHistory += vbCrLf & "TOTAL TIME: " & TimeToString(CInt(totTime)) & vbCrLf
        LaborUsed = stHistory
        myReader.Close()
        Connect.Close()
    End Function


#End Region

#End Region

#Region "Lookups"
    ''' <summary>
    ''' Renders BarText as a Code 39 Extended barcode image at 72 dpi, black on white, with no check
    ''' character and no text printed under the bars. The generator is disposed after the image is
    ''' taken. If BarCodeImage throws, a message is shown and Nothing is returned.
    ''' </summary>
    Public Function WOBarCode(ByVal BarText As String) As Image
        Dim barImg As System.Drawing.Image = Nothing

        With New DevExpress.BarCodes.BarCode
            .CodeText = BarText
            .Symbology = DevExpress.BarCodes.Symbology.Code39Extended
            .Options.Code39.CalcCheckSum = False
            .Options.Code39.WideNarrowRatio = 2.5
            .Options.Code39.ShowCodeText = False
            .AutoSize = True
            .BackColor = Color.White
            .ForeColor = Color.Black
            ' The text is also supplied as binary data, encoded with Encoding.Default.
            .CodeBinaryData = System.Text.Encoding.Default.GetBytes(.CodeText)
            .DpiX = 72
            .DpiY = 72
            Try
                barImg = .BarCodeImage
            Catch ex As Exception
                MessageBox.Show(ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            .Dispose()
        End With
        Return barImg
    End Function

    ''' <summary>
    ''' Replaces a combo box's items with the non-null QItem values of WOQuick rows whose QType
    ''' equals QuickType, optionally starting with an empty entry. An open failure is rethrown to
    ''' the caller, and the list is cleared only after the query runs, so a failed open leaves the
    ''' old items in place.
    ''' </summary>
    Public Sub FillWOQuickCombo(ByVal cbo As DevExpress.XtraEditors.ComboBoxEdit, _
                                ByVal QuickType As Int16, Optional ByVal IncludeBlank As Boolean = False)
        Dim stSQL As String = "SELECT * FROM WOQuick WHERE QType = " & QuickType.ToString
        Dim stCon As String = WOData.WOConnect
        Dim Connect As OleDb.OleDbConnection = New OleDb.OleDbConnection(stCon)
        Try
            Connect.Open()
        Catch myerror As Exception
            Throw myerror

        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        cbo.Properties.Items.Clear()
        If IncludeBlank Then
            cbo.Properties.Items.Add("")
        End If
        If myReader.HasRows Then
            Do While myReader.Read()
                If Not IsDBNull(myReader.Item("QItem")) Then
                    cbo.Properties.Items.Add(myReader.Item("QItem"))
                End If
            Loop
        End If
        myReader.Close()
        Connect.Close()
    End Sub
    ''' <summary>
    ''' Loads one Equipment row into an MCMainDataSet, sets MeterValue to NewMeter, and saves it
    ''' with a command-builder UPDATE. Returns True only when the save completes; a missing row
    ''' leaves found as Nothing, which ends in the catch and returns False.
    ''' </summary>
    Public Function UpdateAssetMeter(ByVal RecID As Integer, ByVal NewMeter As Double) As Boolean
        UpdateAssetMeter = False
        Dim stSQL As String = "SELECT EquipID, MeterValue FROM Equipment WHERE EquipID = " & _
            RecID.ToString
        Dim adpEq As OleDb.OleDbDataAdapter = _
                    New OleDb.OleDbDataAdapter(stSQL, WOData.MainConnect)
        Dim equipDS As MCMainDataSet = New MCMainDataSet
        Try
            adpEq.Fill(equipDS, "Equipment")
            Dim findings As String
            Dim found As DataRow
            findings = RecID.ToString
            found = equipDS.Tables("Equipment").Rows.Find(findings)
            found.BeginEdit()
            found.Item("MeterValue") = NewMeter


            found.EndEdit()

            Dim eqCB As New OleDb.OleDbCommandBuilder(adpEq)
            adpEq.UpdateCommand = eqCB.GetUpdateCommand()
            adpEq.Update(equipDS, "Equipment")
            equipDS.AcceptChanges()
            UpdateAssetMeter = True

        Catch myerror As Exception
            UpdateAssetMeter = False
            MessageBox.Show(myerror.Message, "Update Meter Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Function

    ''' <summary>
    ''' Returns Company from Contacts for ContactCnt, or an empty string for a negative ID or no
    ''' match; a null Company is reported in a message and leaves the result empty.
    ''' </summary>
    Public Function VendorName(ByVal RecID As Integer) As String
        Dim stSQL As String = "SELECT * FROM Contacts WHERE ContactCnt = " & RecID.ToString
        VendorName = ""
        If RecID < 0 Then Exit Function
        Dim Connect As OleDb.OleDbConnection = _
            New OleDb.OleDbConnection(WOData.MainConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "VendorName Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader
        Try
            If myReader.HasRows Then
                myReader.Read()
                VendorName = CStr(myReader.Item("Company"))
                myReader.Close()
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Vendor Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        myReader.Close()
        Connect.Close()
    End Function


    ''' <summary>
    ''' Reseeds a counter column to one more than the highest value present. It reads the largest
    ''' fldName value by sorting in descending order, then issues ALTER TABLE ... ALTER COLUMN ...
    ''' COUNTER(n) on the same connection. For example, a highest value of 57 gives COUNTER(58); an
    ''' empty table gives COUNTER(2), because the starting 1 is still incremented. Open failures
    ''' return silently, and DDL errors are shown only when the command line is DevTester.
    ''' </summary>
    Public Sub AutoNoReset(ByVal strConn As String, ByVal tblName As String, ByVal fldName As String)
        ' The table and field names go into the SQL as given, so they must be valid identifiers
        ' for the database.
        Dim strSQL As String = "SELECT " & fldName & " FROM " & tblName & " ORDER BY " & fldName & " DESC"

        Dim olCon As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConn)
        Try
            olCon.Open()
        Catch yerror As Exception
            Exit Sub
        End Try
        Dim olCmnd As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, olCon)
        Dim olRes As OleDb.OleDbDataReader
        olRes = olCmnd.ExecuteReader
        Dim NewCnt As Integer = 1
        If olRes.HasRows Then
            olRes.Read()
            NewCnt = CInt(olRes.Item(fldName))
        End If
        olRes.Close()
        NewCnt += 1
        Dim strAuto As String = "ALTER TABLE " & tblName & " ALTER COLUMN " & fldName & " COUNTER(" & NewCnt & ");"
        ' The Using blocks dispose the connection opened above once the DDL has run.
        Using autoConnect As OleDb.OleDbConnection = olCon
            Using cmd As New OleDb.OleDbCommand
                With cmd
                    .Connection = olCon
                    .CommandText = strAuto
                    Try
                        cmd.ExecuteNonQuery()
                        Console.WriteLine("Column Reseeded")
                    Catch xerror As Exception
                        If Command() = "DevTester" Then MessageBox.Show(xerror.Message & vbCrLf & strAuto, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End With
            End Using
            olCon.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the MeterValue of an Equipment row as a Double, or -1 when the connection fails, no
    ''' row matches or the value is null, so callers can tell a missing reading from a stored 0. No
    ''' messages are shown.
    ''' </summary>
    Public Function GetCurrentMeter(ByVal RecID As Integer) As Double
        GetCurrentMeter = -1
        Dim stSQL As String = "SELECT * FROM Equipment WHERE EquipID = " & _
                RecID.ToString & " ORDER BY EquipID"
        Dim Connect As OleDb.OleDbConnection = _
               New OleDb.OleDbConnection(WOData.MainConnect)
        Try
            Connect.Open()
        Catch myerror As Exception
            Exit Function
        End Try
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(stSQL, Connect)
        Dim myReader As OleDb.OleDbDataReader
        myReader = myCommand.ExecuteReader

        If myReader.HasRows Then
            myReader.Read()
            If Not IsDBNull(myReader.Item("MeterValue")) Then
                GetCurrentMeter = CDbl(myReader.Item("MeterValue"))
            End If

        End If
        myReader.Close()
        Connect.Close()
    End Function
#End Region
#End Region

End Module
