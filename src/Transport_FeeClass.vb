' Keeps per-student, per-month transport fee rows in the transport_fee table and reads them
' together with student, class, route and point data. New rows are inserted as a list inside one
' transaction. Rows are changed one at a time by ID, and removed per student and year only while
' no month is marked 'Completed'. The read methods join Adm_CurrentStudent, Adm_StudentClasses,
' routeMaster and pointMaster, and some take admin_no while others take admin_no1, so callers must
' pass the identifier each one expects. Transport_FeeClass_Properties carries one row's values.
Imports System.Data.OleDb
Public Class Transport_FeeClass

    ''' <summary>
    ''' All inserts share one transaction, which commits only after the loop finishes, so a row that
    ''' fails stops the method before anything is committed. Records is overwritten on each pass, so
    ''' the result is the last insert's row count: 1 for a list of three rows, and 0 for an empty
    ''' list.
    ''' </summary>
    Public Shared Function Insert_TransportDetails(ByVal InsertTransportList As List(Of Transport_FeeClass_Properties)) As Integer
        Dim Records = 0
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Connection.Open()
            Dim FeeTransaction As OleDbTransaction = Connection.BeginTransaction()
            For Each Transport In InsertTransportList
                ' Each command must be given FeeTransaction, because OleDb rejects a command run
                ' on a connection with an open transaction unless that transaction is attached.
                ' The parameters below follow the column order, since binding is positional.
                Dim Command As OleDbCommand = New OleDbCommand("Insert into transport_fee(adminNo, tMonth, status, route, point, academicYear, amount) values(@adminNo, @tMonth, @status, @route, @point, @academicYear, @amount)", Connection, FeeTransaction)
                Command.Parameters.AddWithValue("@admin_No", Transport.adminNo)
                Command.Parameters.AddWithValue("@tMonth", Transport.tMonth)
                Command.Parameters.AddWithValue("@status", Transport.status)
                Command.Parameters.AddWithValue("@route", Transport.route)
                Command.Parameters.AddWithValue("@point", Transport.point)
                Command.Parameters.AddWithValue("@academicYear", Transport.academicYear)
                Command.Parameters.AddWithValue("@amount", Transport.amount)
                Records = Command.ExecuteNonQuery()
            Next
            FeeTransaction.Commit()
            Return Records
        End Using
    End Function
    ''' <summary>
    ''' Only status, route, point and amount change; the row's adminNo, tMonth and academicYear stay
    ''' as they were. Returns the number of rows affected, which is 0 when no row has that ID.
    ''' </summary>
    Public Shared Function Modify_SingleRecord(ByVal ModifyRecord As Transport_FeeClass_Properties) As Integer
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Connection.Open()
            Dim Command As OleDbCommand = New OleDbCommand("Update transport_fee set status=@status, route=@route, point=@point, amount=@amount Where ID=@ID", Connection)
            Command.Parameters.AddWithValue("@status", ModifyRecord.status)
            Command.Parameters.AddWithValue("@route", ModifyRecord.route)
            Command.Parameters.AddWithValue("@point", ModifyRecord.point)
            Command.Parameters.AddWithValue("@amount", ModifyRecord.amount)
            Command.Parameters.AddWithValue("@ID", ModifyRecord.ID)
            Dim Records As Long = Command.ExecuteNonQuery()
            Return Convert.ToInt32(Records)
        End Using
    End Function
    ''' <summary>
    ''' Returns -1 and deletes nothing when any month of that student and year is 'Completed'.
    ''' Otherwise it deletes every month row for the pair and returns how many were removed, 0 if
    ''' there were none. For example, twelve months all 'Running' give 12.
    ''' </summary>
    Public Shared Function Delete_TransportByStudent(ByVal AdminNo As Integer, ByVal AcademicYear As String) As Integer
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Connection.Open()
            ' The guard counts only rows whose status text is 'Completed', so other status values
            ' never block the delete.
            Dim Command As OleDbCommand = New OleDbCommand("Select count(*) from transport_fee Where adminNo=@adminNo and academicYear=@academicYear and status='Completed'", Connection)
            Command.Parameters.AddWithValue("@adminNo", AdminNo)
            Command.Parameters.AddWithValue("@academicYear", AcademicYear)
            Dim PayedMonths As Object = Command.ExecuteScalar()
            If Convert.ToInt32(PayedMonths) = 0 Then
                Command = New OleDbCommand("Delete from transport_fee Where adminNo=@adminNo and academicYear=@academicYear", Connection)
                Command.Parameters.AddWithValue("@adminNo", AdminNo)
                Command.Parameters.AddWithValue("@academicYear", AcademicYear)
                Dim result As Long = Command.ExecuteNonQuery()
                Return Convert.ToInt32(result)
            Else
                Return -1
            End If
        End Using
    End Function
    ''' <summary>
    ''' True when transport_fee has at least one row for the academic year value bound below, and
    ''' false when the count is zero.
    ''' </summary>
    Public Shared Function Transport_Exists() As Boolean
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Connection.Open()
            Dim Command As OleDbCommand = New OleDbCommand("Select count(*) from transport_fee Where academicYear=@academicYear", Connection)
            Command.Parameters.AddWithValue("@academicYear", acadamicyear)
            Dim Result As Object = Command.ExecuteScalar()
            If Convert.ToInt32(Result) = 0 Then
                Return False
            End If
            Return True
        End Using
    End Function
    ''' <summary>
    ''' Lists students of the class, section and year who have no transport_fee row at all for that
    ''' year. StudentName joins the three name parts with single spaces, so an empty middle name
    ''' leaves two spaces.
    ''' </summary>
    Public Shared Function GetStudents(ByVal ClassFor As String, ByVal Section As String, ByVal AcademicYear As String) As DataTable
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Dim Table As DataTable = New DataTable()
            Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select s.admin_no, a.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName from Adm_StudentClasses a INNER JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1 Where a.academicyear=@ayear and a.yea=@yea and a.sec=@sec and s.admin_no not in (Select adminNo from transport_fee where academicYear=@tyear group by adminNo)", Connection)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@ayear", AcademicYear)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@yea", ClassFor)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sec", Section)
            ' The year is bound a second time because the subquery's placeholder needs its own
            ' positional parameter.
            DataAdapter.SelectCommand.Parameters.AddWithValue("@tyear", AcademicYear)
            DataAdapter.Fill(Table)
            Return Table
        End Using
    End Function
    ''' <summary>
    ''' Returns one row per student of the class, section and year who has a transport_fee row for
    ''' MonthName. A fee row whose route or point has no master record is dropped by the inner
    ''' joins. Access needs the nested parentheses to chain more than two joins.
    ''' </summary>
    Public Shared Function GetStudentsByMonth(ByVal ClassFor As String, ByVal Section As String, ByVal AcademicYear As String, ByVal MonthName As String) As DataTable
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Dim Table As DataTable = New DataTable()
            Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select t.adminNo, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, t.status, r.routeName, p.pointName from (((Adm_CurrentStudent s INNER JOIN transport_fee t ON s.admin_no=t.adminNo) INNER JOIN routeMaster r ON r.Id=t.route) INNER JOIN pointMaster p ON p.id=t.point) Where s.admin_no1 in (select admin_no1 from Adm_StudentClasses where yea=@yea and sec=@sec and academicyear=@ayear) and t.academicYear=@tyear and tMonth=@tMonth", Connection)
            ' Parameter order follows the placeholders: the three subquery values first, then the
            ' fee year and the month.
            DataAdapter.SelectCommand.Parameters.AddWithValue("@yea", ClassFor)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sec", Section)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@ayear", AcademicYear)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@tyear", AcademicYear)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@tMonth", MonthName)
            DataAdapter.Fill(Table)
            Return Table
        End Using
    End Function
    ''' <summary>
    ''' AdmNo is an admin_no1 value, which the subquery translates to admin_no before it is matched
    ''' against transport_fee.adminNo. The amount comes from the stored fee row, whereas
    ''' GetFeeDueTransportMonths reads the point's amount.
    ''' </summary>
    Public Shared Function GetTransportMonths(ByVal AdmNo As String, ByVal AcademicYear As String) As DataTable
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Dim Table As DataTable = New DataTable()
            Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select t.Id, t.tMonth, t.status, t.route, t.point, r.routeName, p.pointName, t.amount from ((transport_fee t INNER JOIN routeMaster r ON r.Id=t.route) INNER JOIN pointMaster p ON p.id=t.point) Where adminNo=(select admin_no from Adm_CurrentStudent where admin_no1=@admin_no1) and t.academicYear=@academicYear", Connection)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@admin_no1", AdmNo)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@academicYear", AcademicYear)
            DataAdapter.Fill(Table)
            Return Table
        End Using
    End Function
    ''' <summary>
    ''' Lists a student's 'Running' months from the transport start month up to CurrentMonth, with
    ''' the fee taken from pointMaster. StuId is compared with adminNo directly, unlike
    ''' GetTransportMonths, which maps admin_no1 first.
    ''' </summary>
    Public Shared Function GetFeeDueTransportMonths(ByVal StuId As Integer, ByVal AcademicYear As String, ByVal CurrentMonth As String) As DataTable
        Dim MonthsList() As String = CommonClass.GetMonthsRange(CommonClass.Transport_StartMonth, CurrentMonth)
        Dim MonthsForQuery As String = ""
        ' Builds a quoted, comma-separated list for the IN clause: months June and July become
        ' 'June','July', and the trailing comma is then cut off.
        For Each Month As String In MonthsList
            MonthsForQuery += "'" + Month + "',"
        Next
        ' Guards Substring against an empty month range, which leaves the list empty.
        If MonthsForQuery.Length > 0 Then
            MonthsForQuery = MonthsForQuery.Substring(0, MonthsForQuery.Length - 1)
        End If
        Using Connection As OleDbConnection = ConnectionClass.GetConnection()
            Dim Table As DataTable = New DataTable
            ' The month list is written into the SQL text, while adminNo and academicYear are
            ' bound as parameters in that order.
            Dim DataAdapter As OleDbDataAdapter = New OleDbDataAdapter("Select t.ID, t.tMonth, t.status, t.route, t.point, p.amount from transport_fee t INNER JOIN pointMaster p ON t.point=p.ID Where t.adminNo=@adminNo and t.academicYear=@academicYear and t.status='Running' and t.tMonth in (" & MonthsForQuery & ")", Connection)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@adminNo", StuId)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@academicYear", AcademicYear)
            DataAdapter.Fill(Table)
            Return Table
        End Using
    End Function

End Class
''' <summary>
''' Values of one transport_fee row. Insert_TransportDetails writes every field except ID, and
''' Modify_SingleRecord finds the row by ID and writes only status, route, point and amount.
''' </summary>
Public Class Transport_FeeClass_Properties

    Private _ID As Integer
    Private _adminNo As Integer
    Private _tMonth As String
    Private _status As String
    ''' <summary>
    ''' route and point hold routeMaster and pointMaster Id values, which the read methods join on.
    ''' </summary>
    Private _route As Integer
    Private _point As Integer
    Private _academicYear As String
    Private _amount As Double

    Public Property amount() As Double
        Get
            Return _amount
        End Get
        Set(ByVal value As Double)
            _amount = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
    Public Property adminNo() As Integer
        Get
            Return _adminNo
        End Get
        Set(ByVal value As Integer)
            _adminNo = value
        End Set
    End Property
    Public Property tMonth() As String
        Get
            Return _tMonth
        End Get
        Set(ByVal value As String)
            _tMonth = value
        End Set
    End Property
    Public Property status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            _status = value
        End Set
    End Property
    Public Property route() As Integer
        Get
            Return _route
        End Get
        Set(ByVal value As Integer)
            _route = value
        End Set
    End Property
    Public Property point() As Integer
        Get
            Return _point
        End Get
        Set(ByVal value As Integer)
            _point = value
        End Set
    End Property
    Public Property academicYear() As String
        Get
            Return _academicYear
        End Get
        Set(ByVal value As String)
            _academicYear = value
        End Set
    End Property

End Class
