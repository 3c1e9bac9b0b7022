''' <summary>
''' Manages extra_fee rows, each tied to one student through adminNo and one academicYear, with
''' dueDate, status, particulars and amount. Insert_ExtraFeeDetails writes a batch of rows,
''' Modify_SingleRecord edits one row by ID, and Delete_ExtraFeeByStudent clears a student's year
''' unless any of its rows is 'Completed'. The Get methods join Adm_StudentClasses and
''' Adm_CurrentStudent: the class tables use admin_no1, while extra_fee.adminNo holds
''' Adm_CurrentStudent.admin_no, so the lookups translate between the two. Every method gets and
''' disposes its own connection in a Using block.
''' </summary>
Public Class Extra_FeeClass

    Public Shared Function Insert_ExtraFeeDetails(ByVal InsertExtraFeeList As List(Of Extra_FeeClass_Properties)) As Integer
        Using DbConnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            DbConnection.Open()
            Dim id As Integer
            Dim dbCommand As OleDb.OleDbCommand
            ' All inserts share one transaction that is committed after the loop, so an exception
            ' part-way through leaves Commit unreached. An empty list commits nothing and returns
            ' 0.
            Dim trans As OleDb.OleDbTransaction = DbConnection.BeginTransaction
            For Each InsertRecord As Extra_FeeClass_Properties In InsertExtraFeeList
                dbCommand = New OleDb.OleDbCommand("Insert into extra_fee(adminNo, dueDate, status, particulars, academicYear, amount) values(@adminNo, @dueDate, @status, @particulars, @academicYear, @amount)", DbConnection, trans)
                ' OleDb binds by position, so the name @admin_No differing from @adminNo in the
                ' SQL has no effect; what must match is the order of the six parameters.
                dbCommand.Parameters.AddWithValue("@admin_No", InsertRecord.adminNo)
                dbCommand.Parameters.AddWithValue("@dueDate", InsertRecord.dueDate)
                dbCommand.Parameters.AddWithValue("@status", InsertRecord.status)
                dbCommand.Parameters.AddWithValue("@particulars", InsertRecord.particulars)
                dbCommand.Parameters.AddWithValue("@academicYear", InsertRecord.academicYear)
                dbCommand.Parameters.AddWithValue("@amount", InsertRecord.amount)
                ' id receives each insert's affected-row count, so the method returns the last
                ' insert's count, normally 1, rather than a generated key.
                id = dbCommand.ExecuteNonQuery
            Next
            trans.Commit()
            Return id
        End Using
    End Function

    Public Shared Function Modify_SingleRecord(ByVal ModifyRecord As Extra_FeeClass_Properties) As Integer
        Using DbConnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            DbConnection.Open()
            Dim dbCommand As OleDb.OleDbCommand
            ' Only status, particulars and amount change; dueDate, adminNo and academicYear keep
            ' their stored values. An ID with no matching row returns 0.
            dbCommand = New OleDb.OleDbCommand("Update extra_fee set status=@status, particulars=@particulars, amount=@amount Where ID=@ID", DbConnection)
            dbCommand.Parameters.AddWithValue("@status", ModifyRecord.status)
            dbCommand.Parameters.AddWithValue("@particulars", ModifyRecord.particulars)
            dbCommand.Parameters.AddWithValue("@amount", ModifyRecord.amount)
            dbCommand.Parameters.AddWithValue("@ID", ModifyRecord.ID)
            Dim cnt As Long = dbCommand.ExecuteNonQuery
            Return Convert.ToInt32(cnt)
        End Using
    End Function

    Public Shared Function Delete_ExtraFeeByStudent(ByVal AdminNo As Integer, ByVal AcademicYear As String) As Integer
        Using DbConnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            DbConnection.Open()
            Dim dbCommand As OleDb.OleDbCommand
            ' count(*) returns 0 rather than Null when nothing matches, so Convert.ToInt32 always
            ' gets a number. Any 'Completed' row makes the method return -1 without deleting
            ' anything.
            dbCommand = New OleDb.OleDbCommand("Select count(*) from extra_fee Where adminNo=@adminNo and academicYear=@academicYear and status='Completed'", DbConnection)
            dbCommand.Parameters.AddWithValue("@adminNo", AdminNo)
            dbCommand.Parameters.AddWithValue("@academicYear", AcademicYear)
            Dim val As Object = dbCommand.ExecuteScalar
            If Convert.ToInt32(val) = 0 Then
                ' Deletes every row for the student and year whatever its status; for example,
                ' three 'Running' rows return 3.
                dbCommand = New OleDb.OleDbCommand("Delete from extra_fee Where adminNo=@adminNo and academicYear=@academicYear", DbConnection)
                dbCommand.Parameters.AddWithValue("@adminNo", AdminNo)
                dbCommand.Parameters.AddWithValue("@academicYear", AcademicYear)
                Dim cnt As Long = dbCommand.ExecuteNonQuery
                Return Convert.ToInt32(cnt)
            Else
                Return -1
            End If
        End Using
    End Function

    Public Shared Function GetStudents(ByVal ClassFor As String, ByVal Section As String, ByVal AcademicYear As String) As DataTable
        Using DbConnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim Adap_Students As OleDb.OleDbDataAdapter
            Dim dt_Students As New DataTable
            ' Students are matched by admin_no1 across the class tables but excluded by admin_no
            ' against extra_fee, so the result lists class members who have no extra_fee row at
            ' all for the year. @ayear2 repeats the year because each positional placeholder needs
            ' its own value.
            Adap_Students = New OleDb.OleDbDataAdapter("Select s.admin_no, a.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName from Adm_StudentClasses a INNER JOIN Adm_CurrentStudent s ON a.admin_no1=s.admin_no1 Where a.academicyear=@ayear and a.yea=@yea and a.sec=@sec and s.admin_no not in (Select adminNo from extra_fee where academicYear=@ayear2 group by adminNo)", DbConnection)
            Adap_Students.SelectCommand.Parameters.AddWithValue("@ayear", AcademicYear)
            Adap_Students.SelectCommand.Parameters.AddWithValue("@yea", ClassFor)
            Adap_Students.SelectCommand.Parameters.AddWithValue("@sec", Section)
            Adap_Students.SelectCommand.Parameters.AddWithValue("@ayear2", AcademicYear)
            Adap_Students.Fill(dt_Students)
            Return dt_Students
        End Using
    End Function

    Public Shared Function GetStudentsByMonth(ByVal ClassFor As String, ByVal Section As String, ByVal AcademicYear As String, ByVal FromDate As Date, ByVal ToDate As Date) As DataTable
        Using DbConnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim Adap_Students As OleDb.OleDbDataAdapter
            Dim dt_Students As New DataTable
            Adap_Students = New OleDb.OleDbDataAdapter("Select t.adminNo, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, t.particulars, t.status from (Adm_CurrentStudent s INNER JOIN extra_fee t ON s.admin_no=t.adminNo) Where s.admin_no1 in (select admin_no1 from Adm_StudentClasses where yea=@yea and sec=@sec and academicyear=@ayear) and t.academicYear=@ayear2 and dueDate between @fromDate and @toDate", DbConnection)
            ' If(…, String.Empty) replaces a Nothing argument so every parameter carries a value;
            ' an empty class or section then matches only rows that store an empty value.
            Adap_Students.SelectCommand.Parameters.AddWithValue("@yea", If(ClassFor, String.Empty))
            Adap_Students.SelectCommand.Parameters.AddWithValue("@sec", If(Section, String.Empty))
            Adap_Students.SelectCommand.Parameters.AddWithValue("@ayear", If(AcademicYear, String.Empty))
            Adap_Students.SelectCommand.Parameters.AddWithValue("@ayear2", If(AcademicYear, String.Empty))
            ' .Date drops the time part, and between includes both ends, so a row due at midnight
            ' on ToDate is returned but a later time on that day is not.
            Adap_Students.SelectCommand.Parameters.AddWithValue("@fromDate", FromDate.Date)
            Adap_Students.SelectCommand.Parameters.AddWithValue("@toDate", ToDate.Date)
            Adap_Students.Fill(dt_Students)
            Return dt_Students
        End Using
    End Function

    Public Shared Function GetExtraFeeMonths(ByVal AdmNo As String, ByVal AcademicYear As String) As DataTable
        Using DbConnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim Adap_FeeMonths As OleDb.OleDbDataAdapter
            Dim dt_FeeMonths As New DataTable
            ' AdmNo here is an admin_no1 value. The subquery turns it into the admin_no that
            ' extra_fee uses, and an unknown AdmNo leaves nothing to match.
            Adap_FeeMonths = New OleDb.OleDbDataAdapter("Select t.Id, t.dueDate, t.status, t.particulars, t.amount from extra_fee t Where adminNo=(select admin_no from Adm_CurrentStudent where admin_no1=@admin_no1) and t.academicYear=@academicYear", DbConnection)
            Adap_FeeMonths.SelectCommand.Parameters.AddWithValue("@admin_no1", AdmNo)
            Adap_FeeMonths.SelectCommand.Parameters.AddWithValue("@academicYear", AcademicYear)
            Adap_FeeMonths.Fill(dt_FeeMonths)
            Return dt_FeeMonths
        End Using
    End Function

    Public Shared Function GetFeeDueExtraMonths(ByVal StuId As Integer, ByVal AcademicYear As String, ByVal DueDate As Date) As DataTable
        Using DbConnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim Adap_FeeMonths As OleDb.OleDbDataAdapter
            Dim dt_FeeMonths As New DataTable
            ' Unlike GetExtraFeeMonths, this takes the extra_fee adminNo directly and returns only
            ' 'Running' rows due on or before the given day.
            Adap_FeeMonths = New OleDb.OleDbDataAdapter("Select t.ID, t.dueDate, t.status, t.particulars, t.amount from extra_fee t Where t.adminNo=@adminNo and t.academicYear=@academicYear and t.status='Running' and t.dueDate <= @dueDate", DbConnection)
            Adap_FeeMonths.SelectCommand.Parameters.AddWithValue("@adminNo", StuId)
            Adap_FeeMonths.SelectCommand.Parameters.AddWithValue("@academicYear", If(AcademicYear, String.Empty))
            Adap_FeeMonths.SelectCommand.Parameters.AddWithValue("@dueDate", DueDate.Date)
            Adap_FeeMonths.Fill(dt_FeeMonths)
            Return dt_FeeMonths
        End Using
    End Function
End Class
