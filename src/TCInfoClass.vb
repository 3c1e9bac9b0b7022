' Records and lists transfer certificate rows in the TC table over OleDb, with TC_Properties
' carrying one certificate's values into Insert. Insert runs three commands on one connection that
' it opens itself: a lookup by TCNo, a lookup by AdminNo, then the insert. Its result code
' therefore reports both duplicate checks and the insert outcome. TCIssuesByAcademicYear reads one
' academic year's rows back for display. OleDb binds parameters by position, so every AddWithValue
' sequence here must follow the order of the placeholders in its SQL.
Imports System.Data.OleDb
Public Class TCInfoClass

    ''' <summary>
    ''' Returns -1 without inserting when the TCNo is already in the table. Otherwise it inserts and
    ''' returns 1 when the AdminNo had no earlier row, 2 when it had one, or 0 when the insert
    ''' affected no rows. For example, a second certificate for an admission number with a new TCNo
    ''' returns 2, and a repeated TCNo returns -1 whatever the AdminNo.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As TC_Properties) As Integer
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            ' The connection stays open across all three commands, and the Using block closes it
            ' on every return path.
            Connection.Open()
            Dim Command As OleDbCommand = New OleDbCommand("Select id from TC Where TCNo=@TCNo", Connection)
            Command.Parameters.AddWithValue("@TCNo", InsertRecord.TCNo)
            ' ExecuteScalar gives Nothing only when no row matches, and only that case lets the
            ' insert go ahead.
            Dim result As Object = Command.ExecuteScalar()
            If result Is Nothing Then
                ' The AdminNo check never blocks the insert; it only chooses between the results 1
                ' and 2.
                Command = New OleDbCommand("Select id from TC Where AdminNo=@AdminNo", Connection)
                Command.Parameters.AddWithValue("@AdminNo", InsertRecord.AdminNo)
                Dim result1 As Object = Command.ExecuteScalar()
                Dim RecordsCount As Integer
                If result1 Is Nothing Then
                    RecordsCount = 1
                Else
                    RecordsCount = 2
                End If
                'Second Argument 1 for Success 0 for failure
                Command = New OleDbCommand("Insert into TC(tDate, AdminNo, StudentName, FatherName, DOB, DOA, DOL, DOATC, JoinClass, Gender, PresentClass, Nationality, PromQualified, PaidFee, Attendance, MotherTongue, Medium, IdentMarks, TCNo, AYear) values(@tDate, @AdminNo, @StudentName, @FatherName, @DOB, @DOA, @DOL, @DOATC, @JoinClass, @Gender, @PresentClass, @Nationality, @PromQualified, @PaidFee, @Attendance, @MotherTongue, @Medium, @IdentMarks, @TCNo, @AYear)", Connection)
                ' These twenty parameters are added in exactly the column order of the insert
                ' statement. Reordering either side shifts values into the wrong columns, because
                ' the names play no part in binding.
                Command.Parameters.AddWithValue("@tDate", InsertRecord.tDate)
                Command.Parameters.AddWithValue("@AdminNo", InsertRecord.AdminNo)
                Command.Parameters.AddWithValue("@StudentName", InsertRecord.StudentName)
                Command.Parameters.AddWithValue("@FatherName", InsertRecord.FatherName)
                Command.Parameters.AddWithValue("@DOB", InsertRecord.DOB)
                Command.Parameters.AddWithValue("@DOA", InsertRecord.DOA)
                Command.Parameters.AddWithValue("@DOL", InsertRecord.DOL)
                Command.Parameters.AddWithValue("@DOATC", InsertRecord.DOATC)
                Command.Parameters.AddWithValue("@JoinClass", InsertRecord.JoinClass)
                Command.Parameters.AddWithValue("@Gender", InsertRecord.Gender)
                Command.Parameters.AddWithValue("@PresentClass", InsertRecord.PresentClass)
                Command.Parameters.AddWithValue("@Nationality", InsertRecord.Nationality)
                Command.Parameters.AddWithValue("@PromQualified", InsertRecord.PromQualified)
                Command.Parameters.AddWithValue("@PaidFee", InsertRecord.PaidFee)
                Command.Parameters.AddWithValue("@Attendance", InsertRecord.Attendance)
                Command.Parameters.AddWithValue("@MotherTongue", InsertRecord.MotherTongue)
                Command.Parameters.AddWithValue("@Medium", InsertRecord.Medium)
                Command.Parameters.AddWithValue("@IdentMarks", InsertRecord.IdentMarks)
                Command.Parameters.AddWithValue("@TCNo", InsertRecord.TCNo)
                Command.Parameters.AddWithValue("@AYear", InsertRecord.AYear)
                ' A zero row count overrides the 1 or 2 chosen above, so callers see 0 when the
                ' insert changed nothing.
                Dim Successful As Long = Command.ExecuteNonQuery()
                If Successful = 0 Then
                    RecordsCount = 0
                End If
                Return RecordsCount
            Else
                Return -1
            End If
        End Using
    End Function
    ''' <summary>
    ''' Fill opens the adapter's connection for the query and closes it again, so no explicit Open
    ''' is needed. Rows come back with the newest tDate first, and a year with no certificates
    ''' yields an empty table.
    ''' </summary>
    Public Shared Function TCIssuesByAcademicYear(ByVal AcademicYear As String) As DataTable
        Dim Table As DataTable = New DataTable()
        Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select * from TC Where AYear=@AYear order by tDate desc", ConnectionClass.GetConnection())
        DataAdapter.SelectCommand.Parameters.AddWithValue("@AYear", AcademicYear)
        DataAdapter.Fill(Table)
        Return Table
    End Function
End Class
''' <summary>
''' Plain holder of one certificate's values; Insert reads every property except Id.
''' </summary>
Public Class TC_Properties

    Private _Id As Integer
    Public Property AYear() As String
        Get
            Return _AYear
        End Get
        Set(ByVal value As String)
            _AYear = value
        End Set
    End Property
    Public Property Id() As Integer
        Get
            Return _Id
        End Get
        Set(ByVal value As Integer)
            _Id = value
        End Set
    End Property
    ''' <summary>
    ''' Date properties are value types, so one that is never set keeps Date.MinValue, and Insert
    ''' passes that value to the database as it is.
    ''' </summary>
    Public Property tDate() As Date
        Get
            Return _tDate
        End Get
        Set(ByVal value As Date)
            _tDate = value
        End Set
    End Property
    ''' <summary>
    ''' Several certificates may share an AdminNo; Insert reports such a repeat only through its
    ''' result 2.
    ''' </summary>
    Public Property AdminNo() As String
        Get
            Return _AdminNo
        End Get
        Set(ByVal value As String)
            _AdminNo = value
        End Set
    End Property
    Public Property StudentName() As String
        Get
            Return _StudentName
        End Get
        Set(ByVal value As String)
            _StudentName = value
        End Set
    End Property
    Public Property FatherName() As String
        Get
            Return _FatherName
        End Get
        Set(ByVal value As String)
            _FatherName = value
        End Set
    End Property
    Public Property DOB() As Date
        Get
            Return _DOB
        End Get
        Set(ByVal value As Date)
            _DOB = value
        End Set
    End Property
    Public Property DOA() As Date
        Get
            Return _DOA
        End Get
        Set(ByVal value As Date)
            _DOA = value
        End Set
    End Property
    Public Property DOL() As Date
        Get
            Return _DOL
        End Get
        Set(ByVal value As Date)
            _DOL = value
        End Set
    End Property
    Public Property DOATC() As Date
        Get
            Return _DOATC
        End Get
        Set(ByVal value As Date)
            _DOATC = value
        End Set
    End Property
    Public Property JoinClass() As String
        Get
            Return _JoinClass
        End Get
        Set(ByVal value As String)
            _JoinClass = value
        End Set
    End Property
    Public Property Gender() As String
        Get
            Return _Gender
        End Get
        Set(ByVal value As String)
            _Gender = value
        End Set
    End Property
    Public Property PresentClass() As String
        Get
            Return _PresentClass
        End Get
        Set(ByVal value As String)
            _PresentClass = value
        End Set
    End Property
    Public Property Nationality() As String
        Get
            Return _Nationality
        End Get
        Set(ByVal value As String)
            _Nationality = value
        End Set
    End Property
    Public Property PromQualified() As String
        Get
            Return _PromQualified
        End Get
        Set(ByVal value As String)
            _PromQualified = value
        End Set
    End Property
    Public Property PaidFee() As String
        Get
            Return _PaidFee
        End Get
        Set(ByVal value As String)
            _PaidFee = value
        End Set
    End Property
    Public Property Attendance() As String
        Get
            Return _Attendance
        End Get
        Set(ByVal value As String)
            _Attendance = value
        End Set
    End Property
    Public Property MotherTongue() As String
        Get
            Return _MotherTongue
        End Get
        Set(ByVal value As String)
            _MotherTongue = value
        End Set
    End Property
    Public Property Medium() As String
        Get
            Return _Medium
        End Get
        Set(ByVal value As String)
            _Medium = value
        End Set
    End Property
    Public Property IdentMarks() As String
        Get
            Return _IdentMarks
        End Get
        Set(ByVal value As String)
            _IdentMarks = value
        End Set
    End Property
    ''' <summary>
    ''' Insert refuses to add a row whose TCNo is already in the table, returning -1 instead.
    ''' </summary>
    Public Property TCNo() As String
        Get
            Return _TCNo
        End Get
        Set(ByVal value As String)
            _TCNo = value
        End Set
    End Property
    Private _tDate As Date
    Private _AdminNo As String
    Private _StudentName As String
    Private _FatherName As String
    Private _DOB As Date
    Private _DOA As Date
    Private _DOL As Date
    Private _DOATC As Date
    Private _JoinClass As String
    Private _Gender As String
    Private _PresentClass As String
    Private _Nationality As String
    Private _PromQualified As String
    Private _PaidFee As String
    Private _Attendance As String
    Private _MotherTongue As String
    Private _Medium As String
    Private _IdentMarks As String
    Private _TCNo As String
    Private _AYear As String
End Class
