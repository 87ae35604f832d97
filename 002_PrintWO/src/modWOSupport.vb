Imports System.Data.Odbc

''' <summary>
''' Work-order settings and lookups for printing, read from the work database (WOSettings,
''' Instructions). Same logic as ZalleVo's modWorkFunctions.
''' </summary>
Module modWOSupport

    Public setUseCustom As Boolean
    Public setComments As String

    ''' <summary>
    ''' Print options by position (1 logo ... 9 steps), '1' = print. These defaults are the ones a new
    ''' WOSettings row gets; GetTaskTypes replaces them with the stored ones.
    ''' </summary>
    Public setPMOpts As String = "11111111100000000000"
    Public setWOOpts As String = "11111111100000000000"

    ''' <summary>
    ''' Task-type names by WOType (0 to 11), filled by GetTaskTypes.
    ''' </summary>
    Public TaskType(11) As String

    ''' <summary>
    ''' True when the character at position (1-based) of the option string is "1".
    ''' </summary>
    Public Function GetElementValue(ByVal strOpts As String, ByVal Position As Short) As Boolean
        Return Mid(strOpts, Position, 1) = "1"
    End Function

    ''' <summary>
    ''' StatusIndex runs from 0 to 11, with 9 being "Completed". Outside that range Choose returns
    ''' Nothing.
    ''' </summary>
    Public Function WOStatus(ByVal StatusIndex As Integer) As String

        WOStatus = Choose(StatusIndex + 1, "New Request", "Waiting Approval", "Waiting on Parts", "Waiting on Labor", "Waiting on Production", "Waiting on Contractor", _
                          "On Hold (General)", "Ready", "In-Progress", "Completed", "Disapproved", "Other")

    End Function

    ''' <summary>
    ''' Loads the task-type names and the print options from the first WOSettings row. With no row
    ''' the built-in names are used. A null column leaves the current value in place.
    ''' </summary>
    Public Sub GetTaskTypes()
        Dim stSQL As String = "SELECT * FROM WOSettings"
        Dim Connect As New OdbcConnection(My.Settings.MCWorkConnectionString)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim myCommand As New OdbcCommand(stSQL, Connect)
        Dim myReader As OdbcDataReader
        myReader = myCommand.ExecuteReader
        Try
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
            Else
                myReader.Read()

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
                If Not IsDBNull(myReader.Item("PMOpts")) Then
                    setPMOpts = CStr(myReader.Item("PMOpts"))
                End If
                If Not IsDBNull(myReader.Item("WOOpts")) Then
                    setWOOpts = CStr(myReader.Item("WOOpts"))
                End If
                If Not IsDBNull(myReader.Item("PMUseComments")) Then
                    setUseCustom = CBool(myReader.Item("PMUseComments"))
                End If
                If Not IsDBNull(myReader.Item("PMComments")) Then
                    setComments = CStr(myReader.Item("PMComments"))
                End If
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Task Types (Read)", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        myReader.Close()
        Connect.Close()
    End Sub

    ''' <summary>
    ''' Returns a single space, not "", when the record or its text is missing.
    ''' </summary>
    Public Function GetInstructions(ByVal RecID As Integer) As String
        Dim stSQL As String = "SELECT * FROM Instructions WHERE InstructID = ?"
        GetInstructions = " "

        Dim Connect As New OdbcConnection(My.Settings.MCWorkConnectionString)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As New OdbcCommand(stSQL, Connect)
        myCommand.Parameters.AddWithValue("InstructID", RecID)
        Dim myReader As OdbcDataReader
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

End Module
