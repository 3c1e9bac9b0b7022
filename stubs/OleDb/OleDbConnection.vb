' A stand-in for the Jet 4.0 OLE DB provider, which Mono lacks: the OleDb classes in this folder hand
' the work to SQLite through Mono.Data.Sqlite. SMGS.mdb is a SQLite file; when it does not exist it
' is made by running SMGS.sql from the same folder.
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Open turns the Data Source into a path, builds the file from the script when it is missing,
    ''' and keeps an open SqliteConnection in Inner; State depends only on whether Inner is set.
    ''' TableColumns and IsDateColumn read the table names and their columns once per file into
    ''' shared dictionaries under a lock. A column counts as a date when its declared type contains
    ''' DATE.
    ''' </summary>
    Public Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Friend Inner As SqliteConnection
        ' Per database file: table name -> its columns, and the names of date columns.
        Private Shared ReadOnly Tables As New Dictionary(Of String, Dictionary(Of String, List(Of String)))
        Private Shared ReadOnly DateColumns As New Dictionary(Of String, HashSet(Of String))

        Shared Sub New()
            JetSql.RegisterFunctions()
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = value
            End Set
        End Property

        ''' <summary>The file the Data Source names, with its backslashes made slashes.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim b As New DbConnectionStringBuilder()
                b.ConnectionString = _connectionString
                Dim path As Object = Nothing
                b.TryGetValue("Data Source", path)
                Return Convert.ToString(path).Replace("\", "/")
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' A fixed string even while closed, where the library class reports the provider's version
        ''' and throws when the connection is closed.
        ''' </summary>
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            If Inner IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim path As String = DataSource
            ' A missing file is created here, where the library class fails to open it.
            If Not File.Exists(path) Then CreateDatabase(path)
            Dim c As New SqliteConnection("Data Source=" & path)
            c.Open()
            Inner = c
        End Sub

        Private Shared Sub CreateDatabase(path As String)
            Dim script As String = IO.Path.Combine(IO.Path.GetDirectoryName(path), "SMGS.sql")
            If Not File.Exists(script) Then Throw New InvalidOperationException("Could not find file '" & path & "'.")
            Try
                Using c As New SqliteConnection("Data Source=" & path)
                    c.Open()
                    Using tr As SqliteTransaction = c.BeginTransaction(), cmd As SqliteCommand = c.CreateCommand()
                        cmd.Transaction = tr
                        cmd.CommandText = File.ReadAllText(script)
                        cmd.ExecuteNonQuery()
                        tr.Commit()
                    End Using
                End Using
            Catch
                File.Delete(path)
                Throw
            End Try
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            If Inner Is Nothing Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection.")
            Return New OleDbTransaction(Me, Inner.BeginTransaction(IsolationLevel.ReadCommitted))
        End Function

        ''' <summary>
        ''' The requested isolation level is ignored, so every transaction is ReadCommitted.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The columns of a table, in order, read once per database file.</summary>
        Friend Function TableColumns(table As String) As List(Of String)
            LoadSchema()
            Dim cols As List(Of String) = Nothing
            Return If(Tables(DataSource).TryGetValue(table, cols), cols, New List(Of String))
        End Function

        Friend Function IsDateColumn(column As String) As Boolean
            LoadSchema()
            Return DateColumns(DataSource).Contains(column)
        End Function

        Private Sub LoadSchema()
            Dim key As String = DataSource
            SyncLock Tables
                If Tables.ContainsKey(key) OrElse Inner Is Nothing Then Return
                Dim tabs As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
                Dim dates As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                Using cmd As SqliteCommand = Inner.CreateCommand()
                    cmd.CommandText = "select name from sqlite_master where type='table'"
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        While r.Read()
                            tabs(r.GetString(0)) = New List(Of String)
                        End While
                    End Using
                    For Each name As String In tabs.Keys
                        cmd.CommandText = "pragma table_info([" & name & "])"
                        Using r As SqliteDataReader = cmd.ExecuteReader()
                            While r.Read()
                                tabs(name).Add(Convert.ToString(r("name")))
                                If Convert.ToString(r("type")).ToUpperInvariant().Contains("DATE") Then dates.Add(Convert.ToString(r("name")))
                            End While
                        End Using
                    Next
                End Using
                Tables(key) = tabs
                DateColumns(key) = dates
            End SyncLock
        End Sub
    End Class

    Public Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly _connection As OleDbConnection
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(connection As OleDbConnection, inner As SqliteTransaction)
            _connection = connection
            Me.Inner = inner
        End Sub

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Inner.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Inner.Commit()
        End Sub

        Public Overrides Sub Rollback()
            Inner.Rollback()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
