' Stands in for System.Data.OleDb.OleDbTransaction (the OLE DB provider): a transaction handed on to
' System.Data.Odbc's OdbcTransaction.
Imports System.Data.Common
Imports System.Data.Odbc

Namespace Stubs.OleDb

    ''' <summary>
    ''' The provider's class also offers Begin for nested transactions, which this one does not.
    ''' </summary>
    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private _connection As OleDbConnection
        Friend ReadOnly Odbc As OdbcTransaction

        Friend Sub New(connection As OleDbConnection, inner As OdbcTransaction)
            _connection = connection
            Odbc = inner
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Odbc.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Odbc.Commit()
            Finish()
        End Sub

        Public Overrides Sub Rollback()
            Odbc.Rollback()
            Finish()
        End Sub

        Private Sub Finish()
            If _connection IsNot Nothing AndAlso _connection.CurrentTransaction Is Me Then _connection.CurrentTransaction = Nothing
            _connection = Nothing
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _connection IsNot Nothing Then
                Odbc.Dispose()
                Finish()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
