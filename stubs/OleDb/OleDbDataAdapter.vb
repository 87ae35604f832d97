' Stands in for System.Data.OleDb.OleDbDataAdapter, its RowUpdating/RowUpdated events and their event
' arguments and handlers (the OLE DB provider). Fill and Update are System.Data.Common's, run through the
' OleDb stand-in's commands.
Imports System.Data.Common

Namespace Stubs.OleDb

    Public Delegate Sub OleDbRowUpdatedEventHandler(sender As Object, e As OleDbRowUpdatedEventArgs)
    Public Delegate Sub OleDbRowUpdatingEventHandler(sender As Object, e As OleDbRowUpdatingEventArgs)

    ''' <summary>
    ''' Neither event-args class here adds the provider's Command property typed OleDbCommand, so
    ''' handlers get only the base class's Command as IDbCommand.
    ''' </summary>
    Public NotInheritable Class OleDbRowUpdatedEventArgs
        Inherits RowUpdatedEventArgs

        Public Sub New(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub
    End Class

    Public NotInheritable Class OleDbRowUpdatingEventArgs
        Inherits RowUpdatingEventArgs

        Public Sub New(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdated As OleDbRowUpdatedEventHandler
        Public Event RowUpdating As OleDbRowUpdatingEventHandler

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        Protected Overrides Function CreateRowUpdatedEvent(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping) As RowUpdatedEventArgs
            Return New OleDbRowUpdatedEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Function CreateRowUpdatingEvent(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping) As RowUpdatingEventArgs
            Return New OleDbRowUpdatingEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Sub OnRowUpdated(value As RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, CType(value, OleDbRowUpdatedEventArgs))
        End Sub

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, CType(value, OleDbRowUpdatingEventArgs))
        End Sub
    End Class

End Namespace
