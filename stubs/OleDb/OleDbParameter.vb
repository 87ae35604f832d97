' Stands in for System.Data.OleDb.OleDbParameter, OleDbParameterCollection and OleDbType (the OLE DB
' provider). A parameter is handed on as an OdbcParameter; names are kept but binding is by position.
Imports System.Data.Common
Imports System.Data.Odbc

Namespace Stubs.OleDb

    ' The data types given to parameters (the OleDbType of the provider); each maps to an OdbcType.
    Public Enum OleDbType
        ''' <summary>
        ''' These values run from 0 in declaration order, unlike the provider's OleDbType, where
        ''' Integer is 3 and VarWChar is 202, so a type stored or cast as a number does not carry
        ''' over.
        ''' </summary>
        [Integer]
        SmallInt
        [Boolean]
        [Double]
        Currency
        [Decimal]
        [Date]
        DBTimeStamp
        VarWChar
        LongVarWChar
    End Enum

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private _name As String = ""
        Private _value As Object
        Private _direction As ParameterDirection = ParameterDirection.Input
        Private _isNullable As Boolean
        Private _size As Integer
        Private _sourceColumn As String = ""
        Private _sourceColumnNullMapping As Boolean
        Private _sourceVersion As DataRowVersion = DataRowVersion.Current
        Private _dbType As DbType?
        Private _oleDbType As OleDbType = OleDbType.VarWChar
        ' The ODBC type, when set through OleDbType or by the command builder from the column's schema.
        Friend OdbcTypeSet As OdbcType?

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            _name = name
            _value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            _name = name
            Me.OleDbType = dataType
        End Sub

        ''' <summary>
        ''' The getter returns only what was set, VarWChar by default, while the provider infers the
        ''' type from Value when none was set, so a parameter made with an Integer value reports
        ''' Integer there.
        ''' </summary>
        Public Property OleDbType As OleDbType
            Get
                Return _oleDbType
            End Get
            Set(value As OleDbType)
                _oleDbType = value
                Select Case value
                    Case OleDbType.Integer : OdbcTypeSet = OdbcType.Int
                    Case OleDbType.SmallInt : OdbcTypeSet = OdbcType.SmallInt
                    Case OleDbType.Boolean : OdbcTypeSet = OdbcType.Bit
                    Case OleDbType.Double : OdbcTypeSet = OdbcType.Double
                    Case OleDbType.Currency, OleDbType.Decimal : OdbcTypeSet = OdbcType.Decimal
                    ' OLE DB's Date carries the time of day; OdbcType.Date would drop it.
                    Case OleDbType.Date, OleDbType.DBTimeStamp : OdbcTypeSet = OdbcType.DateTime
                    Case OleDbType.VarWChar : OdbcTypeSet = OdbcType.NVarChar
                    Case OleDbType.LongVarWChar : OdbcTypeSet = OdbcType.NText
                End Select
            End Set
        End Property

        ''' <summary>
        ''' An unset DbType reads DbType.Object here, and neither this nor OleDbType updates the
        ''' other, whereas the provider keeps the two in step.
        ''' </summary>
        Public Overrides Property DbType As DbType
            Get
                Return If(_dbType, DbType.Object)
            End Get
            Set(value As DbType)
                _dbType = value
                OdbcTypeSet = Nothing
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _dbType = Nothing
            OdbcTypeSet = Nothing
        End Sub

        Public Overrides Property Direction As ParameterDirection
            Get
                Return _direction
            End Get
            Set(value As ParameterDirection)
                _direction = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
            Get
                Return _isNullable
            End Get
            Set(value As Boolean)
                _isNullable = value
            End Set
        End Property

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Overrides Property Size As Integer
            Get
                Return _size
            End Get
            Set(value As Integer)
                _size = value
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping As Boolean
            Get
                Return _sourceColumnNullMapping
            End Get
            Set(value As Boolean)
                _sourceColumnNullMapping = value
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _sourceVersion
            End Get
            Set(value As DataRowVersion)
                _sourceVersion = value
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
            End Set
        End Property

        ' The ODBC parameter sent for one execution. DATETIME columns keep whole seconds, so times are
        ' sent without their fraction: a row saved from Now then matches its stored value when updated
        ' again (the command builder compares the original values).
        Friend Function ToOdbc() As OdbcParameter
            Dim p As New OdbcParameter()
            p.ParameterName = _name
            If OdbcTypeSet.HasValue Then
                p.OdbcType = OdbcTypeSet.Value
            ElseIf _dbType.HasValue Then
                p.DbType = _dbType.Value
            End If
            p.Direction = _direction
            If _size <> 0 Then p.Size = _size
            If TypeOf _value Is Date Then
                Dim d = CDate(_value)
                p.Value = New Date(d.Ticks - d.Ticks Mod TimeSpan.TicksPerSecond, d.Kind)
            Else
                p.Value = _value
            End If
            Return p
        End Function
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            _items.Add(value)
            Return value
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
            Set(value As OleDbParameter)
                _items(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As OleDbParameter
            Get
                Dim i = IndexOf(parameterName)
                If i < 0 Then Throw New IndexOutOfRangeException("No parameter named " & parameterName & ".")
                Return _items(i)
            End Get
            Set(value As OleDbParameter)
                Dim i = IndexOf(parameterName)
                If i < 0 Then Throw New IndexOutOfRangeException("No parameter named " & parameterName & ".")
                _items(i) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return CType(_items, ICollection).SyncRoot
            End Get
        End Property

        ''' <summary>
        ''' Nothing is added here as it stands, while the provider's collection throws for a null
        ''' parameter or one already held by another collection.
        ''' </summary>
        Public Overloads Overrides Function Add(value As Object) As Integer
            _items.Add(CType(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overloads Overrides Function Contains(value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overloads Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overloads Overrides Function GetParameter(index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overloads Overrides Function GetParameter(parameterName As String) As DbParameter
            Return Item(parameterName)
        End Function

        Public Overloads Overrides Function IndexOf(value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function IndexOf(parameterName As String) As Integer
            Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _items.Insert(index, CType(value, OleDbParameter))
        End Sub

        ''' <summary>
        ''' A parameter not in the list is ignored here, while the provider throws
        ''' ArgumentException.
        ''' </summary>
        Public Overrides Sub Remove(value As Object)
            _items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        ''' <summary>
        ''' A missing name gives RemoveAt(-1) here, which throws ArgumentOutOfRangeException, where
        ''' the provider throws IndexOutOfRangeException.
        ''' </summary>
        Public Overloads Overrides Sub RemoveAt(parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overloads Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overloads Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            Item(parameterName) = CType(value, OleDbParameter)
        End Sub
    End Class

End Namespace
