Imports System.Data.Odbc

''' <summary>
''' Readers and lookups for printing: WODataReader on the work database, employee and part
''' lookups on the main database. Same logic as ZalleVo's WOData and modWorkFunctions.
''' </summary>
Module modDataAccess

    ''' <summary>
    ''' Opens a connection to the work database and returns a reader over strSql. The caller owns
    ''' the reader and the open connection behind it. Returns Nothing after showing the error when
    ''' the connection or query fails.
    ''' </summary>
    Public Function WODataReader(ByVal strSql As String) As OdbcDataReader
        Dim strMessage As String = "Bad SQL statement. Could not retreive information." & vbCrLf & vbCrLf & strSql
        Dim cmd As OdbcCommand
        Dim oDR As OdbcDataReader
        Dim conn As OdbcConnection

        ' The result stays Nothing unless ExecuteReader succeeds, so every failure path returns
        ' Nothing.
        WODataReader = Nothing

        If Trim(strSql) = vbNullString Then
            MessageBox.Show(strMessage, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The connection is not closed here, since the returned reader needs it open.
        conn = New OdbcConnection(My.Settings.MCWorkConnectionString)
        Try
            conn.Open()
            cmd = New OdbcCommand(strSql, conn)
            oDR = cmd.ExecuteReader()
        Catch ex As Exception
            ' The error box shows the SQL text after the message; the function then returns
            ' Nothing.
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & strSql, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        WODataReader = oDR
    End Function

    Public Function EmployeeName(ByVal EmployID As Integer) As String
        Dim stSQL As String = "SELECT * FROM Employees WHERE EmployID = ?"
        EmployeeName = ""
        ' A negative ID returns empty text without opening a connection; an ID of zero is still
        ' looked up.
        If EmployID < 0 Then Exit Function
        Dim Connect As New OdbcConnection(My.Settings.MCMainConnectionString)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As New OdbcCommand(stSQL, Connect)
        ' ODBC binds ? by position, so the parameter name is not matched against the query.
        myCommand.Parameters.AddWithValue("EmployID", EmployID)
        Dim myReader As OdbcDataReader
        myReader = myCommand.ExecuteReader
        Try
            ' Only the first matching row is read; with no match, the result stays empty text.
            If myReader.HasRows Then
                myReader.Read()
                ' A null Name makes CStr throw; the catch shows the message and the result stays
                ' empty.
                EmployeeName = CStr(myReader.Item("Name"))
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Employee Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The reader is closed before its connection, whether a row was found, not found or an
        ' error was caught.
        myReader.Close()
        Connect.Close()
    End Function

    Public Sub EmployeeNamePay(ByVal EmployID As Integer, ByRef empName As String, _
                               ByRef empHourRate As Double)
        Dim stSQL As String = "SELECT * FROM Employees WHERE EmployID = ?"
        ' Both outputs are reset first, so a negative ID, a failed connection or a missing
        ' employee leaves the caller with empty text and 0.
        empName = ""
        empHourRate = 0.0
        If EmployID < 0 Then Exit Sub
        Dim Connect As New OdbcConnection(My.Settings.MCMainConnectionString)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "EmployeeNamePay Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Dim myCommand As New OdbcCommand(stSQL, Connect)
        myCommand.Parameters.AddWithValue("EmployID", EmployID)
        Dim myReader As OdbcDataReader
        myReader = myCommand.ExecuteReader
        Try
            If myReader.HasRows Then
                myReader.Read()
                ' Each field is checked for null on its own, so a row with a name but no PayRate
                ' returns the name with a rate of 0.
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
    ''' Returns 0 for a negative PartID, an unknown part or a null price.
    ''' </summary>
    Public Function PartUnitPrice(ByVal PartID As Integer) As Double
        ' The part ID is matched against the PartCnt column of Inventory in the main database.
        Dim stSQL As String = "SELECT * FROM Inventory WHERE PartCnt = ?"
        PartUnitPrice = 0.0
        If PartID < 0 Then Exit Function
        Dim Connect As New OdbcConnection(My.Settings.MCMainConnectionString)
        Try
            Connect.Open()
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "PartUnitPrice Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        Dim myCommand As New OdbcCommand(stSQL, Connect)
        myCommand.Parameters.AddWithValue("PartCnt", PartID)
        Dim myReader As OdbcDataReader
        myReader = myCommand.ExecuteReader
        Try
            If myReader.HasRows Then
                myReader.Read()
                If Not IsDBNull(myReader.Item("UnitPrice")) Then
                    ' Only the first matching row sets the price; a null UnitPrice keeps the 0 set
                    ' above.
                    PartUnitPrice = CDbl(myReader.Item("UnitPrice"))
                End If
            End If
        Catch myerror As Exception
            MessageBox.Show(myerror.Message, "Get Part Unit Price", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        myReader.Close()
        Connect.Close()
    End Function

End Module
