' A stand-in for the Jet 4.0 OLE DB provider, which Mono lacks: the OleDb classes in this folder hand
' the work to SQLite through Mono.Data.Sqlite. A command translates its Access SQL (JetSql.vb) and
' binds its parameters by position, as Jet does.
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Date] = 7
    End Enum

    Public Class OleDbCommand
        Inherits DbCommand

        Private _text As String = ""
        Private _connection As OleDbConnection
        Private _transaction As OleDbTransaction
        Private ReadOnly _parameters As New OleDbParameterCollection()
        Private _timeout As Integer = 30
        Private _rowSource As UpdateRowSource = UpdateRowSource.Both

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            _text = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            _text = cmdText
            _connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            _transaction = transaction
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
            End Set
        End Property

        ''' <summary>
        ''' The timeout is stored but never handed to the SQLite command.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer
            Get
                Return _timeout
            End Get
            Set(value As Integer)
                _timeout = value
            End Set
        End Property

        ''' <summary>
        ''' Always reports Text and drops what is set, unlike the library class, which also accepts
        ''' StoredProcedure and TableDirect.
        ''' </summary>
        Public Overrides Property CommandType As CommandType
            Get
                Return CommandType.Text
            End Get
            Set(value As CommandType)
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _rowSource
            End Get
            Set(value As UpdateRowSource)
                _rowSource = value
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

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Using c As SqliteCommand = Prepared()
                Return New OleDbDataReader(c, behavior, _sql, _connection)
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = Prepared()
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The first column of the first row; Nothing when there is no row.</summary>
        Public Overrides Function ExecuteScalar() As Object
            Using r As OleDbDataReader = ExecuteReader()
                Return If(r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function

        Private _sql As JetSql

        ''' <summary>
        ''' A SQLite command for the translated text, with the values bound by position: one value
        ''' per placeholder, left to right; or, when fewer values were given and their number is
        ''' that of the distinct names, one value per name in order of first use.
        ''' </summary>
        Private Function Prepared() As SqliteCommand
            If _connection Is Nothing OrElse _connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            End If
            _sql = JetSql.Translate(_text, _connection)
            Dim c As SqliteCommand = _connection.Inner.CreateCommand()
            c.CommandText = _sql.Text
            If _transaction IsNot Nothing Then c.Transaction = _transaction.Inner
            Dim names As New List(Of String)
            For i As Integer = 0 To _sql.ParamNames.Count - 1
                Dim n As String = If(_sql.ParamNames(i) = "?", "?" & i, _sql.ParamNames(i).ToLowerInvariant())
                If Not names.Contains(n) Then names.Add(n)
            Next
            ' With fewer values than placeholders and as many values as distinct names, a value is
            ' reused for each use of its name, so two uses of @a take one value; the library class
            ' binds strictly by position and would report a missing value instead.
            Dim byName As Boolean = _parameters.Count < _sql.ParamNames.Count AndAlso _parameters.Count = names.Count
            For i As Integer = 0 To _sql.ParamNames.Count - 1
                Dim k As Integer = If(byName, names.IndexOf(_sql.ParamNames(i).ToLowerInvariant()), i)
                If k < 0 OrElse k >= _parameters.Count Then
                    c.Dispose()
                    Throw New InvalidOperationException("No value given for one or more required parameters.")
                End If
                c.Parameters.Add(New SqliteParameter("@p" & i, SqliteValue(_parameters.Item(k), _sql.DateParams(i))))
            Next
            Return c
        End Function

        ''' <summary>A parameter's value as stored: dates as 'yyyy-MM-dd HH:mm:ss', also text bound to a date.</summary>
        Private Shared Function SqliteValue(p As DbParameter, isDate As Boolean) As Object
            Dim v As Object = p.Value
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If TypeOf v Is String AndAlso (isDate OrElse TypeOf p Is OleDbParameter AndAlso CType(p, OleDbParameter).OleDbType = OleDbType.Date) Then
                Dim d As Date
                If Not JetSql.ParseDate(CStr(v), d) Then Throw New InvalidOperationException("Data type mismatch in criteria expression.")
                v = d
            End If
            If TypeOf v Is Date Then Return CDate(v).ToString(JetSql.DateFormat, CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
            If TypeOf v Is Decimal Then Return Convert.ToDouble(v)
            Return v
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        ''' <summary>
        ''' Setting Value leaves OleDbType and DbType unchanged, unlike the library class, which
        ''' infers them from the value.
        ''' </summary>
        Public Property OleDbType As OleDbType
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of DbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            _items.Add(p)
            Return p
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, Nothing)
            p.OleDbType = oleDbType
            _items.Add(p)
            Return p
        End Function

        ''' <summary>
        ''' Any DbParameter is accepted, where the library collection requires an OleDbParameter.
        ''' </summary>
        Public Overrides Function Add(value As Object) As Integer
            _items.Add(CType(value, DbParameter))
            Return _items.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _items.Contains(TryCast(value, DbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_items, Collections.ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Public Overrides Function GetEnumerator() As Collections.IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _items(index)
        End Function

        ''' <summary>
        ''' An unknown name makes IndexOf give -1 and the list throw ArgumentOutOfRangeException,
        ''' here and in the by-name RemoveAt and SetParameter; the library class throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _items(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _items.IndexOf(TryCast(value, DbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _items.Insert(index, CType(value, DbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _items.Remove(CType(value, DbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _items(index) = value
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _items(IndexOf(parameterName)) = value
        End Sub
    End Class

End Namespace
