' Stands in for System.Data.OleDb.OleDbCommandBuilder (the OLE DB provider): System.Data.Common's command
' builder over the OleDb stand-in. Parameters take their ODBC type from the column schema; placeholders are "?".
Imports System.Data.Common
Imports System.Data.Odbc

Namespace Stubs.OleDb

    Public NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Private _hooked As OleDbDataAdapter

        Public Sub New()
            ' MariaDB quotes names with backticks.
            QuotePrefix = "`"
            QuoteSuffix = "`"
        End Sub

        Public Sub New(adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub

        Public Shadows Function GetInsertCommand() As OleDbCommand
            Return CType(MyBase.GetInsertCommand(), OleDbCommand)
        End Function

        Public Shadows Function GetUpdateCommand() As OleDbCommand
            Return CType(MyBase.GetUpdateCommand(), OleDbCommand)
        End Function

        Public Shadows Function GetDeleteCommand() As OleDbCommand
            Return CType(MyBase.GetDeleteCommand(), OleDbCommand)
        End Function

        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, row As DataRow, statementType As StatementType, whereClause As Boolean)
            ' The schema's ProviderType is taken as an OdbcType, so generated parameters carry
            ' ODBC types, where OleDbCommandBuilder sets OleDbType from it.
            CType(parameter, OleDbParameter).OdbcTypeSet = CType(row(SchemaTableColumn.ProviderType), OdbcType)
        End Sub

        Protected Overloads Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal.ToString()
        End Function

        Protected Overloads Overrides Function GetParameterName(parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "?"
        End Function

        ' Called with the adapter being attached and, later, with the same adapter being detached.
        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            If adapter Is _hooked Then
                RemoveHandler _hooked.RowUpdating, AddressOf OnRowUpdating
                _hooked = Nothing
            Else
                _hooked = CType(adapter, OleDbDataAdapter)
                AddHandler _hooked.RowUpdating, AddressOf OnRowUpdating
            End If
        End Sub

        Private Sub OnRowUpdating(sender As Object, e As OleDbRowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

End Namespace
