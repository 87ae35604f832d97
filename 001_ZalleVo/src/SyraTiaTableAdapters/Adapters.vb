''' <summary>
''' What every table adapter of SyraTia and MCMainDataSet does: it fills one typed table from its
''' SELECT and saves the table's changes with INSERT, UPDATE and DELETE commands that a command
''' builder makes from that SELECT on the first save. Connection and Transaction carry over to
''' every command, so TableAdapterManager can run all adapters on one transaction.
''' </summary>
Public MustInherit Class TableAdapterBase(Of T As DataTable)
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' The subclass's SELECT is the base of the select command and, through the command builder, of
    ''' the insert, update and delete commands. It must return the table's key column, or the
    ''' builder cannot make the update and delete commands.
    ''' </summary>
    Private ReadOnly _selectText As String
    Private ReadOnly _connectionString As String
    ''' <summary>
    ''' Created on the first use of Adapter. Until then Connection and Transaction have no commands
    ''' to pass their values on to, and Adapter picks up their current values when it creates the
    ''' adapter.
    ''' </summary>
    Private _adapter As OleDb.OleDbDataAdapter
    Private _connection As OleDb.OleDbConnection
    Private _transaction As OleDb.OleDbTransaction

    Protected Sub New(selectText As String, connectionString As String)
        _selectText = selectText
        _connectionString = connectionString
        ' Fill clears the table first unless a caller turns this off. When it is off, Fill merges
        ' the incoming rows by the key that TypedDataTable set.
        ClearBeforeFill = True
    End Sub

    Public Property ClearBeforeFill As Boolean

    Public ReadOnly Property Adapter As OleDb.OleDbDataAdapter
        Get
            If _adapter Is Nothing Then
                ' The Connection property is read here, not _connection, so that a connection is
                ' created from the string when none was set. The select command also joins the
                ' current transaction, if there is one.
                _adapter = New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand(_selectText, Connection, _transaction))
                AddHandler _adapter.RowUpdated, AddressOf OnRowUpdated
            End If
            Return _adapter
        End Get
    End Property

    Public Property Connection As OleDb.OleDbConnection
        Get
            ' The connection is created but not opened. Fill and Update open and close it
            ' themselves when it is closed, and leave it open when a caller such as
            ' TableAdapterManager opened it.
            If _connection Is Nothing Then _connection = New OleDb.OleDbConnection(_connectionString)
            Return _connection
        End Get
        Set(value As OleDb.OleDbConnection)
            _connection = value
            ' Every command that already exists moves to the new connection; before the first use
            ' of Adapter there are none.
            For Each command As OleDb.OleDbCommand In Commands()
                command.Connection = value
            Next
        End Set
    End Property

    Public Property Transaction As OleDb.OleDbTransaction
        Get
            Return _transaction
        End Get
        Set(value As OleDb.OleDbTransaction)
            _transaction = value
            For Each command As OleDb.OleDbCommand In Commands()
                command.Transaction = value
            Next
        End Set
    End Property

    Public Function Fill(table As T) As Integer
        If ClearBeforeFill Then table.Clear()
        ' Returns the number of rows added or refreshed. With ClearBeforeFill on, a table that
        ' already held rows is emptied first, so any rows not yet saved are lost.
        Return Adapter.Fill(table)
    End Function

    Public Function Update(table As T) As Integer
        BuildCommands()
        Return Adapter.Update(table)
    End Function

    ''' <summary>
    ''' Saves only the rows given, such as the one row a form just edited, and leaves the table's
    ''' other changes pending.
    ''' </summary>
    Public Function Update(rows As DataRow()) As Integer
        BuildCommands()
        Return Adapter.Update(rows)
    End Function

    Private Function Commands() As List(Of OleDb.OleDbCommand)
        Dim list As New List(Of OleDb.OleDbCommand)
        If _adapter IsNot Nothing Then
            For Each command As OleDb.OleDbCommand In {_adapter.SelectCommand, _adapter.InsertCommand, _adapter.UpdateCommand, _adapter.DeleteCommand}
                If command IsNot Nothing Then list.Add(command)
            Next
        End If
        Return list
    End Function

    Private Sub BuildCommands()
        ' A set InsertCommand means the three commands are already built. Adapter, not _adapter,
        ' is read here so that the adapter exists before the builder is given it.
        If Adapter.InsertCommand IsNot Nothing Then Exit Sub
        Dim builder As New OleDb.OleDbCommandBuilder(_adapter)
        _adapter.InsertCommand = builder.GetInsertCommand()
        _adapter.UpdateCommand = builder.GetUpdateCommand()
        _adapter.DeleteCommand = builder.GetDeleteCommand()
        ' Reassigning the property passes the current transaction to the three new commands. A
        ' save that TableAdapterManager started on one transaction therefore includes them.
        Transaction = _transaction
    End Sub

    ''' <summary>
    ''' A row just inserted takes the key the database gave it, so that it can be changed and saved
    ''' again without a new Fill.
    ''' </summary>
    Private Sub OnRowUpdated(sender As Object, e As OleDb.OleDbRowUpdatedEventArgs)
        ' A deleted row that the code already removed from the database with its own DELETE is gone:
        ' its delete is done, and later saves must not fail on it.
        If e.StatementType = StatementType.Delete AndAlso e.RecordsAffected = 0 AndAlso TypeOf e.Errors Is DBConcurrencyException Then
            ' SkipCurrentRow lets Update go on to the next row instead of raising the concurrency
            ' error; AcceptChanges then takes the deleted row out of the table.
            e.Status = UpdateStatus.SkipCurrentRow
            e.Row.AcceptChanges()
            Exit Sub
        End If
        If e.StatementType <> StatementType.Insert OrElse e.Status <> UpdateStatus.Continue Then Exit Sub
        Dim key() As DataColumn = e.Row.Table.PrimaryKey
        ' Only a table keyed by a single AutoIncrement column, as every TypedDataTable is, takes a
        ' key back. Other tables keep the values they were inserted with.
        If key.Length <> 1 OrElse Not key(0).AutoIncrement Then Exit Sub
        ' The query runs on the insert's own connection and transaction, so it reads the key of
        ' that insert. For example, a row added with key -1 takes 57 if the database gave it 57;
        ' once Update accepts the row, it stays Unchanged under key 57.
        Dim lastID As New OleDb.OleDbCommand("SELECT LAST_INSERT_ID()", e.Command.Connection, e.Command.Transaction)
        e.Row(key(0)) = lastID.ExecuteScalar()
    End Sub

End Class

Namespace SyraTiaTableAdapters

    Public Class AttachmentsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.AttachmentsDataTable)
        Public Sub New()
            ' SELECT * lets the command builder write every column of the database table and lets
            ' Fill add columns the typed table does not declare. The connection string is read
            ' from the settings when the adapter is created.
            MyBase.New("SELECT * FROM Attachments", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class AuditGroupsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.AuditGroupsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM AuditGroups", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class AuditItemsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.AuditItemsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM AuditItems", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class FoldersTableAdapter
        Inherits TableAdapterBase(Of SyraTia.FoldersDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM Folders", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class InstructionsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.InstructionsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM Instructions", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class PM_GroupsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.PM_GroupsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM PM_Groups", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class RepairCodesTableAdapter
        Inherits TableAdapterBase(Of SyraTia.RepairCodesDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM RepairCodes", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class TimeTrackerTableAdapter
        Inherits TableAdapterBase(Of SyraTia.TimeTrackerDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM TimeTracker", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WOAssetsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WOAssetsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WOAssets", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WOAuditsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WOAuditsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WOAudits", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WOInstructionsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WOInstructionsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WOInstructions", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WOLaborTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WOLaborDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WOLabor", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WOPartsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WOPartsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WOParts", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WOProceduresTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WOProceduresDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WOProcedures", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WOQuickTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WOQuickDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WOQuick", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WorkOrdersTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WorkOrdersDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WorkOrders", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WOSettingsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WOSettingsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WOSettings", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

    Public Class WOVendorsTableAdapter
        Inherits TableAdapterBase(Of SyraTia.WOVendorsDataTable)
        Public Sub New()
            MyBase.New("SELECT * FROM WOVendors", My.Settings.MCWorkConnectionString)
        End Sub
    End Class

End Namespace
