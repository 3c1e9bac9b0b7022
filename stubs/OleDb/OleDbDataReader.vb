' A stand-in for the Jet 4.0 OLE DB provider, which Mono lacks: the OleDb classes in this folder hand
' the work to SQLite through Mono.Data.Sqlite. A reader takes all rows at once, so that several can
' be open on one connection; columns are typed by their declared type (LONG -> Int32, DATETIME ->
' DateTime...), expression columns by what they compute.
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _names As New List(Of String)
        Private ReadOnly _declared As New List(Of String)
        Private ReadOnly _types As New List(Of Type)
        Private ReadOnly _rows As New List(Of Object())
        Private ReadOnly _schema As DataTable
        Private ReadOnly _recordsAffected As Integer
        Private ReadOnly _connection As OleDbConnection
        Private ReadOnly _closeConnection As Boolean
        Private _row As Integer = -1
        Private _closed As Boolean

        Friend Sub New(c As SqliteCommand, behavior As CommandBehavior, sql As JetSql, connection As OleDbConnection)
            _connection = connection
            _closeConnection = (behavior And CommandBehavior.CloseConnection) <> 0
            Dim keyInfo As Boolean = (behavior And (CommandBehavior.KeyInfo Or CommandBehavior.SchemaOnly)) <> 0
            Using r As SqliteDataReader = c.ExecuteReader(behavior And (CommandBehavior.KeyInfo Or CommandBehavior.SchemaOnly))
                Dim n As Integer = r.VisibleFieldCount
                Dim useNames As Boolean = sql.ColumnNames IsNot Nothing AndAlso sql.ColumnNames.Count = n
                For i As Integer = 0 To n - 1
                    _names.Add(If(useNames, sql.ColumnNames(i), r.GetName(i)))
                    _declared.Add(r.GetDataTypeName(i).ToUpperInvariant())
                Next
                If keyInfo Then _schema = r.GetSchemaTable()
                If (behavior And CommandBehavior.SchemaOnly) = 0 Then
                    While r.Read()
                        Dim row(n - 1) As Object
                        For i As Integer = 0 To n - 1
                            Try
                                row(i) = r.GetValue(i)
                            Catch ex As FormatException
                                row(i) = DBNull.Value
                            End Try
                        Next
                        _rows.Add(row)
                    End While
                End If
                _recordsAffected = r.RecordsAffected
                For i As Integer = 0 To n - 1
                    _types.Add(ColumnType(_declared(i), If(useNames, sql.ColumnExprs(i), ""), i))
                    For Each row As Object() In _rows
                        row(i) = ToType(row(i), _types(i))
                    Next
                Next
            End Using
            If _schema IsNot Nothing Then
                For Each s As DataRow In _schema.Rows
                    Dim i As Integer = CInt(s("ColumnOrdinal"))
                    If i >= _names.Count Then Continue For
                    s("ColumnName") = _names(i)
                    s("DataType") = _types(i)
                    s("BaseCatalogName") = DBNull.Value
                    s("IsLong") = _declared(i) = "MEMO" OrElse _declared(i) = "BLOB"
                Next
            End If
        End Sub

        ''' <summary>The .NET type of a column: by its declared type, else by its expression and values.</summary>
        Private Function ColumnType(declared As String, expr As String, i As Integer) As Type
            If declared.Contains("INT") OrElse declared.Contains("LONG") Then Return GetType(Integer)
            If declared.Contains("DOUB") OrElse declared.Contains("REAL") OrElse declared.Contains("FLOA") Then Return GetType(Double)
            If declared.Contains("DATE") Then Return GetType(Date)
            If declared.Contains("BIT") OrElse declared.Contains("BOOL") Then Return GetType(Boolean)
            If declared.Contains("BLOB") Then Return GetType(Byte())
            If declared <> "" Then Return GetType(String)
            Dim e As String = Regex.Replace(expr.ToLowerInvariant(), "'(?:[^']|'')*'", "''")
            If Regex.IsMatch(e, "^[(\s]*(select\s+)?count\s*\(") Then Return GetType(Integer)
            Dim values As New List(Of Object)
            For Each row As Object() In _rows
                If Not Convert.IsDBNull(row(i)) Then values.Add(row(i))
            Next
            If values.Count > 0 AndAlso values.TrueForAll(Function(v) TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")) Then Return GetType(Date)
            If values.Exists(Function(v) TypeOf v Is String) Then Return GetType(String)
            If values.Exists(Function(v) TypeOf v Is Byte()) Then Return GetType(Byte())
            If values.Exists(Function(v) TypeOf v Is Double) OrElse Regex.IsMatch(e, "\b(sum|avg)\s*\(|[-+*/]") Then Return GetType(Double)
            Return If(values.Count > 0, GetType(Integer), GetType(String))
        End Function

        Private Shared Function ToType(v As Object, t As Type) As Object
            If Convert.IsDBNull(v) OrElse v.GetType() Is t Then Return v
            If t Is GetType(Date) AndAlso TypeOf v Is String Then
                Dim d As Date
                Return If(JetSql.ParseDate(CStr(v), d), CObj(d), DBNull.Value)
            End If
            Try
                Return Convert.ChangeType(v, t, CultureInfo.InvariantCulture)
            Catch ex As Exception
                Return DBNull.Value
            End Try
        End Function

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _names.Count
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _recordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Default Public Overloads Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overloads Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            If _row < _rows.Count Then _row += 1
            Return _row < _rows.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            _row = _rows.Count
            Return False
        End Function

        Public Overrides Sub Close()
            _closed = True
            If _closeConnection Then _connection.Close()
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            ' This is Nothing unless the reader was made with KeyInfo or SchemaOnly, whereas the
            ' real OleDbDataReader builds a schema table whenever it is asked.
            Return _schema
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _names(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Dim i As Integer = _names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _types(ordinal)
        End Function

        ''' <summary>The OLE DB type name, as Jet's provider gives it.</summary>
        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            If _declared(ordinal) = "MEMO" Then Return "DBTYPE_WLONGVARCHAR"
            Select Case _types(ordinal).Name
                Case "Int32" : Return "DBTYPE_I4"
                Case "Double" : Return "DBTYPE_R8"
                Case "DateTime" : Return "DBTYPE_DATE"
                Case "Boolean" : Return "DBTYPE_BOOL"
                Case "Byte[]" : Return "DBTYPE_LONGVARBINARY"
                Case Else : Return "DBTYPE_WVARCHAR"
            End Select
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            If _row < 0 OrElse _row >= _rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return _rows(_row)(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        ''' <summary>
        ''' Most getters from here on convert the stored value through Convert, CDate or CStr, so
        ''' asking for a type other than the column's can succeed; the real OleDbDataReader throws
        ''' InvalidCastException when the type does not match.
        ''' </summary>
        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Dim b As Byte() = CType(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return b.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, b.Length - dataOffset)))
            Array.Copy(b, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Dim s As String = GetString(ordinal)
            If buffer Is Nothing Then Return s.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, s.Length - dataOffset)))
            s.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return CType(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As Collections.IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
