''' <summary>
''' Wraps OleDb access to a work-order database and a main database. It provides readers that open
''' their own connection and return a live data reader, and save helpers that let a command builder
''' generate insert, update and delete SQL from DataSet changes. It also holds delete routines for a
''' work order and its child tables. Most delete functions first call oleDeleteRecs, which runs a
''' DELETE built from text, and only when that returns False fall back to a fill-then-parameterized
''' DELETE on a second connection. Connection strings come from WOConnect and MainConnect. Failures
''' are mostly reported through message boxes rather than thrown, so callers learn of them only from
''' a False or Nothing result.
''' </summary>
Module WOData

    ''' <summary>
    ''' Returns connWork, the connection string every work-order routine in this module opens
    ''' against.
    ''' </summary>
    Public Function WOConnect() As String
        Return connWork
    End Function
    ''' <summary>
    ''' Opens a new connection, executes strSql and returns the reader while its connection is still
    ''' open. On any failure it shows the error with the SQL text, closes the connection and returns
    ''' Nothing, so callers must test for Nothing before reading.
    ''' </summary>
    Public Function WODataReader(ByVal strSql As String) As OleDb.OleDbDataReader
        Dim strMessage As String = "Bad SQL statement. Could not retreive information." & vbCrLf & vbCrLf & strSql
        Dim cmd As OleDb.OleDbCommand
        Dim oDR As OleDb.OleDbDataReader
        Dim conn As OleDb.OleDbConnection
        Dim strConnection As String

        ' Preset so that the Exit Function in the Catch hands back Nothing.
        WODataReader = Nothing

        ' A blank statement only raises the message box; execution still goes on, and the failing
        ' execute is then reported again by the Catch below.
        If Trim(strSql) = vbNullString Then
            MessageBox.Show(strMessage, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        strConnection = WOConnect()
        conn = New OleDb.OleDbConnection(strConnection)
        Try
            conn.Open()
            cmd = New OleDb.OleDbCommand(strSql, conn)
            ' On success nothing here closes conn; it stays open for as long as the returned
            ' reader is in use.
            oDR = cmd.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & strSql, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Closing here releases the connection on the failure path, since no reader exists to
            ' carry it.
            conn.Close()
            Exit Function
        End Try
        WODataReader = oDR
    End Function
    ''' <summary>
    ''' Layers a report-specific check over WODataReader: it warns when the query returns no rows
    ''' but still returns the reader. It returns Nothing only when an exception is caught.
    ''' </summary>
    Public Function WODataReportReader(ByVal rptSql As String, Optional HideFeedback As Boolean = False) As OleDb.OleDbDataReader
        Dim strMessage As String = "Bad Report SQL statement. Could not create report." & vbCrLf & vbCrLf & rptSql

        WODataReportReader = Nothing
        If Trim(rptSql) = vbNullString Then
            MessageBox.Show(strMessage, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Dim dr As OleDb.OleDbDataReader
        Try
            dr = WODataReader(rptSql)
            ' With zero rows the user is warned, but the empty reader is still returned, so the
            ' caller decides whether to continue.
            If dr.HasRows = False Then
                MessageBox.Show("Insufficient data available to create the report. Action aborted", "Create Report", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Reached when WODataReader returned Nothing, because reading HasRows on Nothing
            ' throws; in that case the user sees two messages.
            MsgBox(ex.Message)
            Exit Function
        End Try
        WODataReportReader = dr
    End Function
    ''' <summary>
    ''' Pushes pending changes for TableToUpdate in ds to the work database and returns True only
    ''' when Update and AcceptChanges both succeed. Any exception is shown and yields False.
    ''' </summary>
    Public Function WOSaveChanges(ds As DataSet, TableToUpdate As String, Optional sSQL As String = "") As Boolean
        WOSaveChanges = False

        Try
            ' The command builder reads the schema of this SELECT, including its primary key, to
            ' write the INSERT and UPDATE statements. A table without a key makes GetUpdateCommand
            ' throw, which lands in the Catch.
            Dim strSql As String = "SELECT * FROM " & Trim(TableToUpdate)
            Dim conString As String = WOConnect()
            ' A non-blank sSQL replaces the default query, for example to limit the columns.
            ' Update still targets the DataTable named TableToUpdate.
            If Trim(sSQL) <> vbNullString Then strSql = sSQL
            'creates instance of dataAdapter
            Dim da As New OleDb.OleDbDataAdapter(strSql, conString)
            Dim command As New OleDb.OleDbCommandBuilder(da)
            da.InsertCommand = command.GetInsertCommand()
            da.UpdateCommand = command.GetUpdateCommand()

            ' The adapter opens and closes its own connection from conString for this call.
            da.Update(ds, TableToUpdate)

            ' AcceptChanges runs on the whole DataSet, so pending changes in every other table are
            ' also marked as saved, not just TableToUpdate.
            ds.AcceptChanges()

            WOSaveChanges = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "WO Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WOSaveChanges = False
        End Try

    End Function

    ''' <summary>
    ''' Issues direct deletes against seven child tables for WorkID. Attachments match on ParentID
    ''' and vendors on WorkUID. The results of oleDeleteRecs are discarded, so this returns True
    ''' even if some deletes fail, and the WorkOrders row itself is not touched.
    ''' </summary>
    Public Function oleDeleteWorkOrder(WorkID As Integer) As Boolean
        oleDeleteRecs(connWork, "Attachments", "ParentID", WorkID)
        oleDeleteRecs(connWork, "WOAssets", "WorkID", WorkID)
        oleDeleteRecs(connWork, "WOAudits", "WorkID", WorkID)
        oleDeleteRecs(connWork, "WOInstructions", "WorkID", WorkID)
        oleDeleteRecs(connWork, "WOLabor", "WorkID", WorkID)
        oleDeleteRecs(connWork, "WOParts", "WorkID", WorkID)
        oleDeleteRecs(connWork, "WOVendors", "WorkUID", WorkID)

        oleDeleteWorkOrder = True
    End Function
    ''' <summary>
    ''' Deletes every child row of a work order and then the WorkOrders row. Negative IDs return
    ''' False at once; zero is accepted.
    ''' </summary>
    Public Function DeleteWorkOrder(WorkID As Integer) As Boolean
        DeleteWorkOrder = False
        If WorkID < 0 Then Exit Function

        ' DeleteWOAttachments already removes the attachment, asset, instruction, part, audit and
        ' labor rows. The next five calls then run oleDeleteRecs against rows already gone, which
        ' deletes nothing and returns True.
        DeleteWOAttachments(WorkID)
        DelALL_Audit(WorkID)
        DelALL_Labor(WorkID)
        DelALL_Parts(WorkID)
        DelAll_WOAssets(WorkID)
        DelALL_WOInstructions(WorkID)
        ' Vendor rows are removed only here, because DeleteWOAttachments does not cover WOVendors.
        DelAll_WOVendors(WorkID)

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT UniqueID FROM WorkOrders WHERE UniqueID = " & WorkID.ToString

        ' OleDb binds parameters by position, so the single value added below fills @UniqueID_del
        ' whatever name is passed to AddWithValue.
        strDel = "DELETE WorkOrders WHERE UniqueID = @UniqueID_del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WorkOrders")
        Dim dr As DataRow
        ' Fill loads the matching row so there is a DataRow to work with. Rows loaded by Fill
        ' start Unchanged.
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("UniqueID_del", WorkID)
        If dt.Rows.Count < 1 Then oleConnection.Close()
        dr = dt.Rows(0)
        Try
            ' This statement performs the actual delete in the database. dr.AcceptChanges leaves
            ' the already-Unchanged row as it is, so the Update at the next step finds no pending
            ' changes and sends nothing.
            commandDelete.ExecuteNonQuery()
            dr.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Work Order Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            oleConnection.Close()
            ' Exits with the False set at the top, after the connection is closed.
            Exit Function
        Finally
        End Try
        Try
            dataAdapterFill.Update(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Work Order Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The connection is closed whether or not Update fails, and True is returned in both
            ' cases.
            oleConnection.Close()
        End Try


        DeleteWorkOrder = True
    End Function

    ''' <summary>
    ''' Deletes attachment rows for WorkID plus its asset, instruction, part, audit and labor rows;
    ''' vendors are not included. Each result is discarded, so this always returns True.
    ''' </summary>
    Public Function DeleteWOAttachments(WorkID As Integer) As Boolean
        DelALL_Attachments(WorkID)
        DelAll_WOAssets(WorkID)
        DelALL_WOInstructions(WorkID)
        DelALL_Parts(WorkID)
        DelALL_Audit(WorkID)
        DelALL_Labor(WorkID)

        DeleteWOAttachments = True
    End Function
    ''' <summary>
    ''' Deletes one attachment by AttachID. When the direct delete succeeds the function ends with
    ''' True. The parameterized path below runs only after oleDeleteRecs has failed and shown its
    ''' own error.
    ''' </summary>
    Public Function DeleteAttachment(AttachID As Integer) As Boolean
        DeleteAttachment = oleDeleteRecs(connWork, "Attachments", "AttachID", AttachID)
        If DeleteAttachment Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT AttachID FROM Attachments WHERE AttachID = " & AttachID.ToString

        strDel = "DELETE Attachments WHERE AttachID = @AttachID_del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("Attachments")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("AttachID_del", AttachID)
        ' The fallback expects the SELECT to have found the row; an empty table here means Rows(0)
        ' throws outside any Try.
        dr = dt.Rows(0)
        Try
            commandDelete.ExecuteNonQuery()
            dr.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Attachment Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            oleConnection.Close()
            Exit Function
        Finally
        End Try
        Try
            dataAdapterFill.Update(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Attachment Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oleConnection.Close()
        End Try


        DeleteAttachment = True
    End Function
    ''' <summary>
    ''' Removes all attachments whose ParentID is WorkID. It uses the same direct-then-fallback
    ''' pattern, but the fallback checks the row count first and returns False when nothing matched.
    ''' </summary>
    Private Function DelALL_Attachments(WorkID As Integer) As Boolean
        DelALL_Attachments = oleDeleteRecs(connWork, "Attachments", "ParentID", WorkID)
        If DelALL_Attachments Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT ParentID FROM Attachments WHERE ParentID = " & WorkID.ToString

        strDel = "DELETE Attachments WHERE ParentID = @ParentID_del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("Attachments")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("ParentID_del", WorkID)
        ' No matching rows: the connection is closed and the function returns the False left by
        ' oleDeleteRecs.
        If dt.Rows.Count < 1 Then
            oleConnection.Close()
        Else 'do this only if there are records
            dr = dt.Rows(0)
            Try
                ' The DELETE removes every row with this ParentID, not just the first row taken
                ' into dr.
                commandDelete.ExecuteNonQuery()
                dr.AcceptChanges()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Attachments Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                oleConnection.Close()
                Exit Function
            Finally
            End Try
            Try
                dataAdapterFill.Update(dt)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Attachments Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                oleConnection.Close()
            End Try

            DelALL_Attachments = True
        End If
    End Function

    ''' <summary>
    ''' Deletes a single instruction row matched on UniqueID, with a direct delete first and the
    ''' parameterized fallback second.
    ''' </summary>
    Public Function DeleteWOInstructions(InstructID As Integer) As Boolean
        DeleteWOInstructions = oleDeleteRecs(connWork, "WOInstructions", "UniqueID", InstructID)
        If DeleteWOInstructions Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT UniqueID FROM WOInstructions WHERE UniqueID = " & InstructID.ToString

        strDel = "DELETE WOInstructions  WHERE UniqueID = @InstructID_del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WOInstructions")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("InstructID_del", InstructID)
        dr = dt.Rows(0)
        Try
            commandDelete.ExecuteNonQuery()
            dr.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            oleConnection.Close()
            Exit Function
        Finally
        End Try
        Try
            dataAdapterFill.Update(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Instructions Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oleConnection.Close()
        End Try

        DeleteWOInstructions = True
    End Function

    ''' <summary>
    ''' Removes all instruction rows for WorkID. The fallback SELECT only serves to count matches;
    ''' the DELETE itself filters on WorkID.
    ''' </summary>
    Public Function DelALL_WOInstructions(WorkID As Integer) As Boolean
        DelALL_WOInstructions = oleDeleteRecs(connWork, "WOInstructions", "WorkID", WorkID)
        If DelALL_WOInstructions Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT InstructID FROM WOInstructions WHERE WorkID = " & WorkID.ToString

        strDel = "DELETE WOInstructions WHERE WorkID = @WorkID_Del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WOInstructions")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        ' Positional binding means the lower-case WorkID_del matches the @WorkID_Del marker
        ' regardless of case.
        commandDelete.Parameters.AddWithValue("WorkID_del", WorkID)
        If dt.Rows.Count < 1 Then
            oleConnection.Close()
        Else 'do this only if there are records
            dr = dt.Rows(0)
            Try
                commandDelete.ExecuteNonQuery()
                dr.AcceptChanges()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Instructions Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                oleConnection.Close()
                Exit Function
            Finally
            End Try
            Try
                dataAdapterFill.Update(dt)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Instructions Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                oleConnection.Close()
            End Try

            DelALL_WOInstructions = True
        End If
    End Function
    ''' <summary>
    ''' Deletes one work-order asset matched on WOAssetID, following the same two-stage pattern as
    ''' DeleteAttachment.
    ''' </summary>
    Public Function DeleteWOAsset(AssetID As Integer) As Boolean
        DeleteWOAsset = oleDeleteRecs(connWork, "WOAssets", "WOAssetID", AssetID)
        If DeleteWOAsset Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT WOAssetID FROM WOAssets WHERE WOAssetID = " & AssetID.ToString

        strDel = "DELETE WOAssets WHERE WOAssetID = @WOAssetID_del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WOAssets")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("WOAssetID_del", AssetID)
        dr = dt.Rows(0)
        Try
            commandDelete.ExecuteNonQuery()
            dr.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Asset Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            oleConnection.Close()
            Exit Function
        Finally
        End Try
        Try
            dataAdapterFill.Update(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Asset Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oleConnection.Close()
        End Try


        DeleteWOAsset = True
    End Function

    ''' <summary>
    ''' Runs one DELETE built by concatenation on its own connection and returns True when the
    ''' statement executes, including when it matches no rows. Callers pass Integer IDs, which
    ''' arrive as text; for example 42 gives "DELETE FROM WOParts WHERE WorkID = 42". Values are
    ''' inserted unquoted, so delValue must already be a valid SQL literal.
    ''' </summary>
    Public Function oleDeleteRecs(ByVal strConn As String, ByVal tblName As String, ByVal fldName As String, ByVal delValue As String) As Object
        oleDeleteRecs = False

        'Instantiate an Adapter to delete the record
        Dim Adapter As New OleDb.OleDbDataAdapter

        'Write a SQL DELETE statement.
        Dim strSQL As String = "DELETE FROM " & tblName & " WHERE " & fldName & " = " & delValue

        Dim conn As New OleDb.OleDbConnection(strConn)

        Try
            conn.Open()

            'Create the Adapters Command, add CommandText, execute the command - which will delete the record.
            Adapter.DeleteCommand = conn.CreateCommand()
            ' The adapter serves only as a holder for the command; no DataSet is involved.
            Adapter.DeleteCommand.CommandText = strSQL
            Adapter.DeleteCommand.ExecuteNonQuery()

            oleDeleteRecs = True

        Catch ex As Exception
            ' A failure shows the full exception text and leaves the result False, which is what
            ' sends the callers into their fallback path.
            MsgBox(ex.ToString)
        End Try

        ' Runs after both outcomes, so the connection is released even when Open or the execute
        ' throws.
        conn.Close()

    End Function
    ''' <summary>
    ''' Removes every asset row for WorkID, directly first and through the counted fallback when
    ''' that fails.
    ''' </summary>
    Public Function DelAll_WOAssets(WorkID As Integer) As Boolean
        DelAll_WOAssets = oleDeleteRecs(connWork, "WOAssets", "WorkID", WorkID)
        If DelAll_WOAssets Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT WorkID FROM WOAssets WHERE WorkID = " & WorkID.ToString

        strDel = "DELETE WOAssets WHERE WorkID = @WorkID_Del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WOAssets")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("WorkID_del", WorkID)
        If dt.Rows.Count < 1 Then
            oleConnection.Close()
        Else 'do this only if there are records
            dr = dt.Rows(0)
            Try
                commandDelete.ExecuteNonQuery()
                dr.AcceptChanges()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Assets Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                oleConnection.Close()
                Exit Function
            Finally
            End Try
            Try
                dataAdapterFill.Update(dt)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Assets Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                oleConnection.Close()
            End Try

            DelAll_WOAssets = True
        End If
    End Function
    ''' <summary>
    ''' Removes every part row for WorkID using the same direct-then-fallback pattern.
    ''' </summary>
    Private Function DelALL_Parts(WorkID As Integer) As Boolean
        DelALL_Parts = oleDeleteRecs(connWork, "WOParts", "WorkID", WorkID)
        If DelALL_Parts Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT WorkID FROM WOParts WHERE WorkID = " & WorkID.ToString

        strDel = "DELETE WOParts WHERE WorkID = @WorkID_del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WOParts")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("WorkID_del", WorkID)
        If dt.Rows.Count < 1 Then
            oleConnection.Close()
        Else 'do this only if there are records
            dr = dt.Rows(0)
            Try
                commandDelete.ExecuteNonQuery()
                dr.AcceptChanges()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Task Parts Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                oleConnection.Close()
                Exit Function
            Finally
            End Try
            Try
                dataAdapterFill.Update(dt)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Parts Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                oleConnection.Close()
            End Try

            DelALL_Parts = True
        End If
    End Function
    ''' <summary>
    ''' Removes every labor row for WorkID using the same direct-then-fallback pattern.
    ''' </summary>
    Private Function DelALL_Labor(WorkID As Integer) As Boolean
        DelALL_Labor = oleDeleteRecs(connWork, "WOLabor", "WorkID", WorkID)
        If DelALL_Labor Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT WorkID FROM WOLabor WHERE WorkID = " & WorkID.ToString

        strDel = "DELETE WOLabor WHERE WorkID = @WorkID_del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WOLabor")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("WorkID_del", WorkID)
        If dt.Rows.Count < 1 Then
            oleConnection.Close()
        Else 'do this only if there are records
            dr = dt.Rows(0)
            Try
                commandDelete.ExecuteNonQuery()
                dr.AcceptChanges()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Task Labor Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                oleConnection.Close()
                Exit Function
            Finally
            End Try
            Try
                dataAdapterFill.Update(dt)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Labor Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                oleConnection.Close()
            End Try

            DelALL_Labor = True
        End If
    End Function
    ''' <summary>
    ''' Removes every audit row for WorkID using the same direct-then-fallback pattern.
    ''' </summary>
    Private Function DelALL_Audit(WorkID As Integer) As Boolean
        DelALL_Audit = oleDeleteRecs(connWork, "WOAudits", "WorkID", WorkID)
        If DelALL_Audit Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT WorkID FROM WOAudits WHERE WorkID = " & WorkID.ToString

        strDel = "DELETE WOAudits WHERE WorkID = @WorkID_del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WOAudits")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("WorkID_del", WorkID)
        If dt.Rows.Count < 1 Then
            oleConnection.Close()
        Else 'do this only if there are records
            dr = dt.Rows(0)
            Try
                commandDelete.ExecuteNonQuery()
                dr.AcceptChanges()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Task Audit Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                oleConnection.Close()
                Exit Function
            Finally
            End Try
            Try
                dataAdapterFill.Update(dt)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Audit Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                oleConnection.Close()
            End Try

            DelALL_Audit = True
        End If
    End Function

    ''' <summary>
    ''' Returns connMain, the connection string used by MainDataReader.
    ''' </summary>
    Public Function MainConnect() As String
        Return connMain
    End Function
    ''' <summary>
    ''' Works like WODataReader but against connMain, with different failure handling. An open
    ''' failure shows a message and returns Nothing, while an execute failure closes the connection
    ''' and rethrows, so callers must catch it.
    ''' </summary>
    Public Function MainDataReader(ByVal strSql As String) As OleDb.OleDbDataReader
        Dim strMessage As String = "Bad SQL statement. Could not retreive information." & vbCrLf & vbCrLf & strSql
        Dim cmd As OleDb.OleDbCommand
        Dim oDR As OleDb.OleDbDataReader
        Dim conn As OleDb.OleDbConnection
        Dim strConnection As String

        MainDataReader = Nothing

        If Trim(strSql) = vbNullString Then
            MessageBox.Show(strMessage, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        strConnection = MainConnect()
        conn = New OleDb.OleDbConnection(strConnection)
        Try
            conn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Data Reader", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
        cmd = New OleDb.OleDbCommand(strSql, conn)
        Try
            oDR = cmd.ExecuteReader()
        Catch
            conn.Close()
            ' A bare Throw rethrows the original exception with its stack intact, after the
            ' connection has been released.
            Throw
        End Try
        MainDataReader = oDR
    End Function

    ''' <summary>
    ''' Deletes one vendor link matched on UniqueID, using a direct delete first and the
    ''' parameterized fallback second.
    ''' </summary>
    Public Function DeleteWOVendor(VendorID As Integer) As Boolean
        DeleteWOVendor = oleDeleteRecs(connWork, "WOVendors", "UniqueID", VendorID)
        If DeleteWOVendor Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT UniqueID FROM WOVendors WHERE UniqueID = " & VendorID.ToString

        strDel = "DELETE WOVendors WHERE UniqueID = @UniqueID_del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WOVendors")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("UniqueID_del", VendorID)
        dr = dt.Rows(0)
        Try
            commandDelete.ExecuteNonQuery()
            dr.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Vendor Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            oleConnection.Close()
            Exit Function
        Finally
        End Try
        Try
            dataAdapterFill.Update(dt)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete Vendor Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oleConnection.Close()
        End Try


        DeleteWOVendor = True
    End Function
    ''' <summary>
    ''' Removes all vendor rows for the work order. This table keys on WorkUID, not WorkID.
    ''' </summary>
    Private Function DelAll_WOVendors(WorkID As Integer) As Boolean
        DelAll_WOVendors = oleDeleteRecs(connWork, "WOVendors", "WorkUID", WorkID)
        If DelAll_WOVendors Then Exit Function

        Dim conString As String = WOConnect()
        Dim strSelect, strDel As String
        strSelect = "SELECT WorkUID FROM WOVendors WHERE WorkUID = " & WorkID.ToString

        strDel = "DELETE WOVendors WHERE WorkUID = @WorkUID_Del"
        Dim dataAdapterFill As New OleDb.OleDbDataAdapter(strSelect, conString)
        Dim dt As New DataTable("WOVendors")
        Dim dr As DataRow
        dataAdapterFill.Fill(dt)

        Dim oleConnection As New OleDb.OleDbConnection(conString)
        oleConnection.Open()
        Dim commandDelete As New OleDb.OleDbCommand(strDel, oleConnection)
        commandDelete.Parameters.AddWithValue("WorkUID_del", WorkID)
        If dt.Rows.Count < 1 Then
            oleConnection.Close()
        Else 'do this only if there are records
            dr = dt.Rows(0)
            Try
                commandDelete.ExecuteNonQuery()
                dr.AcceptChanges()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Vendors Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                oleConnection.Close()
                Exit Function
            Finally
            End Try
            Try
                dataAdapterFill.Update(dt)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Delete Vendors Error 2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                oleConnection.Close()
            End Try

            DelAll_WOVendors = True
        End If
    End Function

    ''' <summary>
    ''' Saves tblName changes through a caller-supplied adapter whose SelectCommand the builder
    ''' uses. It returns True only when no row in ds ended with an error.
    ''' </summary>
    Public Function SQLSave(ByVal ds As DataSet, ByVal da As OleDb.OleDbDataAdapter, ByVal tblName As String) As Boolean
        On Error GoTo Err_SQLSave
        Dim bReturn As Boolean = False

        Dim cb As New OleDb.OleDbCommandBuilder(da) 'SQL Strings are auto-generated at run time.
        da.UpdateCommand = cb.GetUpdateCommand
        da.InsertCommand = cb.GetInsertCommand
        da.DeleteCommand = cb.GetDeleteCommand
        ' Rows that fail to save do not raise an error. They get a RowError and the remaining rows
        ' are still sent; the failed rows keep their changes and False is returned.
        da.ContinueUpdateOnError = True
        da.Update(ds, tblName)
        ' HasErrors covers every table in ds, so leftover row errors from another table also
        ' produce False. AcceptChanges is skipped then, keeping the pending rows for a retry.
        If ds.HasErrors Then Return bReturn
        ds.AcceptChanges()
        bReturn = True
        Return bReturn

        '******************************
Err_SQLSave:
        '******************************
        'an error occured. let's handle it.
        Dim msg As String
        ' Unexpected errors, such as a missing key for the builder, land here rather than as row
        ' errors.
        bReturn = False
        ' Command() returns the program's command-line arguments. Only a run started with exactly
        ' DevTester sees the dialog; otherwise the function quietly returns False.
        If Command() = "DevTester" Then

            msg = Err.Description & vbCrLf & vbCrLf & tblName & vbCrLf & vbCrLf & connWork & vbCrLf & vbCrLf
            msg &= "Click IGNORE to cancel the save operation and continue." & vbCrLf
            msg &= "Click ABORT to end the program or module" & vbCrLf
            msg &= "Click RETRY to retry the save operation."
            Dim ans As Short = MessageBox.Show(msg, "SQLSave Data", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
            If ans = DialogResult.Ignore Then return bReturn   'Ignore
            ' END stops the whole application immediately.
            If ans = DialogResult.Abort Then END 'Abort
            ' Resume re-executes the statement that raised the error, so Retry repeats for example
            ' the da.Update call.
            Resume
        else 
            return bReturn
        End If
    End Function
    ''' <summary>
    ''' Generates all three commands from the adapter's select, saves tblName and accepts changes on
    ''' the whole DataSet. InStr returns 0 when the text is absent, so errors whose message mentions
    ''' DeleteCommand are suppressed without a message. Both error cases return False.
    ''' </summary>
    Public Function oleSave(ByVal da As OleDb.OleDbDataAdapter, ByVal ds As DataSet, ByVal tblName As String) As Boolean
        oleSave = False
        Try
            Dim cb As New OleDb.OleDbCommandBuilder(da) 'SQL Strings are auto-generated at run time.
            da.UpdateCommand = cb.GetUpdateCommand
            da.InsertCommand = cb.GetInsertCommand
            da.DeleteCommand = cb.GetDeleteCommand
            da.Update(ds, tblName)
            ds.AcceptChanges()
            oleSave = True
        Catch ex As Exception
            If InStr(ex.Message, "DeleteCommand") < 1 Then
                MessageBox.Show(ex.Message, "Update Record Error: " & tblName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function
    ''' <summary>
    ''' Saves tblName changes using a new adapter over SELECT * FROM tblName on strConn. Every error
    ''' goes to SaveError, where the user can retry.
    ''' </summary>
    Public Function ACCSave(ByVal ds As DataSet, ByVal tblName As String, ByVal strConn As String) As Boolean
        On Error GoTo SaveError
        Dim cString As String = strConn
        'Create instances of OleDbDataAdapter objects.
        Dim strSql As String = "SELECT * FROM " & tblName
        ' ds must already contain a table named tblName. Otherwise the table lookup before Fill
        ' fails and the error handler runs.
        Dim Da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strSql, cString)

        ' Fill writes into a throwaway clone of the table, so the rows and changes held in ds are
        ' left untouched before Update.
        Da.Fill(ds.Tables(tblName).Clone())
        ACCSave = False
        'The CommandBuilder auto-generates the SQL statements.
        '-----------------------------------------------------
        Dim cmd As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(Da)
        Da.UpdateCommand = cmd.GetUpdateCommand                             'Update Command (SQL)
        Da.InsertCommand = cmd.GetInsertCommand                             'Insert Command (SQL)
        Da.DeleteCommand = cmd.GetDeleteCommand                         'Delete Command (SQL)
        ' The Update uses the commands the builder produced from the SELECT * schema, so the table
        ' needs a primary key.
        Da.Update(ds, tblName)
        ds.AcceptChanges()
        ACCSave = True
        Exit Function
SaveError:
        ACCSave = False
        Dim msg As String = Err.Description & vbCrLf & vbCrLf & tblName & vbCrLf & vbCrLf
        MessageBox.Show(msg, "Save Changes", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ' The error is shown twice: first as an OK box, then as the Abort/Retry/Ignore choice.
        Dim ans As Short = MessageBox.Show(msg, "ACCSave Data", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
        If ans = DialogResult.Ignore Then Exit Function   'Ignore
        ' Abort also just leaves the function with False; it does not end the program.
        If ans = DialogResult.Abort Then Exit Function  'Abort
        ' Retry re-runs the failing statement, so a persistent error keeps reopening the dialog
        ' until Ignore or Abort is chosen.
        Resume
    End Function
    ''' <summary>
    ''' Uses the same command generation, save and error filtering as oleSave. A message mentioning
    ''' DeleteCommand is never displayed, including when it also mentions Concurrency.
    ''' </summary>
    Public Function oleSaveV2(ByVal da As OleDb.OleDbDataAdapter, ByVal ds As DataSet, ByVal tblName As String) As Boolean
        oleSaveV2 = False
        Try
            Dim cb As New OleDb.OleDbCommandBuilder(da) 'SQL Strings are auto-generated at run time.
            da.UpdateCommand = cb.GetUpdateCommand
            da.InsertCommand = cb.GetInsertCommand
            da.DeleteCommand = cb.GetDeleteCommand
            da.Update(ds, tblName)
            ds.AcceptChanges()

            oleSaveV2 = True
        Catch ex As Exception
            If InStr(ex.Message, "DeleteCommand") < 1 Then
                MessageBox.Show(ex.Message, "Update Record Error: " & tblName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf InStr(ex.Message, "Concurrency") <> 0 Then
            End If
        End Try

    End Function
    ''' <summary>
    ''' Reseeds an AutoNumber column to one past the current largest value. For example, a maximum
    ''' of 57 yields COUNTER(58), and an empty table yields COUNTER(2). On Error Resume Next skips
    ''' any failing statement silently; for instance, a Null maximum leaves prevId at 1.
    ''' </summary>
    Public Sub AutoReset(strConn As String, tblName As String, fldName As String)
        On Error Resume Next
        Dim prevId As Integer = 1
        ' Sorting descending puts the largest value in the first row, which is the only row read.
        Dim strSelect As String = "SELECT " & fldName & " FROM " & tblName & " ORDER BY " & fldName & " DESC"
        Dim conn As New OleDb.OleDbConnection(strConn)
        conn.Open()
        Dim cmd As New OleDb.OleDbCommand(strSelect, conn)
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
        If dr.HasRows = True Then
            dr.Read()
            prevId = dr.Item(fldName)
        End If
        ' The reader must be closed before the same connection can run the ALTER TABLE below.
        dr.Close()

        prevId += 1 'bump the value up one
        ' COUNTER(seed) is the Jet/Access syntax that sets where the AutoNumber sequence
        ' continues.
        Dim strRes As String = "ALTER TABLE " & tblName & " ALTER COLUMN " & fldName & " COUNTER(" & CStr(prevId) & ");"

        Using cmn As New OleDb.OleDbCommand()
            With cmn
                .Connection = conn
                .CommandText = strRes
                .ExecuteNonQuery()
                Console.WriteLine("Column Reseeded")
            End With
        End Using
        conn.Close()
    End Sub
    ''' <summary>
    ''' Turns fldName into an AutoNumber primary key with one ALTER TABLE statement, reporting
    ''' success or failure in a message box.
    ''' </summary>
    Public Sub adSetAutoField(AConn As String, tblName As String, fldName As String)
        'AutoNumber fields need to be set as the primary key
        Dim strSql As String = "ALTER TABLE " & tblName & " ALTER COLUMN " & fldName & " INT IDENTITY;"
        ' Only this COUNTER PRIMARY KEY statement is executed, so the column becomes a Jet
        ' AutoNumber and the table's key.
        strSql = "ALTER TABLE " & tblName & " ALTER COLUMN " & fldName & " COUNTER PRIMARY KEY;"

        Using conn As New OleDb.OleDbConnection(AConn)
            conn.Open()
            Using cmd As New OleDb.OleDbCommand()
                With cmd
                    .Connection = conn
                    .CommandText = strSql
                    Try
                        .ExecuteNonQuery()
                        MsgBox("Key Column Set")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message & vbCrLf & strSql, "adSetAutoField", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try
                End With
            End Using
            conn.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Extracts the .mdb path from strConn and builds a fresh Jet 4.0 string opened with Mode=Share
    ''' Exclusive; other settings in strConn are not carried over. For example, "Data
    ''' Source=C:\db\w.mdb" becomes "Provider=Microsoft.Jet.OLEDB.4.0;Data
    ''' Source=C:\db\w.mdb;Mode=Share Exclusive".
    ''' </summary>
    Public Function BuildExclusiveConn(ByVal strConn As String) As String
        Dim strExclusive As String = strConn
        Dim strDBNamePath As String = GetDBNamePath(strConn)
        Dim strDB_Conn As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                   "Data Source="
        strExclusive = strDB_Conn & strDBNamePath & _
                                    ";Mode=Share Exclusive"
        Return strExclusive
    End Function
    ''' <summary>
    ''' Returns the database path, running from the drive letter to the end of ".mdb", or "" when an
    ''' error occurs.
    ''' </summary>
    Private Function GetDBNamePath(ByVal strConn As String) As String
        GetDBNamePath = ""
        On Error GoTo Err_GetDBNamePath
        Dim nPosMDB As Integer
        Dim nFound As Integer = 0
        Dim i As Integer

        ' InStr is 1-based and the match ignores case because both sides are upper case.
        nPosMDB = InStr(UCase(strConn), ".MDB")
        If Not Trim(strConn) = vbNullString Then
            If nPosMDB > 4 Then
                ' The backward scan stops at the nearest ":\" before .mdb. nFound becomes the
                ' position just before the drive letter.
                For i = nPosMDB To 1 Step -1
                    If Mid(strConn, i + 1, 2) = ":\" Then
                        nFound = i - 1
                        Exit For
                    End If
                Next
            End If
        End If
        ' For "Data Source=C:\db\w.mdb", ".mdb" starts at 20 and ":\" at 14, so i is 13 and nFound
        ' is 12. Mid(strConn, 13, 20 - 12 + 3) then gives the 11 characters "C:\db\w.mdb".
        GetDBNamePath = Mid(strConn, nFound + 1, nPosMDB - nFound + 3)

Err_GetDBNamePath:
    End Function
    ''' <summary>
    ''' Reports whether sFile cannot be opened for exclusive read-write access. A missing file gives
    ''' False. Any exception, including a permissions or read-only failure, is counted as in use.
    ''' </summary>
    Public Function FileInUse(ByVal sFile As String) As Boolean
        'Purpose returns true if the file is open by anotther process, ie - in use by another user.
        Dim fs As System.IO.FileStream
        ' Assume that an error means it is open.
        FileInUse = False
        ' Does the file exist.
        If System.IO.File.Exists(sFile) Then
            Try
                ' The following line will return an error if the file
                ' does not exist, or is in use by another process.
                fs = New System.IO.FileStream(sFile, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                ' Using disposes the stream at once, so the check releases its own exclusive
                ' handle immediately.
                Using fs
                    ' If it opens, then it is not in use.
                End Using
            Catch
                ' It is in use.
                FileInUse = True
            End Try
        End If
    End Function



End Module
