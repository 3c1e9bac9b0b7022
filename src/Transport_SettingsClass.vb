' Reads and saves the transport_settings table and derives per-year values from it: the transport
' account id and the list of months transport runs. GetSettings and SaveSettings work as a pair on
' a whole DataSet, while the two lookups each query a single academic year.
' Transport_SettingsClass_Properties mirrors the columns of one settings row.
Imports System.Data.OleDb
Public Class Transport_SettingsClass

    ''' <summary>
    ''' Fill places the rows in a table named Table, which is the name that Update in SaveSettings
    ''' later looks for.
    ''' </summary>
    Public Shared Function GetSettings() As DataSet
        Dim DataSet As DataSet = New DataSet
        Dim DataAdapater As OleDbDataAdapter = New OleDbDataAdapter("Select * from transport_settings", ConnectionClass.GetConnection())
        DataAdapater.Fill(DataSet)
        Return DataSet
    End Function
    ''' <summary>
    ''' The command builder is never used by name, but creating it attaches generated insert, update
    ''' and delete commands to the adapter, which Update needs. It can only do so when the select
    ''' returns a primary key. Returns the number of rows saved.
    ''' </summary>
    Public Shared Function SaveSettings(ByVal SaveData As DataSet) As Integer
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select * from transport_settings", ConnectionClass.GetConnection())
        Dim CommandBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(DataAdapter)
        Dim Count As Integer = DataAdapter.Update(SaveData)
        Return Count
    End Function
    ''' <summary>
    ''' Returns -1 when no settings row exists for the year.
    ''' </summary>
    Public Shared Function GetAccountIdByAcademicYear(ByVal AcademicYear As String) As Integer
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Dim Command As OleDbCommand = New OleDbCommand("Select TrasnportAccount from transport_settings where AcademicYear=@AcademicYear", Connection)
            Command.Parameters.AddWithValue("@AcademicYear", AcademicYear)
            Connection.Open()
            Dim result As Object = Command.ExecuteScalar()
            If result IsNot Nothing Then
                Return Convert.ToInt32(result)
            Else
                Return -1
            End If
        End Using
    End Function
    ''' <summary>
    ''' Falls back to CommonClass.Transport_StartMonth through March when the year has no settings
    ''' row, and if several rows match, the last one read wins. CommonClass.GetMonthsRange then
    ''' expands the two month names into the list.
    ''' </summary>
    Public Shared Function GetMonthsByAcademicYears(ByVal AcademicYear As String) As String()
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Dim StartMonth As String = CommonClass.Transport_StartMonth
            Dim EndMonth As String = "March"
            Dim Command As OleDbCommand = New OleDbCommand("Select StartMonth, EndMonth from transport_settings where AcademicYear=@AcademicYear", Connection)
            Command.Parameters.AddWithValue("@AcademicYear", AcademicYear)
            Connection.Open()
            Using Reader As OleDbDataReader = Command.ExecuteReader()
                While Reader.Read()
                    StartMonth = Reader("StartMonth").ToString()
                    EndMonth = Reader("EndMonth").ToString()
                End While
            End Using
            Dim ReturnMonths() As String = CommonClass.GetMonthsRange(StartMonth, EndMonth)
            Return ReturnMonths
        End Using
    End Function

End Class
Public Class Transport_SettingsClass_Properties

    Private _ID As Integer
    Private _AcademicYear As String
    Private _StartMonth As String
    Private _EndMonth As String
    Private _TrasnportAccount As Integer

    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
    Public Property AcademicYear() As String
        Get
            Return _AcademicYear
        End Get
        Set(ByVal value As String)
            _AcademicYear = value
        End Set
    End Property
    Public Property StartMonth() As String
        Get
            Return _StartMonth
        End Get
        Set(ByVal value As String)
            _StartMonth = value
        End Set
    End Property
    Public Property EndMonth() As String
        Get
            Return _EndMonth
        End Get
        Set(ByVal value As String)
            _EndMonth = value
        End Set
    End Property
    Public Property TrasnportAccount() As Integer
        Get
            Return _TrasnportAccount
        End Get
        Set(ByVal value As Integer)
            _TrasnportAccount = value
        End Set
    End Property

End Class
