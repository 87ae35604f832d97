' Stands in for System.Data.OleDb.OleDbDataReader (the OLE DB provider): a reader handed on to
' System.Data.Odbc's OdbcDataReader.
Imports System.Data.Common
Imports System.Data.Odbc

Namespace Stubs.OleDb

    ''' <summary>
    ''' GetData is not overridden, so it falls to DbDataReader, which throws NotSupportedException,
    ''' where the provider's reader returns an OleDbDataReader for a chapter column; nor is there a
    ''' GetTimeSpan as in the provider.
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _reader As OdbcDataReader
        Private ReadOnly _command As OdbcCommand

        Friend Sub New(reader As OdbcDataReader, command As OdbcCommand)
            _reader = reader
            _command = command
        End Sub

        Public Overrides Sub Close()
            _reader.Close()
            _command.Dispose()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Return _reader.GetSchemaTable()
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return _reader.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _reader.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _reader.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _reader.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _reader.RecordsAffected
            End Get
        End Property

        Default Public Overloads Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return _reader(ordinal)
            End Get
        End Property

        Default Public Overloads Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return _reader(name)
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return _reader.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return _reader.NextResult()
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _reader.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return _reader.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _reader.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _reader.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return _reader.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Return _reader.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return _reader.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return _reader.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return _reader.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return _reader.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return _reader.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return _reader.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return _reader.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return _reader.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return _reader.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return _reader.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return _reader.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return _reader.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return _reader.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return _reader.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return _reader.GetString(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
