' Stands in for System.Data.OleDb.OleDbConnection (the OLE DB provider): a connection that hands on to
' System.Data.Odbc. The settings hold ODBC connection strings; a "Provider=...;" part is dropped.
Imports System.Data.Common
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

Namespace Stubs.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Friend ReadOnly Odbc As New OdbcConnection()
        ' ODBC transactions are per connection, so every command on it takes part in the open one.
        Friend CurrentTransaction As OleDbTransaction

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = If(value, "")
                Dim parts = _connectionString.Split(";"c).Where(Function(p) Not Regex.IsMatch(p, "^\s*Provider\s*=", RegexOptions.IgnoreCase)).ToList()
                ' Like OLE DB, an UPDATE reports the rows it matched, also those it left unchanged (MariaDB's
                ' FOUND_ROWS, option flag 2); the data adapter takes 0 rows for a concurrency violation.
                Dim i = parts.FindIndex(Function(p) Regex.IsMatch(p, "^\s*Options?\s*=\s*\d+\s*$", RegexOptions.IgnoreCase))
                If i < 0 Then
                    parts.Add("Option=2")
                Else
                    Dim kv = parts(i).Split("="c)
                    parts(i) = kv(0) & "=" & (CLng(kv(1)) Or 2).ToString()
                End If
                Odbc.ConnectionString = String.Join(";", parts.Where(Function(p) p.Trim() <> ""))
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return Odbc.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Odbc.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Odbc.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Odbc.State
            End Get
        End Property

        Public Overrides Sub Open()
            Odbc.Open()
        End Sub

        Public Overrides Sub Close()
            CurrentTransaction = Nothing
            Odbc.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Odbc.ChangeDatabase(databaseName)
        End Sub

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Dim inner As OdbcTransaction
            If isolationLevel = IsolationLevel.Unspecified Then
                inner = Odbc.BeginTransaction()
            Else
                inner = Odbc.BeginTransaction(isolationLevel)
            End If
            CurrentTransaction = New OleDbTransaction(Me, inner)
            Return CurrentTransaction
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                CurrentTransaction = Nothing
                Odbc.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
