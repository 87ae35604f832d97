' Stands in for System.Data.OleDb.OleDbCommand (the OLE DB provider): each execution runs as an OdbcCommand on
' the connection's ODBC connection, with the SQL turned into MariaDB's dialect (see SqlDialect) and the
' parameters bound by position, as OLE DB does.
Imports System.Data.Common
Imports System.Data.Odbc

Namespace Stubs.OleDb

    Public Class OleDbCommand
        Inherits DbCommand

        Private _commandText As String = ""
        Private _commandTimeout As Integer = 30
        Private _commandType As CommandType = CommandType.Text
        Private _updatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Private _designTimeVisible As Boolean = True
        Private _connection As OleDbConnection
        Private _transaction As OleDbTransaction
        Private ReadOnly _parameters As New OleDbParameterCollection()
        Private _running As OdbcCommand

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            _transaction = transaction
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(value As String)
                _commandText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _commandTimeout
            End Get
            Set(value As Integer)
                _commandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _commandType
            End Get
            Set(value As CommandType)
                _commandType = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _updatedRowSource
            End Get
            Set(value As UpdateRowSource)
                _updatedRowSource = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return _designTimeVisible
            End Get
            Set(value As Boolean)
                _designTimeVisible = value
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return _transaction
            End Get
            Set(value As OleDbTransaction)
                _transaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(value As DbTransaction)
                _transaction = CType(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        ''' <summary>
        ''' Does nothing here, while OleDbCommand.Prepare prepares the statement at the provider and
        ''' throws when the connection is not set or not open.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Sub Cancel()
            ' Only an ExecuteNonQuery or ExecuteScalar in progress is held in _running; the
            ' command behind a reader is not, so Cancel has no effect on a reader.
            If _running IsNot Nothing Then _running.Cancel()
        End Sub

        ' The ODBC command for one execution: the SQL in MariaDB's dialect, the parameters in the order
        ' they were added, and the connection's open transaction (if any).
        Private Function NewOdbcCommand() As OdbcCommand
            If _connection Is Nothing Then Throw New InvalidOperationException("The command has no connection.")
            If _connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is not open.")
            ' CommandType is not consulted, so the text always runs as SQL, whereas OleDbCommand
            ' treats StoredProcedure and TableDirect differently.
            Dim cmd As New OdbcCommand(SqlDialect.ToMariaDB(_commandText, _connection), _connection.Odbc)
            cmd.CommandTimeout = _commandTimeout
            ' The Transaction property is ignored here and the connection's open transaction is
            ' used, where OleDbCommand throws if its Transaction does not match the connection's
            ' pending one.
            If _connection.CurrentTransaction IsNot Nothing Then cmd.Transaction = _connection.CurrentTransaction.Odbc
            For Each p As OleDbParameter In _parameters
                cmd.Parameters.Add(p.ToOdbc())
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd = NewOdbcCommand()
                _running = cmd
                Try
                    Return cmd.ExecuteNonQuery()
                Finally
                    _running = Nothing
                End Try
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd = NewOdbcCommand()
                _running = cmd
                Try
                    Return cmd.ExecuteScalar()
                Finally
                    _running = Nothing
                End Try
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim cmd = NewOdbcCommand()
            Try
                Return New OleDbDataReader(cmd.ExecuteReader(behavior), cmd)
            Catch
                cmd.Dispose()
                Throw
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function
    End Class

End Namespace
