' Stands in for ADODB (Microsoft ADO, a COM library): a Recordset with its Fields, opened from SQL and a
' connection string through the OleDb stand-in and positioned on its first record.
Imports Stubs.OleDb

Namespace ADODB

    Public Class Recordset
        Private _table As DataTable

        ' Runs Source on a connection made from ActiveConnection and keeps the records it returns.
        Public Sub Open(Source As String, ActiveConnection As String)
            Dim table As New DataTable()
            Using connection As New OleDbConnection(ActiveConnection)
                Using adapter As New OleDbDataAdapter(Source, connection)
                    adapter.Fill(table)
                End Using
            End Using
            _table = table
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                If _table Is Nothing Then Throw New InvalidOperationException("The recordset is not open.")
                Return New Fields(_table)
            End Get
        End Property
    End Class

    Public Class Fields
        Private ReadOnly _table As DataTable

        Friend Sub New(table As DataTable)
            _table = table
        End Sub

        ' A field by name or by position.
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Dim column As DataColumn
                If TypeOf Index Is String Then
                    column = _table.Columns(CStr(Index))
                Else
                    column = _table.Columns(CInt(Index))
                End If
                If column Is Nothing Then Throw New ArgumentException("The recordset has no field " & CStr(Index) & ".")
                Return New Field(_table, column)
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly _table As DataTable
        Private ReadOnly _column As DataColumn

        Friend Sub New(table As DataTable, column As DataColumn)
            _table = table
            _column = column
        End Sub

        ' The value in the current (first) record; with no record there is none to read.
        Public ReadOnly Property Value As Object
            Get
                If _table.Rows.Count = 0 Then Throw New InvalidOperationException("The recordset has no current record.")
                Return _table.Rows(0)(_column)
            End Get
        End Property
    End Class

End Namespace
