Imports System.Data.OleDb

''' <summary>
''' Daily AM/PM attendance of students, one row per student and date in Student_Attendance, kept
''' with the class, section and academic year it was taken for. AM and PM hold 'Y' (present) or
''' 'N' (absent). OleDb binds parameters by position, so AddWithValue follows the placeholders.
''' </summary>
Public Class AttendanceClass

    ''' <summary>
    ''' Returns one row per student of the class and section for CurrentDate: the saved rows, plus
    ''' a row marked present for every active student of that medium who has none. Columns: Id,
    ''' admin_no1, rollNo, StudentName, AM, PM, Remarks, admin_no, tDate, cls, sec, academicyear.
    ''' Entered reports whether any attendance is saved for the class on that date.
    ''' </summary>
    Public Shared Function GetStudents(ByVal CurrentDate As Date, ByVal Cls As String, ByVal Sec As String, ByVal AcademicYear As String, ByVal Medium As String, ByRef Entered As Boolean) As DataTable
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim dt As New DataTable
            Dim Students As New DataTable
            Dim myAdapter As OleDbDataAdapter

            myAdapter = New OleDbDataAdapter("SELECT t.Id, s.admin_no1, a.rollNo, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, t.AM, t.PM, t.Remarks, t.admin_no, t.tDate, t.cls, t.sec, t.academicyear FROM ((Student_Attendance t INNER JOIN Adm_CurrentStudent s ON t.admin_no=s.admin_no) INNER JOIN Adm_StudentClasses a ON s.admin_no1=a.admin_no1) Where t.tDate=@tDate and t.cls=@cls and t.sec=@sec and t.academicyear=@academicyear and a.academicyear=t.academicyear", myCon)
            myAdapter.SelectCommand.Parameters.AddWithValue("@tDate", CurrentDate.Date)
            myAdapter.SelectCommand.Parameters.AddWithValue("@cls", Cls)
            myAdapter.SelectCommand.Parameters.AddWithValue("@sec", Sec)
            myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            myAdapter.Fill(dt)
            Entered = dt.Rows.Count > 0

            myAdapter = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, a.rollNo, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName from Adm_CurrentStudent s INNER JOIN Adm_StudentClasses a ON s.admin_no1=a.admin_no1 Where a.yea=@yea and a.sec=@sec and a.academicyear=@academicyear and s.medium=@medium and s.status='A'", myCon)
            myAdapter.SelectCommand.Parameters.AddWithValue("@yea", Cls)
            myAdapter.SelectCommand.Parameters.AddWithValue("@sec", Sec)
            myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
            myAdapter.SelectCommand.Parameters.AddWithValue("@medium", Medium)
            myAdapter.Fill(Students)

            For Each dr1 As DataRow In Students.Rows
                If dt.Select("admin_no=" & dr1("admin_no")).Length = 0 Then
                    Dim dr As DataRow = dt.NewRow()
                    dr("admin_no1") = dr1("admin_no1")
                    dr("rollNo") = dr1("rollNo")
                    dr("StudentName") = dr1("StudentName")
                    dr("AM") = "Y" 'default to present
                    dr("PM") = "Y"
                    dr("Remarks") = ""
                    dr("admin_no") = dr1("admin_no")
                    dr("tDate") = CurrentDate.Date
                    dr("cls") = Cls
                    dr("sec") = Sec
                    dr("academicyear") = AcademicYear
                    dt.Rows.Add(dr)
                End If
            Next
            Return dt
        End Using
    End Function

    ''' <summary>
    ''' Saves the rows GetStudents returned (after editing), each upserted on admin_no and tDate.
    ''' A DBNull AM, PM or Remarks is stored as an empty string. A student absent in either half
    ''' also gets the day's row in attendance, which the older reports read.
    ''' </summary>
    Public Shared Function InsertGroupData(ByVal Students As DataTable) As Integer
        Dim result As Integer
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            Dim myCommand As OleDbCommand
            myCon.Open()
            For Each dr As DataRow In Students.Rows
                If dr.RowState = DataRowState.Deleted Then Continue For
                Dim AM As String = If(IsDBNull(dr("AM")), "", dr("AM").ToString())
                Dim PM As String = If(IsDBNull(dr("PM")), "", dr("PM").ToString())
                Dim Remarks As String = If(IsDBNull(dr("Remarks")), "", dr("Remarks").ToString())
                Dim tDate As Date = Convert.ToDateTime(dr("tDate")).Date

                myCommand = New OleDbCommand("Select Id from Student_Attendance Where admin_no=@admin_no and tDate=@tDate", myCon)
                myCommand.Parameters.AddWithValue("@admin_no", Convert.ToInt32(dr("admin_no")))
                myCommand.Parameters.AddWithValue("@tDate", tDate)
                Dim testobj As Object = myCommand.ExecuteScalar()

                If testobj Is Nothing Then
                    myCommand = New OleDbCommand("Insert into Student_Attendance(tDate, admin_no, cls, sec, academicyear, AM, PM, Remarks) values(@tDate, @admin_no, @cls, @sec, @academicyear, @AM, @PM, @Remarks)", myCon)
                    myCommand.Parameters.AddWithValue("@tDate", tDate)
                    myCommand.Parameters.AddWithValue("@admin_no", Convert.ToInt32(dr("admin_no")))
                    myCommand.Parameters.AddWithValue("@cls", dr("cls").ToString())
                    myCommand.Parameters.AddWithValue("@sec", dr("sec").ToString())
                    myCommand.Parameters.AddWithValue("@academicyear", dr("academicyear").ToString())
                    myCommand.Parameters.AddWithValue("@AM", AM)
                    myCommand.Parameters.AddWithValue("@PM", PM)
                    myCommand.Parameters.AddWithValue("@Remarks", Remarks)
                Else
                    myCommand = New OleDbCommand("Update Student_Attendance set AM=@AM, PM=@PM, Remarks=@Remarks Where Id=@Id", myCon)
                    myCommand.Parameters.AddWithValue("@AM", AM)
                    myCommand.Parameters.AddWithValue("@PM", PM)
                    myCommand.Parameters.AddWithValue("@Remarks", Remarks)
                    myCommand.Parameters.AddWithValue("@Id", Convert.ToInt32(testobj))
                End If
                result += myCommand.ExecuteNonQuery()

                ' The older reports (frmAttendanceView, frmStufeeTransView) read the day's absence
                ' from attendance: DAY, AM or PM.
                myCommand = New OleDbCommand("Delete from attendance Where adminno=@adminno and tdate=@tdate", myCon)
                myCommand.Parameters.AddWithValue("@adminno", Convert.ToInt32(dr("admin_no")))
                myCommand.Parameters.AddWithValue("@tdate", tDate)
                myCommand.ExecuteNonQuery()
                If AM = "N" Or PM = "N" Then
                    myCommand = New OleDbCommand("Insert into attendance(adminno, tdate, absent) values(@adminno, @tdate, @absent)", myCon)
                    myCommand.Parameters.AddWithValue("@adminno", Convert.ToInt32(dr("admin_no")))
                    myCommand.Parameters.AddWithValue("@tdate", tDate)
                    myCommand.Parameters.AddWithValue("@absent", If(AM = PM, "DAY", If(AM = "N", "AM", "PM")))
                    myCommand.ExecuteNonQuery()
                End If
            Next
        End Using
        Return result
    End Function

    ''' <summary>
    ''' Deletes the class and section's attendance for one date, with its absences in attendance;
    ''' returns the number of Student_Attendance rows deleted.
    ''' </summary>
    Public Shared Function Delete(ByVal CurrentDate As Date, ByVal Cls As String, ByVal Sec As String, ByVal AcademicYear As String) As Integer
        Using myCon As OleDbConnection = ConnectionClass.GetConnection()
            myCon.Open()
            Dim myCommand As OleDbCommand
            For Each Sql As String In New String() {"Delete from attendance Where tdate=@tDate and adminno in (Select admin_no from Student_Attendance Where tDate=@tDate2 and cls=@cls and sec=@sec and academicyear=@academicyear)", _
                                                     "Delete from Student_Attendance Where tDate=@tDate and cls=@cls and sec=@sec and academicyear=@academicyear"}
                myCommand = New OleDbCommand(Sql, myCon)
                myCommand.Parameters.AddWithValue("@tDate", CurrentDate.Date)
                If Sql.Contains("@tDate2") Then myCommand.Parameters.AddWithValue("@tDate2", CurrentDate.Date)
                myCommand.Parameters.AddWithValue("@cls", Cls)
                myCommand.Parameters.AddWithValue("@sec", Sec)
                myCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
                Delete = myCommand.ExecuteNonQuery()
            Next
        End Using
    End Function

    ''' <summary>
    ''' The class and section's saved attendance for one date, in roll number order. Columns, in
    ''' this order: admin_no1, RollNo, StudentName, AM, PM. AbsentsOnly keeps rows absent in
    ''' either half.
    ''' </summary>
    Public Shared Function GetAttendanceByClass(ByVal CurrentDate As Date, ByVal Cls As String, ByVal Sec As String, ByVal AcademicYear As String, ByVal AbsentsOnly As Boolean) As DataTable
        Dim dt As New DataTable
        Dim Sql As String = "SELECT s.admin_no1, a.rollNo as RollNo, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, t.AM, t.PM FROM ((Student_Attendance t INNER JOIN Adm_CurrentStudent s ON t.admin_no=s.admin_no) INNER JOIN Adm_StudentClasses a ON s.admin_no1=a.admin_no1) Where t.tDate=@tDate and t.cls=@cls and t.sec=@sec and t.academicyear=@academicyear and a.academicyear=t.academicyear"
        If AbsentsOnly Then Sql &= " and (t.AM='N' or t.PM='N')"
        Dim myAdapter As New OleDbDataAdapter(Sql & " order by a.rollNo", ConnectionClass.GetConnection())
        myAdapter.SelectCommand.Parameters.AddWithValue("@tDate", CurrentDate.Date)
        myAdapter.SelectCommand.Parameters.AddWithValue("@cls", Cls)
        myAdapter.SelectCommand.Parameters.AddWithValue("@sec", Sec)
        myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        myAdapter.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' One student's attendance between FromDate and ToDate, both included, by date. Columns:
    ''' tDate, AM, PM, Remarks. AdminNo is the numeric admin_no.
    ''' </summary>
    Public Shared Function GetAttendanceByStudent(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AdminNo As Object, ByVal AbsentsOnly As Boolean) As DataTable
        Dim dt As New DataTable
        Dim Sql As String = "SELECT tDate, AM, PM, Remarks FROM Student_Attendance Where admin_no=@admin_no and tDate between @FromDate and @ToDate"
        If AbsentsOnly Then Sql &= " and (AM='N' or PM='N')"
        Dim myAdapter As New OleDbDataAdapter(Sql & " order by tDate", ConnectionClass.GetConnection())
        myAdapter.SelectCommand.Parameters.AddWithValue("@admin_no", Convert.ToInt32(AdminNo))
        myAdapter.SelectCommand.Parameters.AddWithValue("@FromDate", FromDate.Date)
        myAdapter.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate.Date)
        myAdapter.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Students absent on CurrentDate in the given classes and sections (Cls and Sec are quoted,
    ''' comma-separated lists, e.g. 'X','IX'). AbsentType is "AM Only" (absent AM, not PM),
    ''' "PM Only", "AM and PM" or "AM or PM". Columns: admin_no1, rollNo, StudentName, Class_Sec
    ''' ("class-section"), tDate, AM, PM, Mobile, Email, ChkOption ('Y').
    ''' </summary>
    Public Shared Function GetAbsents(ByVal CurrentDate As Date, ByVal Cls As String, ByVal Sec As String, ByVal AcademicYear As String, ByVal AbsentType As String) As DataTable
        Dim Condition As String
        Select Case AbsentType
            Case "AM Only"
                Condition = "t.AM='N' and t.PM<>'N'"
            Case "PM Only"
                Condition = "t.PM='N' and t.AM<>'N'"
            Case "AM and PM"
                Condition = "t.AM='N' and t.PM='N'"
            Case Else
                Condition = "(t.AM='N' or t.PM='N')"
        End Select
        Dim dt As New DataTable
        Dim myAdapter As New OleDbDataAdapter("SELECT s.admin_no1, a.rollNo, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, t.cls & '-' & t.sec as Class_Sec, t.tDate, t.AM, t.PM, s.Mobile, s.Email, 'Y' as ChkOption FROM ((Student_Attendance t INNER JOIN Adm_CurrentStudent s ON t.admin_no=s.admin_no) INNER JOIN Adm_StudentClasses a ON s.admin_no1=a.admin_no1) Where t.tDate=@tDate and t.academicyear=@academicyear and a.academicyear=t.academicyear and t.cls in (" & Cls & ") and t.sec in (" & Sec & ") and " & Condition & " order by t.cls, t.sec, a.rollNo", ConnectionClass.GetConnection())
        myAdapter.SelectCommand.Parameters.AddWithValue("@tDate", CurrentDate.Date)
        myAdapter.SelectCommand.Parameters.AddWithValue("@academicyear", AcademicYear)
        myAdapter.Fill(dt)
        Return dt
    End Function

End Class
