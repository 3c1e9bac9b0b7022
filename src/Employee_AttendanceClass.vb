' Reads and writes daily attendance through OleDb. Each date has one header row in
' Employee_Attendance_Main, and each employee has one row per date in Employee_Attendance holding
' AM and PM marks and leave types. GetEmployees builds the grid for a date by merging stored rows
' with defaulted rows for active employees. InsertGroupData saves that grid back, upserting the
' header and then calling Insert per row on the same open connection. The other methods report on
' stored data: leave balances, unsaved days in a month, present and absent totals, and one
' employee's rows over a range. Each public method gets its own connection from ConnectionClass
' and disposes it, except Insert, which uses the caller's open connection.
Imports System.Data
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Public Class Employee_AttendanceClass

    ''' <summary>
    ''' Saves one day in two stages: first the header is inserted when no row exists for the date
    ''' part of InsertRecord.tDate, or updated otherwise; then each row of Employees is upserted
    ''' through Insert. Employees needs EmpId, tDate, AM, PM, AM_LeaveType and PM_LeaveType columns,
    ''' as GetEmployees returns. The result is the header statement's rows affected, and per-row
    ''' results are not collected. Insert catches its own errors, so a failing row is reported and
    ''' the loop goes on to the next.
    ''' </summary>
    Public Shared Function InsertGroupData(ByVal Employees As DataTable, ByVal InsertRecord As Employee_Attendance_MainClass_Properties) As Integer
        Dim MainResult As Integer
        Dim myCon As OleDbConnection = ConnectionClass.GetConnection()
        Dim myCommand As OleDbCommand
        Dim cprop As Employee_AttendanceClass_Properties
        Try
            myCon.Open()
            ' Only the date part goes into the SQL text, and DateValue turns it back into a date,
            ' so any time of day on tDate does not change the match.
            myCommand = New OleDbCommand("Select Id from Employee_Attendance_Main Where tDate = DateValue(""" & CStr(InsertRecord.tDate.Date) & """)", myCon)
            Dim testobj As Object = myCommand.ExecuteScalar()

            If (testobj Is Nothing) Then
                myCommand = New OleDbCommand("Insert into Employee_Attendance_Main(tDate, DayType, Remarks) values('" & CStr(InsertRecord.tDate.Date) & "', @DayType, @Remarks)", myCon)
                myCommand.Parameters.AddWithValue("@DayType", InsertRecord.DayType)
                myCommand.Parameters.AddWithValue("@Remarks", InsertRecord.Remarks)
                MainResult = myCommand.ExecuteNonQuery()
            Else
                ' An existing header has its DayType and Remarks overwritten, and the row is
                ' chosen by InsertRecord.Id.
                myCommand = New OleDbCommand("Update Employee_Attendance_Main set DayType=@DayType, Remarks=@Remarks Where Id=@Id", myCon)
                myCommand.Parameters.AddWithValue("@DayType", InsertRecord.DayType)
                myCommand.Parameters.AddWithValue("@Remarks", InsertRecord.Remarks)
                myCommand.Parameters.AddWithValue("@Id", InsertRecord.Id)
                MainResult = myCommand.ExecuteNonQuery()
            End If

            ' Null cells become empty strings so that no Insert parameter carries DBNull; EmpId
            ' and tDate are copied as they are, so every row needs both.
            For Each dr As DataRow In Employees.Rows
                cprop = New Employee_AttendanceClass_Properties
                cprop.EmpId = dr("EmpId")
                cprop.tDate = dr("tDate")
                If (IsDBNull(dr("AM"))) Then
                    cprop.AM = ""
                Else
                    cprop.AM = dr("AM")
                End If
                If (IsDBNull(dr("PM"))) Then
                    cprop.PM = ""
                Else
                    cprop.PM = dr("PM")
                End If
                If (IsDBNull(dr("AM_LeaveType"))) Then
                    cprop.AM_LeaveType = ""
                Else
                    cprop.AM_LeaveType = dr("AM_LeaveType")
                End If
                If (IsDBNull(dr("PM_LeaveType"))) Then
                    cprop.PM_LeaveType = ""
                Else
                    cprop.PM_LeaveType = dr("PM_LeaveType")
                End If
                ' The connection is still open here, every Insert call shares it, and only the
                ' Finally below disposes it.
                Employee_AttendanceClass.Insert(cprop, myCon)
            Next
            Return MainResult
        Finally
            If Not myCon Is Nothing Then
                myCon.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Upserts one employee-day keyed by EmpId and the date part of tDate, on a connection the
    ''' caller has already opened and still owns. Any exception is shown in a message box and
    ''' swallowed, and the method then returns 0; otherwise it returns the rows affected by the
    ''' insert or update.
    ''' </summary>
    Public Shared Function Insert(ByVal InsertRecord As Employee_AttendanceClass_Properties, ByVal myCon As OleDbConnection) As Integer
        Dim mycommand As OleDbCommand
        Dim result As Integer

        Try
            mycommand = New OleDbCommand("Select EmpId from Employee_Attendance Where EmpId=@EmpId and tDate=DateValue(""" & CStr(InsertRecord.tDate.Date) & """)", myCon)
            mycommand.Parameters.AddWithValue("@EmpId", InsertRecord.EmpId)

            Dim testobj As Object = mycommand.ExecuteScalar()

            If testobj Is Nothing Then
                mycommand = New OleDbCommand("Insert into Employee_Attendance(EmpId, tDate, AM, PM, AM_LeaveType, PM_LeaveType) values(@EmpId, '" & CStr(InsertRecord.tDate.Date) & "', @AM, @PM, @AM_LeaveType, @PM_LeaveType)", myCon)
                mycommand.Parameters.AddWithValue("@EmpId", InsertRecord.EmpId)
                mycommand.Parameters.AddWithValue("@AM", InsertRecord.AM)
                mycommand.Parameters.AddWithValue("@PM", InsertRecord.PM)
                mycommand.Parameters.AddWithValue("@AM_LeaveType", InsertRecord.AM_LeaveType)
                mycommand.Parameters.AddWithValue("@PM_LeaveType", InsertRecord.PM_LeaveType)
                result = mycommand.ExecuteNonQuery()
            Else
                ' OleDb binds parameters by position, not by name, so the AddWithValue calls below
                ' must stay in the order their placeholders appear in the SQL, with EmpId last.
                mycommand = New OleDbCommand("Update Employee_Attendance set AM=@AM, PM=@PM, AM_LeaveType=@AM_LeaveType, PM_LeaveType=@PM_LeaveType Where EmpId=@EmpId and tDate = DateValue(""" & CStr(InsertRecord.tDate.Date) & """)", myCon)
                mycommand.Parameters.AddWithValue("@AM", InsertRecord.AM)
                mycommand.Parameters.AddWithValue("@PM", InsertRecord.PM)
                mycommand.Parameters.AddWithValue("@AM_LeaveType", InsertRecord.AM_LeaveType)
                mycommand.Parameters.AddWithValue("@PM_LeaveType", InsertRecord.PM_LeaveType)
                mycommand.Parameters.AddWithValue("@EmpId", InsertRecord.EmpId)
                result = mycommand.ExecuteNonQuery()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns the attendance grid for CurrentDate: each stored row for that date joined to the
    ''' employee's name, plus a defaulted row for each active employee who has no stored row.
    ''' EmpType "A" selects all employee types; any other value filters on Employees.Type, and
    ''' Nothing is sent as an empty string. DataExists becomes True only when a header row already
    ''' exists for the date.
    ''' </summary>
    Public Shared Function GetEmployees(ByVal CurrentDate As Date, ByVal EmpType As String, ByRef DataExists As Boolean) As DataTable
        Dim myCon As OleDbConnection = ConnectionClass.GetConnection()
        Dim drs() As DataRow
        Dim myAdapter As OleDbDataAdapter
        Dim dt As DataTable
        Dim mycommand As OleDbCommand
        Dim testobj As Object
        Dim dr As DataRow
        Dim dr1 As DataRow
        Dim Employees As DataTable

        Try
            dt = New DataTable()
            Employees = New DataTable()
            myCon.Open()
            If EmpType = "A" Then
                ' DOJ must be strictly before CurrentDate, so an employee who joins on CurrentDate
                ' gets no defaulted row.
                myAdapter = New OleDbDataAdapter("Select EmpId, SurName & ' ' & FirstName as EmpName, CL, SL, EL from Employees Where DOJ < DateValue(""" & CStr(CurrentDate) & """) and Status='A'", myCon)
                myAdapter.Fill(Employees)
            Else
                myAdapter = New OleDbDataAdapter("Select EmpId, SurName & ' ' & FirstName as EmpName, CL, SL, EL from Employees Where DOJ < DateValue(""" & CStr(CurrentDate) & """) and Status='A' and Type=@Type", myCon)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Type", If(EmpType, ""))
                myAdapter.Fill(Employees)
            End If
            If (EmpType = "A") Then
                myAdapter = New OleDbDataAdapter("SELECT e.EmpId, e.SurName & ' ' & e.FirstName as EmpName, a.tDate, a.AM, a.PM, a.AM_LeaveType, a.PM_LeaveType FROM (Employee_Attendance a INNER JOIN Employees e ON e.EmpId=a.EmpId) Where a.tDate=DateValue(""" & CStr(CurrentDate) & """)", myCon)
                myAdapter.Fill(dt)
            Else
                myAdapter = New OleDbDataAdapter("SELECT e.EmpId, e.SurName & ' ' & e.FirstName as EmpName, a.tDate, a.AM, a.PM, a.AM_LeaveType, a.PM_LeaveType FROM (Employee_Attendance a INNER JOIN Employees e ON e.EmpId=a.EmpId) Where a.tDate=DateValue(""" & CStr(CurrentDate) & """) and e.Type=@Type", myCon)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Type", If(EmpType, ""))
                myAdapter.Fill(dt)
            End If

            ' Example: if there are three active employees and only the first has a stored row,
            ' three rows come back, and the other two are defaulted to present in both halves with
            ' leave types "No". Defaulted rows live only in the returned table until
            ' InsertGroupData saves them.
            For Each dr1 In Employees.Rows 'fetched all EmpIds from Employees
                ' EmpId is matched as quoted text inside a DataTable filter expression.
                drs = dt.Select("EmpId='" & dr1("EmpId") & "'") 'selected each EmpId from attendance table
                If drs.Length = 0 Then 'insert EmpId inside attendance table if not present
                    dr = dt.NewRow()
                    dr("EmpId") = dr1("EmpId")
                    dr("EmpName") = dr1("EmpName")
                    dr("tDate") = CurrentDate
                    dr("AM") = "Y" 'default to present
                    dr("PM") = "Y" 'default to present
                    dr("AM_LeaveType") = "No"
                    dr("PM_LeaveType") = "No"
                    dt.Rows.Add(dr)
                End If
            Next
            ' DataExists tells the caller whether the day was saved before; either way the
            ' returned rows look alike, apart from the defaults for missing employees.
            mycommand = New OleDbCommand("Select Id from Employee_Attendance_Main Where tDate = DateValue(""" & CStr(CurrentDate) & """)", myCon)
            testobj = mycommand.ExecuteScalar()

            If testobj Is Nothing Then
                DataExists = False
            Else
                DataExists = True
            End If

            Return dt
        Finally
            If Not myCon Is Nothing Then
                myCon.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the balance of one leave type for an employee. It takes the entitlement stored in
    ''' the Employees column named LeaveType and subtracts half a day for each morning and each
    ''' afternoon recorded with that leave type. Example: a column value of 12 with 3 AM and 2 PM
    ''' entries gives 12 - (3 + 2) / 2 = 9.5. If no Employees row matches EmpId, the entitlement
    ''' counts as 0.
    ''' </summary>
    Public Shared Function GetEmployeeLeavesByType(ByVal EmpId As String, ByVal LeaveType As String) As Double
        Dim myCon As OleDbConnection = ConnectionClass.GetConnection()
        Dim mycommand As OleDbCommand
        Dim testobj As Object
        Dim testobj1 As Object
        Dim testobj2 As Object
        Dim Total As Double
        Dim AM As Double
        Dim PM As Double

        Try
            AM = 0
            Total = 0
            PM = 0
            myCon.Open()

            ' LeaveType becomes a bracketed column name in the next query, and a column name
            ' cannot be a parameter, so it is limited to word characters and Nothing is rejected
            ' before any SQL is built. The same text is also matched against the stored leave-type
            ' values, so the column name and those values must be spelled alike.
            If LeaveType Is Nothing OrElse Not Regex.IsMatch(LeaveType, "^\w+$") Then
                Throw New ArgumentException("Invalid leave type.", "LeaveType")
            End If
            mycommand = New OleDbCommand("Select [" & LeaveType & "] from Employees Where EmpId=@EmpId", myCon)
            mycommand.Parameters.AddWithValue("@EmpId", EmpId) 'employee-wise total leaves SANCTIONED that a staff availed
            testobj = mycommand.ExecuteScalar()
            If testobj Is Nothing Then
                Total = 0
            Else
                Total = Convert.ToDouble(testobj)
            End If

            mycommand = New OleDbCommand("Select count(*) from Employee_Attendance Where EmpId=@EmpId and AM_LeaveType=@AM_LeaveType", myCon)
            mycommand.Parameters.AddWithValue("@EmpId", EmpId)
            mycommand.Parameters.AddWithValue("@AM_LeaveType", LeaveType)
            testobj1 = mycommand.ExecuteScalar()
            If testobj1 Is Nothing Then
                AM = 0
            Else
                AM = Convert.ToDouble(testobj1)
            End If

            mycommand = New OleDbCommand("Select count(*) from Employee_Attendance Where EmpId=@EmpId and PM_LeaveType=@AM_LeaveType", myCon)
            mycommand.Parameters.AddWithValue("@EmpId", EmpId)
            mycommand.Parameters.AddWithValue("@PM_LeaveType", LeaveType)
            testobj2 = mycommand.ExecuteScalar()
            If testobj2 Is Nothing Then
                PM = 0
            Else
                PM = Convert.ToDouble(testobj2)
            End If
            Return Total - ((AM + PM) / 2)
        Finally
            If Not myCon Is Nothing Then
                myCon.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the header and employee rows for one date inside one transaction. If either delete
    ''' throws, Commit is never reached and nothing is committed. Returns the employee rows deleted.
    ''' </summary>
    Public Shared Function Delete(ByVal CurrentDate As Date) As Integer
        ' Using disposes the connection even when a delete throws before Commit is reached.
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim myCommand As OleDbCommand
            myCon.Open()
            'open connection
            Dim trans As OleDbTransaction
            'start transaction
            trans = myCon.BeginTransaction()
            'create a new command
            myCommand = New OleDbCommand("Delete from Employee_Attendance_Main Where tDate = DateValue(""" & CStr(CurrentDate) & """)", myCon, trans)
            Dim updateattendance As Integer = myCommand.ExecuteNonQuery()

            ' Each command is given trans, because OleDb will not run a command on a connection
            ' with a pending local transaction unless the command is enlisted in it.
            myCommand = New OleDbCommand("Delete from Employee_Attendance Where tDate = DateValue(""" & CStr(CurrentDate) & """)", myCon, trans)
            updateattendance = myCommand.ExecuteNonQuery()

            trans.Commit()
            Return updateattendance
        End Using
    End Function

    ''' <summary>
    ''' Lists the days of MonthNo in YearNo that have no header row, skipping Sundays and dates in
    ''' the shared holiday table. The result is day numbers each followed by ", ", such as "3, 17,
    ''' ", or an empty string when every working day is saved. Employee_HolidaysClass.GetHolidays
    ''' must have run first, since the loop reads its shared DataSet. A MonthNo outside 1 to 12
    ''' makes the Date constructor throw.
    ''' </summary>
    Public Shared Function AttendanceExists(ByVal MonthNo As Integer, ByVal YearNo As Integer) As String
        Dim myCon As OleDbConnection = ConnectionClass.GetConnection()
        Dim drs() As DataRow
        Dim myAdapter As OleDbDataAdapter
        Dim dt As DataTable
        Try
            dt = New DataTable()
            Dim DatesNotExists As String = ""
            ' The date is built from the year and month numbers.
            Dim FromDate As Date = New Date(YearNo, MonthNo, 1)
            ' ToDate is the last day of the month, found as the first of the next month minus one
            ' day, which works for 28-, 29-, 30- and 31-day months alike.
            Dim ToDate As Date = FromDate.AddMonths(1)
            ToDate = ToDate.AddDays(-1)

            myAdapter = New OleDbDataAdapter("Select tDate from Employee_Attendance_Main Where tDate between DateValue(""" & CStr(FromDate) & """) and DateValue(""" & CStr(ToDate) & """)", myCon)
            ' Fill opens and closes a closed connection by itself, so no Open call is needed here.
            myAdapter.Fill(dt)

            Dim thisDay As Date = FromDate
            Dim dayCount As Integer
            ' Thirty-one steps cover the longest month, and the Exit For at ToDate stops shorter
            ' months from running into the next one; a 30-day month stops after dayCount 29.
            For dayCount = 0 To 30
                Dim newday As Date = thisDay.AddDays(dayCount)
                ' A day is checked only when it is neither a Sunday nor a row in the holiday table
                ' loaded by GetHolidays.
                If newday.DayOfWeek = DayOfWeek.Sunday Or _
                Employee_HolidaysClass.Employee_Holidays.Tables(0).Select("tDate='" & newday & "'").Length > 0 Then
                    'do nothing
                Else
                    drs = dt.Select("tDate='" & newday & "'")

                    If drs.Length = 0 Then
                        DatesNotExists = DatesNotExists & newday.Day & ", "
                    End If
                End If
                If newday = ToDate Then Exit For
            Next
            Return DatesNotExists
        Finally
            If Not myCon Is Nothing Then
                myCon.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds a summary from FromDate to ToDate with one row for each active employee who joined
    ''' before ToDate, filtered by Type unless EmpType is "A". Present and Absent are counted in
    ''' days: each half-day marked "Y" adds 0.5 to Present and each marked "N" adds 0.5 to Absent,
    ''' and any other mark adds to neither.
    ''' </summary>
    Public Shared Function GetAttendanceByDateWise(ByVal FromDate As Date, ByVal ToDate As Date, ByVal EmpType As String) As DataTable
        Dim myCon As OleDbConnection = ConnectionClass.GetConnection()
        Dim AM As Double
        Dim PM As Double
        Dim Pre As Double
        Dim Abs As Double
        Dim myAdapter As OleDbDataAdapter
        Dim dt As DataTable
        Dim Employees As DataTable
        Try
            dt = New DataTable()
            Employees = New DataTable()
            myCon.Open()
            If EmpType = "A" Then
                myAdapter = New OleDbDataAdapter("Select EmpId, SurName & ' ' & FirstName as EmpName, Designation from Employees Where DOJ < DateValue(""" & CStr(ToDate) & """) and Status='A'", myCon)
                myAdapter.Fill(Employees)
            Else
                myAdapter = New OleDbDataAdapter("Select EmpId, SurName & ' ' & FirstName as EmpName, Designation from Employees Where DOJ < DateValue(""" & CStr(ToDate) & """) and Status='A' and Type=@Type", myCon)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Type", If(EmpType, ""))
                myAdapter.Fill(Employees)
            End If
            ' These two columns exist only in the returned table, and the loop below fills them.
            Employees.Columns.Add("Present", GetType(Double))
            Employees.Columns.Add("Absent", GetType(Double))
            If EmpType = "A" Then
                myAdapter = New OleDbDataAdapter("SELECT EmpId, tDate, AM, PM, AM_LeaveType, PM_LeaveType FROM Employee_Attendance Where tDate between DateValue(""" & CStr(FromDate) & """) and DateValue(""" & CStr(ToDate) & """)", myCon)
                myAdapter.Fill(dt)
            Else
                myAdapter = New OleDbDataAdapter("SELECT EmpId, tDate, AM, PM, AM_LeaveType, PM_LeaveType FROM Employee_Attendance Where tDate between DateValue(""" & CStr(FromDate) & """) and DateValue(""" & CStr(ToDate) & """) and EmpId in (Select EmpId from Employees Where Type=@Type)", myCon)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Type", If(EmpType, ""))
                myAdapter.Fill(dt)
            End If

            ' Example: with 9 mornings and 8 afternoons marked "Y" and 1 morning and 2 afternoons
            ' marked "N", Present is (9 + 8) / 2 = 8.5 and Absent is (1 + 2) / 2 = 1.5. An
            ' employee with no rows in the range gets 0 for both.
            For Each dr1 As DataRow In Employees.Rows
                PM = dt.Compute("Count(AM)", "EmpId='" & dr1("EmpId") & "' and AM='Y'")
                AM = dt.Compute("Count(PM)", "EmpId='" & dr1("EmpId") & "' and PM='Y'")
                Abs = dt.Compute("Count(AM)", "EmpId='" & dr1("EmpId") & "' and AM='N'")
                Pre = dt.Compute("Count(PM)", "EmpId='" & dr1("EmpId") & "' and PM='N'")

                dr1("Present") = (Convert.ToDouble(Convert.ToDouble(AM) + Convert.ToDouble(PM))) / 2
                dr1("Absent") = (Convert.ToDouble(Convert.ToDouble(Abs) + Convert.ToDouble(Pre))) / 2
            Next

            Return Employees
        Finally
            If Not myCon Is Nothing Then
                myCon.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns one employee's stored rows from FromDate to ToDate; SQL BETWEEN includes both end
    ''' dates. A Nothing EmpId is sent as an empty string, Fill opens and closes the connection, and
    ''' Using disposes it.
    ''' </summary>
    Public Shared Function GetAttendanceByEmployee(ByVal FromDate As Date, ByVal ToDate As Date, ByVal EmpId As String) As DataTable
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim myAdapter As OleDbDataAdapter
            Dim dt As DataTable
            dt = New DataTable()
            myAdapter = New OleDbDataAdapter("SELECT tDate, AM, PM, AM_LeaveType, PM_LeaveType FROM Employee_Attendance Where EmpId=@EmpId and tDate between DateValue(""" & CStr(FromDate) & """) and DateValue(""" & CStr(ToDate) & """)", myCon)
            myAdapter.SelectCommand.Parameters.AddWithValue("@EmpId", If(EmpId, ""))
            myAdapter.Fill(dt)
            Return dt
        End Using
    End Function
End Class
