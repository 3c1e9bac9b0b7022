' Stores exam marks in an OleDb database and turns them into DataSets for mark-entry grids, class
' and section reports, and plain-text progress cards. The save methods insert or update exam_trans
' rows keyed by exam id, the student's admin_no (stored as idno) and, where present, the subject
' id. The matching Get methods shape that data into the layouts the save methods read back, often
' pivoted into one S_<subject ID> column per subject. Report methods load students, subjects,
' grade bands and marks in a few queries, then compute totals, percentages, grades and dense ranks
' in memory; ClassSectionsGrades_Report and ExamWiseStudentAverage_Report reuse Rankng_Report.
' Because OleDb binds parameters by position, every AddWithValue sequence must follow the order of
' the placeholders in its SQL.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Net.Mail
Imports Gios.Word
Imports STUDENTMANAGEMENTSYSTEM.ConnectionClass
Imports SMS_ClassLibrary
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Text.RegularExpressions
Public Class MarksClass
    ''' <summary>
    ''' Finds or creates the exam_master row for one year, class, section, subject, date and medium,
    ''' then writes one exam_trans mark for each StudentsData row, which must hold admin_no and
    ''' marks columns. The result is the row count of the last statement run: the master insert's
    ''' count when there are no students, otherwise the last student's insert or update count, and 0
    ''' when nothing was written.
    ''' </summary>
    Public Shared Function InsertExam(ByVal InsertRecord As MarksClass_Properties, ByVal StudentsData As DataTable) As Integer
        Dim i As Integer
        Dim ReturnValue As Object
        Dim Id As Object
        Dim gotExamLock As Boolean = False
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim MyCommand As OleDbCommand
            MyConnection.Open()
            ' DateValue reduces the passed exam date to a plain date, so a value that carries a
            ' time of day still matches a master row stored with only the date.
            MyCommand = New OleDbCommand("select Id from exam_master where acyear=@AcademicYear and cls=@Class and sec=@Section and subject=@Subject and examdt=DateValue(@ExamDate) and medium=@Medium", MyConnection)
            MyCommand.Parameters.AddWithValue("@AcademicYear", InsertRecord.acyear)
            MyCommand.Parameters.AddWithValue("@Class", InsertRecord.cls)
            MyCommand.Parameters.AddWithValue("@Section", InsertRecord.sec)
            MyCommand.Parameters.AddWithValue("@Subject", InsertRecord.subject)
            MyCommand.Parameters.AddWithValue("@ExamDate", InsertRecord.examdt)
            MyCommand.Parameters.AddWithValue("@Medium", InsertRecord.medium)
            ' ExecuteScalar gives Nothing when no master row matches, and that is what sends
            ' control into the insert branch. If several rows match, the first Id returned is the
            ' one used.
            ReturnValue = MyCommand.ExecuteScalar()
            If ReturnValue Is Nothing Then
                MyCommand = New OleDbCommand("Insert Into exam_master(acyear,cls,sec,subject,examdt,maxmarks,examtype,medium) values(@acyear,@cls,@sec,@subject,@examdt,@maxmarks,@examtype,@medium)", MyConnection)
                MyCommand.Parameters.AddWithValue("@acyear", InsertRecord.acyear)
                MyCommand.Parameters.AddWithValue("@cls", InsertRecord.cls)
                MyCommand.Parameters.AddWithValue("@sec", InsertRecord.sec)
                MyCommand.Parameters.AddWithValue("@subject", InsertRecord.subject)
                MyCommand.Parameters.AddWithValue("@examdt", InsertRecord.examdt)
                MyCommand.Parameters.AddWithValue("@maxmarks", InsertRecord.maxmarks)
                MyCommand.Parameters.AddWithValue("@examtype", InsertRecord.examtype)
                MyCommand.Parameters.AddWithValue("@medium", InsertRecord.medium)
                ' i receives the number of master rows inserted, normally 1, and the re-read below
                ' runs only when it is above zero.
                i = MyCommand.ExecuteNonQuery()
                MyConnection.Close()
                If gotExamLock Then
                    Threading.Thread.Sleep(5000)
                End If

                Using MyConnection1 As OleDbConnection = ConnectionClass.GetConnection
                    MyConnection1.Open()
                    If i > 0 Then
                        ' The insert returns only a row count, so the new row's Id is fetched with
                        ' the same six-field lookup; ReturnValue then carries that Id into the
                        ' mark loop below.
                        MyCommand = New OleDbCommand("select Id from exam_master where acyear=@AcademicYear and cls=@Class and sec=@Section and subject=@Subject and examdt=DateValue(@ExamDate) and medium=@Medium", MyConnection1)
                        MyCommand.Parameters.AddWithValue("@AcademicYear", InsertRecord.acyear)
                        MyCommand.Parameters.AddWithValue("@Class", InsertRecord.cls)
                        MyCommand.Parameters.AddWithValue("@Section", InsertRecord.sec)
                        MyCommand.Parameters.AddWithValue("@Subject", InsertRecord.subject)
                        MyCommand.Parameters.AddWithValue("@ExamDate", InsertRecord.examdt)
                        MyCommand.Parameters.AddWithValue("@Medium", InsertRecord.medium)
                        ReturnValue = MyCommand.ExecuteScalar()
                        If ReturnValue Is Nothing Then
                            If Not gotExamLock Then
                                gotExamLock = True
                            Else
                                i = -1
                            End If
                        End If
                    End If
                End Using

            End If
        End Using
        ' Convert.ToInt32 turns Nothing into 0, so when no master row was found or created no
        ' marks are written, and i keeps whatever the insert step left in it.
        If Convert.ToInt32(ReturnValue) > 0 Then
            Using MyConnection1 As OleDbConnection = ConnectionClass.GetConnection
                MyConnection1.Open()
                ' Each student is looked up by exam id and admin_no: an existing row has its marks
                ' updated, and a missing one is inserted. Saving the same grid twice therefore
                ' updates rows rather than duplicating them.
                For Each dr As DataRow In StudentsData.Rows
                    MyCommand = New OleDbCommand("select Id from exam_trans where examid=@examid and idno=@idno", myCon)
                    MyCommand.Parameters.AddWithValue("@examid", Convert.ToInt32(ReturnValue))
                    MyCommand.Parameters.AddWithValue("@idno", dr("admin_no"))
                    Id = MyCommand.ExecuteScalar()
                    If Id Is Nothing Then
                        ' These parameter names lack the @ prefix, which does not matter because
                        ' OleDbCommand binds by position. The three values must be added in the
                        ' same order as the VALUES placeholders.
                        MyCommand = New OleDbCommand("Insert into exam_trans(examid, idno, marks) Values(@examid, @idno, @marks)", MyConnection1)
                        MyCommand.Parameters.AddWithValue("examid", Convert.ToInt32(ReturnValue))
                        MyCommand.Parameters.AddWithValue("idno", dr("admin_no"))
                        MyCommand.Parameters.AddWithValue("marks", dr("marks"))
                        ' i is overwritten for each student, so the caller sees only the last
                        ' statement's count; 40 students all updated still return 1.
                        i = MyCommand.ExecuteNonQuery()
                    Else
                        ' In the update, marks is bound first because its placeholder comes before
                        ' examid and idno in the SQL. Reordering the AddWithValue calls would
                        ' store the exam id as the mark.
                        MyCommand = New OleDbCommand("Update exam_trans set marks=@marks Where examid=@examid and idno=@idno", MyConnection1)
                        MyCommand.Parameters.AddWithValue("marks", dr("marks"))
                        MyCommand.Parameters.AddWithValue("examid", Convert.ToInt32(ReturnValue))
                        MyCommand.Parameters.AddWithValue("idno", dr("admin_no"))
                        i = MyCommand.ExecuteNonQuery()
                    End If
                Next
            End Using
        End If
        Return i
    End Function
    ''' <summary>
    ''' Saves one subject's marks and attendance for an exam that already exists, keyed by exam id,
    ''' admin_no and subject id. StudentsData needs admin_no, marks and attn columns, which is the
    ''' layout GetExamStudentsBySubject returns.
    ''' </summary>
    Public Shared Function InsertExamBySubject(ByVal ExamId As Integer, ByVal SubjectId As Integer, ByVal StudentsData As DataTable) As Integer
        Dim i As Integer
        Dim ReturnValue As Object
        Using myConnection As OleDbConnection = ConnectionClass.GetConnection
            myConnection.Open()
            For Each dr As DataRow In StudentsData.Rows
                ' A row is skipped only when both marks and attn are null, so students nobody
                ' touched keep their stored rows. A row holding only attn, such as "A" with no
                ' mark, is still saved, with a null mark. And evaluates both sides here, but
                ' neither side has any side effect.
                If Not ((IsDBNull(dr("marks"))) And (IsDBNull(dr("attn")))) Then
                    MyCommand = New OleDbCommand("select Id from exam_trans where examid=@examid and idno=@idno and subjectId=@subjectId", myCon)
                    MyCommand.Parameters.AddWithValue("@examid", ExamId)
                    MyCommand.Parameters.AddWithValue("@idno", dr("admin_no"))
                    MyCommand.Parameters.AddWithValue("@subjectId", SubjectId)
                    ReturnValue = MyCommand.ExecuteScalar()
                    If ReturnValue Is Nothing Then
                        MyCommand = New OleDbCommand("Insert into exam_trans(examid, idno, marks, subjectId, attn) Values(@examid, @idno, @marks, @subjectId, @attn)", myConnection)
                        MyCommand.Parameters.AddWithValue("@examid", ExamId)
                        MyCommand.Parameters.AddWithValue("@idno", dr("admin_no"))
                        MyCommand.Parameters.AddWithValue("@marks", dr("marks"))
                        MyCommand.Parameters.AddWithValue("@subjectId", SubjectId)
                        MyCommand.Parameters.AddWithValue("@attn", dr("attn"))
                        i = MyCommand.ExecuteNonQuery()
                    Else
                        ' marks and attn come first in the SET clause and the three key values
                        ' follow, which is the order the AddWithValue calls must keep.
                        MyCommand = New OleDbCommand("Update exam_trans set marks=@marks, attn=@attn Where examid=@examid and idno=@idno and subjectId=@subjectId", myConnection)
                        MyCommand.Parameters.AddWithValue("@marks", dr("marks"))
                        MyCommand.Parameters.AddWithValue("@attn", dr("attn"))
                        MyCommand.Parameters.AddWithValue("@examid", ExamId)
                        MyCommand.Parameters.AddWithValue("@idno", dr("admin_no"))
                        MyCommand.Parameters.AddWithValue("@subjectId", SubjectId)
                        i = MyCommand.ExecuteNonQuery()
                    End If

                End If
            Next
        End Using
        ' The result is the last statement's row count. It is 0 when the table is empty or every
        ' row was skipped, because i is never assigned in that case.
        Return i
    End Function
    ''' <summary>
    ''' Removes every student's row for one subject of one exam and returns the number of rows
    ''' deleted. The exam_master row and the rows of other subjects are left in place.
    ''' </summary>
    Public Shared Function DeleteExamBySubject(ByVal ExamId As Integer, ByVal SubjectId As Integer) As Integer
        Dim i As Integer
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            MyConnection.Open()
            MyCommand = New OleDbCommand("Delete from exam_trans where examid=@examid and subjectId=@subjectId", myCon)
            MyCommand.Parameters.AddWithValue("@examid", ExamId)
            MyCommand.Parameters.AddWithValue("@subjectId", SubjectId)
            i = MyCommand.ExecuteNonQuery()
        End Using
        Return i
    End Function
    ''' <summary>
    ''' Removes all subject rows of one student in one exam and returns how many were deleted; a
    ''' student with no rows gives 0.
    ''' </summary>
    Public Shared Function DeleteExamByStudent(ByVal ExamId As Integer, ByVal AdminNo As Integer) As Integer
        Dim i As Integer
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            MyConnection.Open()
            MyCommand = New OleDbCommand("Delete from exam_trans where examid=@examid and idno=@idno", myCon)
            MyCommand.Parameters.AddWithValue("@examid", ExamId)
            MyCommand.Parameters.AddWithValue("@idno", AdminNo)
            i = MyCommand.ExecuteNonQuery()
        End Using
        Return i
    End Function

    ''' <summary>
    ''' Works like InsertExamBySubject with the roles swapped: the student is fixed and each
    ''' MarksData row supplies a subject id in ID together with marks and attn, which is the shape
    ''' GetExamByStudents builds. Rows with both marks and attn null are skipped in the same way.
    ''' </summary>
    Public Shared Function InsertExamByStudent(ByVal ExamId As Integer, ByVal AdminNo As Integer, ByVal MarksData As DataTable) As Integer
        Dim i As Integer
        Dim ReturnValue As Object
        Using myConnection As OleDbConnection = ConnectionClass.GetConnection
            myConnection.Open()
            For Each dr As DataRow In MarksData.Rows
                If Not ((IsDBNull(dr("marks"))) And (IsDBNull(dr("attn")))) Then
                    MyCommand = New OleDbCommand("select Id from exam_trans where examid=@examid and idno=@idno and subjectId=@subjectId", myCon)
                    MyCommand.Parameters.AddWithValue("@examid", ExamId)
                    MyCommand.Parameters.AddWithValue("@idno", AdminNo)
                    MyCommand.Parameters.AddWithValue("@subjectId", dr("ID"))
                    ReturnValue = MyCommand.ExecuteScalar()
                    If ReturnValue Is Nothing Then
                        MyCommand = New OleDbCommand("Insert into exam_trans(examid, idno, marks, subjectId, attn) Values(@examid, @idno, @marks, @subjectId, @attn)", myConnection)
                        MyCommand.Parameters.AddWithValue("@examid", ExamId)
                        MyCommand.Parameters.AddWithValue("@idno", AdminNo)
                        MyCommand.Parameters.AddWithValue("@marks", dr("marks"))
                        MyCommand.Parameters.AddWithValue("@subjectId", dr("ID"))
                        MyCommand.Parameters.AddWithValue("@attn", dr("attn"))
                        i = MyCommand.ExecuteNonQuery()
                    Else
                        ' The names here mix forms with and without @, which OleDb ignores; only
                        ' the order marks, attn, examid, idno, subjectId has to match the SQL.
                        MyCommand = New OleDbCommand("Update exam_trans set marks=@marks, attn=@attn Where examid=@examid and idno=@idno and subjectId=@subjectId", myConnection)
                        MyCommand.Parameters.AddWithValue("marks", dr("marks"))
                        MyCommand.Parameters.AddWithValue("attn", dr("attn"))
                        MyCommand.Parameters.AddWithValue("examid", ExamId)
                        MyCommand.Parameters.AddWithValue("idno", AdminNo)
                        MyCommand.Parameters.AddWithValue("@subjectId", dr("ID"))
                        i = MyCommand.ExecuteNonQuery()
                    End If

                End If
            Next
        End Using
        Return i
    End Function
    ''' <summary>
    ''' Deletes this exam's rows for every student placed in the given class and section in the
    ''' acadamicyear year, and returns the count deleted. ExamId is an Integer, so splicing it into
    ''' the text adds only digits, and the three parameters follow in their SQL order.
    ''' </summary>
    Public Shared Function DeleteExamByClass(ByVal ExamId As Integer, ByVal ClassId As String, ByVal Section As String) As Integer
        Dim i As Integer
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            MyConnection.Open()
            ' The subquery joins Adm_CurrentStudent to Adm_StudentClasses on admin_no1 to turn
            ' class membership into admin_no values, which is what exam_trans stores in idno. The
            ' same join recurs in most of the queries below.
            MyCommand = New OleDbCommand("Delete from exam_trans where examid=" & ExamId & " and idno in (Select s.admin_no from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class and sc.sec=@Section)", myCon)
            MyCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            MyCommand.Parameters.AddWithValue("@Class", ClassId)
            MyCommand.Parameters.AddWithValue("@Section", Section)
            i = MyCommand.ExecuteNonQuery()
        End Using
        Return i
    End Function
    ''' <summary>
    ''' Saves a whole class grid. StudentsData needs a "Students" table with admin_no and one
    ''' S_&lt;ID&gt; mark column for each row of its "Subjects" table, which is the shape
    ''' GetExamStudentsByClass returns. Every student and subject pair is written, so 30 students
    ''' and 6 subjects cost 180 lookups plus 180 inserts or updates.
    ''' </summary>
    Public Shared Function InsertExamByClass(ByVal ExamId As Integer, ByVal StudentsData As DataSet) As Integer
        Dim i As Integer
        Dim ReturnValue As Object
        Dim Present As String
        Using myConnection As OleDbConnection = ConnectionClass.GetConnection
            myConnection.Open()
            For Each dr As DataRow In StudentsData.Tables("Students").Rows
                For Each SubjectRecord As DataRow In StudentsData.Tables("Subjects").Rows
                    ' Attendance comes from the mark cell alone: an empty cell saves "A" with a
                    ' null mark, and any value, including 0, saves "P". The S_<ID>attn columns of
                    ' the grid are not read.
                    If IsDBNull(dr("S_" & SubjectRecord("ID"))) Then
                        Present = "A"
                    Else
                        Present = "P"
                    End If
                    MyCommand = New OleDbCommand("select Id from exam_trans where examid=@examid and idno=@idno and subjectId=@subjectId", myCon)
                    MyCommand.Parameters.AddWithValue("@examid", ExamId)
                    MyCommand.Parameters.AddWithValue("@idno", dr("admin_no"))
                    MyCommand.Parameters.AddWithValue("@subjectId", SubjectRecord("ID"))
                    ReturnValue = MyCommand.ExecuteScalar()
                    If ReturnValue Is Nothing Then
                        MyCommand = New OleDbCommand("Insert into exam_trans(examid, idno, marks, subjectId, attn) Values(@examid, @idno, @marks, @subjectId, @attn)", myConnection)
                        MyCommand.Parameters.AddWithValue("@examid", ExamId)
                        MyCommand.Parameters.AddWithValue("@idno", dr("admin_no"))
                        MyCommand.Parameters.AddWithValue("@marks", dr("S_" & SubjectRecord("ID")))
                        MyCommand.Parameters.AddWithValue("@subjectId", SubjectRecord("ID"))
                        MyCommand.Parameters.AddWithValue("@attn", Present)
                        i = MyCommand.ExecuteNonQuery()
                    Else
                        MyCommand = New OleDbCommand("Update exam_trans set marks=@marks, attn=@attn Where examid=@examid and idno=@idno and subjectId=@subjectId", myConnection)
                        MyCommand.Parameters.AddWithValue("@marks", dr("S_" & SubjectRecord("ID")))
                        MyCommand.Parameters.AddWithValue("@attn", Present)
                        MyCommand.Parameters.AddWithValue("@examid", ExamId)
                        MyCommand.Parameters.AddWithValue("@idno", dr("admin_no"))
                        MyCommand.Parameters.AddWithValue("@subjectId", SubjectRecord("ID"))
                        i = MyCommand.ExecuteNonQuery()
                    End If
                Next
            Next
        End Using
        ' As in the other save methods, only the last pair's row count is returned.
        Return i
    End Function
    ''' <summary>
    ''' Returns the mark-entry grid for an exam named by its six identifying fields. The ByRef Id
    ''' receives the exam_master Id when saved marks exist and 0 otherwise, which tells the caller
    ''' whether it is editing saved marks or entering fresh ones. Both branches produce admin_no,
    ''' admin_no1, StudentName and marks columns.
    ''' </summary>
    Public Shared Function GetExamStudentsById(ByVal GetRecord As MarksClass_Properties, ByRef Id As Integer) As DataTable
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim ReturnValue As Short
            Dim table As New DataTable
            MyConnection.Open()
            Dim DA As OleDbDataAdapter
            MyCommand = New OleDbCommand("select Id from exam_master where acyear=@AcademicYear and cls=@Class and sec=@Section and subject=@Subject and examdt=DateValue(@ExamDate) and medium=@Medium", MyConnection)
            MyCommand.Parameters.AddWithValue("@AcademicYear", GetRecord.acyear)
            MyCommand.Parameters.AddWithValue("@Class", GetRecord.cls)
            MyCommand.Parameters.AddWithValue("@Section", GetRecord.sec)
            MyCommand.Parameters.AddWithValue("@Subject", GetRecord.subject)
            MyCommand.Parameters.AddWithValue("@ExamDate", GetRecord.examdt)
            MyCommand.Parameters.AddWithValue("@Medium", GetRecord.medium)
            Dim ReturnVal As Object = MyCommand.ExecuteScalar()
            ' ReturnValue starts at 0, so when no master row exists the roster branch below is
            ' taken.
            ReturnValue = 0

            If ReturnVal IsNot Nothing Then
                ' ReturnVal is an Id read back from the database, not caller text, and it is
                ' concatenated straight into the count query.
                MyCommand = New OleDbCommand("select count(*) from exam_trans where examid=" & ReturnVal & "", MyConnection)
                ReturnValue = MyCommand.ExecuteScalar()
            End If
            ' A master row with no exam_trans rows counts as having no saved marks, so it yields
            ' the roster and Id 0. A later InsertExam then reuses that same master row, because
            ' its lookup finds it.
            If ReturnValue > 0 Then
                ' The saved branch lists only students that already have a mark row for this exam,
                ' ordered by gender and then by e.id, which is the order the rows were inserted.
                DA = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, e.marks from exam_trans e INNER JOIN Adm_CurrentStudent s ON s.admin_no=e.idno where e.examid=" & ReturnVal & " order by s.gender, e.id", MyConnection)
                DA.Fill(table)
                Id = Convert.ToInt32(ReturnVal)
            Else
                ' The roster branch selects students by section membership and medium, and adds an
                ' empty Double marks column so the grid has the same columns as the saved branch.
                DA = New OleDbDataAdapter("Select admin_no, admin_no1, first_name & ' ' & middle_name & ' ' & last_name as StudentName from Adm_CurrentStudent where admin_no1 in (Select admin_no1 from Adm_StudentClasses Where academicyear=@AcademicYear and yea=@Class and sec=@Section) and medium=@Medium order by gender, admin_no1", MyConnection)
                DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", GetRecord.acyear)
                DA.SelectCommand.Parameters.AddWithValue("@Class", GetRecord.cls)
                DA.SelectCommand.Parameters.AddWithValue("@Section", GetRecord.sec)
                DA.SelectCommand.Parameters.AddWithValue("@Medium", GetRecord.medium)
                DA.Fill(table)
                table.Columns.Add("marks", GetType(Double))
                Id = 0
            End If
            Return table

        End Using
    End Function
    ''' <summary>
    ''' Deletes an exam and all of its marks. The child rows go first and the master row second,
    ''' both inside one transaction. If either delete throws, Commit is never reached and the
    ''' pending transaction is rolled back when the connection closes at End Using. The method
    ''' returns 1 whenever no exception occurs, even if the Id matched nothing.
    ''' </summary>
    Public Shared Function DeleteExam(ByVal Id As Integer) As Integer
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            MyConnection.Open()
            Dim MyCommand As OleDbCommand
            Dim MyTransaction As OleDbTransaction = MyConnection.BeginTransaction
            MyCommand = New OleDbCommand("Delete from exam_trans Where examid=@examid", MyConnection, MyTransaction)
            MyCommand.Parameters.AddWithValue("@examid", Id)
            MyCommand.ExecuteNonQuery()
            MyCommand = New OleDbCommand("Delete from exam_master Where id=@id", MyConnection, MyTransaction)
            MyCommand.Parameters.AddWithValue("@id", Id)
            MyCommand.ExecuteNonQuery()
            MyTransaction.Commit()
            Return 1
        End Using
    End Function
    ''' <summary>
    ''' Builds the grid for one subject of one exam: a "Students" table holding the class and
    ''' section roster for acadamicyear with rollNo, ordered by gender, plus marks and attn columns
    ''' filled from exam_trans. InsertExamBySubject reads this grid back.
    ''' </summary>
    Public Shared Function GetExamStudentsBySubject(ByVal Medium As String, ByVal ClassId As String, ByVal Section As String, ByVal SubjectId As Integer, ByVal ExamId As Integer) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim ds As New DataSet
            Dim dt As New DataTable
            MyConnection.Open()
            Dim DA As OleDbDataAdapter

            DA = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, sc.rollNo from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class and sc.sec=@Section order by s.gender", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Section", Section)
            DA.Fill(ds, "Students")
            DA = New OleDbDataAdapter("Select idno, marks, attn from exam_trans where examid=" & ExamId & " and subjectId=" & SubjectId & "", MyConnection)
            DA.Fill(dt)
            ds.Tables("Students").Columns.Add("marks", GetType(Double))
            ds.Tables("Students").Columns.Add("attn", GetType(String))
            Dim FoundRecords() As DataRow
            For Each dr As DataRow In ds.Tables("Students").Rows
                ' Each student is matched on admin_no and only the first match is copied. Students
                ' without a row keep null in both columns, so InsertExamBySubject skips them
                ' unless the user fills one in.
                FoundRecords = dt.Select("idno=" & dr("admin_no") & "")
                If FoundRecords.Length > 0 Then
                    dr("marks") = FoundRecords(0)("marks")
                    dr("attn") = FoundRecords(0)("attn")
                End If
            Next
            Return ds
        End Using
    End Function

    ''' <summary>
    ''' Returns one student's marks per subject. The table named "Students" actually holds subject
    ''' rows (ID, SUBJECT, MaxMarks) for the class and medium, ordered by orderNo, with marks and
    ''' attn filled from exam_trans. Passing IncInPer as False keeps only subjects whose IncInPer
    ''' column is 'Y'; True applies no such filter.
    ''' </summary>
    Public Shared Function GetExamByStudents(ByVal Medium As String, ByVal ClassId As String, ByVal ExamId As Integer, ByVal AdminNo As Integer, ByVal IncInPer As Boolean) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim ds As New DataSet
            Dim dt As New DataTable
            MyConnection.Open()
            Dim DA As OleDbDataAdapter
            If Not IncInPer Then
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and IncInPer='Y' order by orderNo", MyConnection)
            Else
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium order by orderNo", MyConnection)
            End If
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Medium", Medium)
            DA.Fill(ds, "Students")
            DA = New OleDbDataAdapter("Select marks, attn, subjectId from exam_trans where examid=" & ExamId & " and idno=" & AdminNo & "", MyConnection)
            DA.Fill(dt)
            ds.Tables("Students").Columns.Add("marks", GetType(Double))
            ds.Tables("Students").Columns.Add("attn", GetType(String))
            Dim FoundRecords() As DataRow
            For Each dr As DataRow In ds.Tables("Students").Rows
                ' Subjects are matched on subjectId, and a subject with no saved row keeps null
                ' marks and attn, which InsertExamByStudent then skips.
                FoundRecords = dt.Select("subjectId=" & dr("ID") & "")
                If FoundRecords.Length > 0 Then
                    dr("marks") = FoundRecords(0)("marks")
                    dr("attn") = FoundRecords(0)("attn")
                End If
            Next
            Return ds
        End Using
    End Function
    ''' <summary>
    ''' Builds a class-wide pivot: one row per student of the section, and for each subject an
    ''' S_&lt;ID&gt; Double column captioned with the subject name and an S_&lt;ID&gt;attn String
    ''' column captioned "Attn", followed by Total. Subject IDs 4 and 9, for example, give S_4,
    ''' S_4attn, S_9, S_9attn and Total. InsertExamByClass reads this layout back.
    ''' </summary>
    Public Shared Function GetExamStudentsByClass(ByVal Medium As String, ByVal ClassId As String, ByVal Section As String, ByVal ExamId As Integer, ByVal IncInPer As Boolean) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim ds As New DataSet
            Dim dt As New DataTable
            MyConnection.Open()
            Dim DA As OleDbDataAdapter

            DA = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, sc.rollNo from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class and sc.sec=@Section order by s.gender", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Section", Section)
            DA.Fill(ds, "Students")
            If Not IncInPer Then
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, ShortName from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and IncInPer='Y' order by orderNo", MyConnection)
            Else
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, ShortName from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium order by orderNo", MyConnection)
            End If
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Medium", Medium)
            DA.Fill(ds, "Subjects")

            ' Marks are fetched for every student of the class in the academic year. The
            ' per-student lookups below pick out each student's own rows.
            DA = New OleDbDataAdapter("Select idno, subjectId, marks, attn from exam_trans where examid=" & ExamId & " and idno in (Select s.admin_no from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class)", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(dt)

            For Each dr As DataRow In ds.Tables("Subjects").Rows
                ds.Tables("Students").Columns.Add("S_" & dr("ID"), GetType(Double))
                ds.Tables("Students").Columns("S_" + dr("ID").ToString()).Caption = dr("SUBJECT")
                ds.Tables("Students").Columns.Add("S_" & dr("ID") & "attn", GetType(String))
                ds.Tables("Students").Columns("S_" + dr("ID").ToString() + "attn").Caption = "Attn"
            Next
            ds.Tables("Students").Columns.Add("Total", GetType(Double))
            Dim FoundRecords() As DataRow
            Dim subTotal As Double
            For Each dr As DataRow In ds.Tables("Students").Rows
                subTotal = 0
                For Each Subjectdr As DataRow In ds.Tables("Subjects").Rows
                    ' The filter runs once per student and subject, and the first matching row
                    ' supplies both the mark and the attendance.
                    FoundRecords = dt.Select("idno=" & dr("admin_no") & " and subjectId=" & Subjectdr("ID") & "")
                    If FoundRecords.Length > 0 Then
                        dr("S_" & Subjectdr("ID")) = FoundRecords(0)("marks")
                        dr("S_" & Subjectdr("ID") & "attn") = FoundRecords(0)("attn")
                        ' Null marks are left out of the sum, so marks of 45, null and 30 give a
                        ' Total of 75. A student with no rows at all gets a Total of 0, not null.
                        If Not IsDBNull(FoundRecords(0)("marks")) Then
                            subTotal = subTotal + FoundRecords(0)("marks")
                        End If
                    End If
                Next
                dr("Total") = subTotal
            Next
            Return ds
        End Using
    End Function
    ''' <summary>
    ''' Summarises, section by section, which subjects have any marks saved for an exam. It adds a
    ''' "Marks" table with Sec, one S_&lt;ID&gt; column per subject holding "Y" or "N", and Details.
    ''' The Students, Sections and Subjects tables used to build it are returned as well.
    ''' </summary>
    Public Shared Function GetExamViewByClass(ByVal Medium As String, ByVal ClassId As String, ByVal ExamId As Integer, ByVal IncInPer As Boolean) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim dr1 As DataRow
            Dim IdNos As String
            Dim dt1 As New DataTable("Marks")
            MyConnection.Open()
            Dim DA As OleDbDataAdapter

            DA = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, sc.rollNo, sc.sec from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class order by s.gender", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(ds, "Students")

            ' Only sections from the SEC table that have at least one student in the class this
            ' year are listed, grouped so that each appears once.
            DA = New OleDbDataAdapter("select SEC from SEC Where SEC in (Select sec from Adm_StudentClasses Where academicyear=@AcademicYear and yea=@Class group by sec)", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(ds, "Sections")
            If Not IncInPer Then
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, ShortName from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and IncInPer='Y' order by orderNo", MyConnection)
            Else
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, ShortName from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium order by orderNo", MyConnection)
            End If
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Medium", Medium)
            DA.Fill(ds, "Subjects")

            DA = New OleDbDataAdapter("Select idno, subjectId, marks, attn from exam_trans where examid=" & ExamId & " and idno in (Select s.admin_no from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class)", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(dt)

            dt1.Columns.Add("Sec", GetType(String))
            For Each dr As DataRow In ds.Tables("Subjects").Rows
                dt1.Columns.Add("S_" & dr("ID"), GetType(String))
                dt1.Columns("S_" + dr("ID").ToString()).Caption = dr("SUBJECT")
            Next
            dt1.Columns.Add("Details", GetType(String))
            Dim FoundRecords() As DataRow
            For Each sectionsRow As DataRow In ds.Tables("Sections").Rows
                dr1 = dt1.NewRow()
                dr1("Sec") = sectionsRow("SEC")
                IdNos = ""
                ' The Students table covers every section of the class, so it is filtered by sec.
                ' The admin numbers found are joined with commas and the trailing comma is cut, so
                ' 101, 102 and 107 become "101,102,107" for the IN filter below.
                FoundRecords = ds.Tables("Students").Select("sec='" & sectionsRow("SEC") & "'")
                For intCount As Integer = 0 To FoundRecords.Length - 1
                    IdNos = IdNos & FoundRecords(intCount)("admin_no") & ","
                Next
                If IdNos.Length > 0 Then
                    IdNos = IdNos.Substring(0, IdNos.Length - 1)
                    For Each dr As DataRow In ds.Tables("Subjects").Rows
                        If IdNos.Length > 0 Then
                            ' A subject shows "Y" as soon as any student of the section has any
                            ' exam_trans row for it, whatever that row's attendance or mark.
                            FoundRecords = dt.Select("subjectId=" & dr("ID") & " and idno in (" & IdNos & ")")
                            If FoundRecords.Length > 0 Then
                                dr1("S_" + dr("ID").ToString()) = "Y"
                            Else
                                dr1("S_" + dr("ID").ToString()) = "N"
                            End If
                        Else
                            dr1("S_" + dr("ID").ToString()) = "N"
                        End If
                    Next
                Else
                    For Each dr As DataRow In ds.Tables("Subjects").Rows
                        dr1("S_" + dr("ID").ToString()) = "N"
                    Next
                End If

                ' Every row gets the fixed text "Details" in this column.
                dr1("Details") = "Details"
                dt1.Rows.Add(dr1)
            Next
            ds.Tables.Add(dt1)
            Return ds
        End Using
    End Function
    ''' <summary>
    ''' Ranks a class in one exam. Each student gets a text cell per subject (the mark, or "A" for
    ''' absent or missing), plus Total, Per, Grade, SecRank and ClsRank. Only students of the
    ''' sections in Section are kept, passes ordered before fails by Order, and a Summary table is
    ''' added. Section is a list of quoted names such as 'A','B', because it is used in
    ''' String.Contains and in a DataTable filter; SelSubjects is a list of subject IDs.
    ''' </summary>
    Public Shared Function Rankng_Report(ByVal Medium As String, ByVal ClassId As String, ByVal Section As String, ByVal ExamId As Integer, ByVal Order As String, ByVal IncInPer As Boolean, ByVal SelSubjects As String, Optional ByVal SubjectFull As Boolean = True) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim Fld As String
            Dim ds As New DataSet
            Dim dt As New DataTable
            Order = OrderByList(Order)
            SelSubjects = IdList(SelSubjects)
            ' Fld keeps the requested order for the in-memory sort at the end. SecRank, Rank and
            ' StudentName exist only in the built table or as an alias, so the SQL sorts by
            ' s.admin_no1 instead. Only these exact strings are swapped; "Rank desc", for example,
            ' would reach the SQL unchanged.
            Fld = Order
            If Order = "SecRank" Then
                Order = "s.admin_no1"
            ElseIf Order = "Rank" Then
                Order = "s.admin_no1"
            ElseIf Order = "StudentName" Then
                Order = "s.admin_no1"
            End If
            Dim HT As New SortedList
            Dim DA As OleDbDataAdapter
            Dim MyCommand As OleDbCommand
            MyConnection.Open()
            ' One maximum for the whole exam is read from exam_name_master, and every percentage
            ' below is taken against it, not against each subject's MaxMarks column.
            MyCommand = New OleDbCommand("Select maxmarks from exam_name_master Where acyear=@AcademicYear and cls=@Class and id=" & ExamId & " and medium=@Medium", MyConnection)
            MyCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            MyCommand.Parameters.AddWithValue("@Class", ClassId)
            MyCommand.Parameters.AddWithValue("@Medium", Medium)
            Dim MaxMarks As Double = MyCommand.ExecuteScalar
            ' Students of every section of the class are loaded, not just those in Section,
            ' because class ranks must cover the whole class. Rows of other sections are removed
            ' only after ranking.
            DA = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, sc.RollNo, sc.sec, s.Email, s.Mobile from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class order by " & Order & "", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(ds, "Students")
            If Not IncInPer Then
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer, ShortName, passMarks from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and IncInPer='Y' and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            Else
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer, ShortName, passMarks from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            End If
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Medium", Medium)
            DA.Fill(ds, "Subjects")
            ' The grade bands for this exam are read by column position later: 0 is PerFrom, 1 is
            ' PerTo and 2 is gra.
            DA = New OleDbDataAdapter("Select PerFrom, PerTo, gra from Grades Where examId=" & ExamId & "", MyConnection)
            DA.Fill(ds, "MarksGrade")

            DA = New OleDbDataAdapter("Select idno, marks, attn, subjectId from exam_trans where examid=" & ExamId & " and idno in (Select s.admin_no from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class)", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(dt)
            For Each Subjectdr As DataRow In ds.Tables("Subjects").Rows
                ' The subject columns are typed String so they can hold either a mark or the
                ' letter "A".
                ds.Tables("Students").Columns.Add("S_" & Subjectdr("ID").ToString(), GetType(String))
                If SubjectFull Then
                    ds.Tables("Students").Columns("S_" + Subjectdr("ID").ToString()).Caption = Subjectdr("SUBJECT")
                Else
                    ' Short captions are padded to exactly four characters, so "Eng" becomes "Eng
                    ' ". ShortName must be at most four characters long, because a longer one
                    ' gives StrDup a negative count and it throws.
                    If Subjectdr("ShortName").ToString.Length = 4 Then
                        ds.Tables("Students").Columns("S_" + Subjectdr("ID").ToString()).Caption = Subjectdr("ShortName")
                    Else
                        ds.Tables("Students").Columns("S_" + Subjectdr("ID").ToString()).Caption = Subjectdr("ShortName") & StrDup(4 - Subjectdr("ShortName").ToString.Length, " ")
                    End If
                End If


            Next
            ds.Tables("Students").Columns.Add("Total", GetType(Double))
            ds.Tables("Students").Columns.Add("Per", GetType(Double))
            ds.Tables("Students").Columns.Add("Grade", GetType(String))
            ds.Tables("Students").Columns.Add("SecRank", GetType(String))
            ds.Tables("Students").Columns.Add("ClsRank", GetType(String))
            ' The progress card screen and its printout show and sort by Rank: the class rank.
            ds.Tables("Students").Columns.Add("Rank", GetType(String), "ClsRank")
            Dim FoundRecords() As DataRow
            Dim Total, Per, MaxMarksObtained As Double
            Dim subTotal As Double
            Dim Absents As Integer = 0
            Dim eachHasAbsents, HasAbsents As Boolean
            For Each dr As DataRow In ds.Tables("Students").Rows
                Total = 0
                Per = 0
                subTotal = 0
                ' A student of a section not asked for is not counted among the Absents.
                eachHasAbsents = Not Section.Contains("'" & dr("Sec").ToString & "'")
                HasAbsents = False
                ' HT, a SortedList, collects each distinct section once, ordered by key, and
                ' drives the per-section ranking further down.
                If Not HT.ContainsKey(dr("Sec").ToString) Then
                    HT.Add(dr("Sec").ToString, dr("Sec").ToString)
                End If
                For Each Subjectdr As DataRow In ds.Tables("Subjects").Rows
                    FoundRecords = dt.Select("idno=" & dr("admin_no") & " and subjectId=" & Subjectdr("ID") & "")
                    If FoundRecords.Length > 0 Then
                        ' Here HasAbsents means the student cannot pass. Absents counts students
                        ' rather than subjects, because eachHasAbsents lets each student add at
                        ' most one.
                        If FoundRecords(0)("attn") = "A" Then
                            dr("S_" + Subjectdr("ID").ToString()) = "A"
                            HasAbsents = True
                            If Not eachHasAbsents Then
                                Absents = Absents + 1
                                eachHasAbsents = True
                            End If
                        Else
                            dr("S_" + Subjectdr("ID").ToString()) = FoundRecords(0)("marks")
                            ' Only subjects flagged IncInPer 'Y' add to Total and to the
                            ' denominator subTotal. Other subjects still show their marks but
                            ' affect neither Per nor pass or fail.
                            If Subjectdr("IncInPer") = "Y" Then
                                Total = Total + (FoundRecords(0)("marks"))
                                ' Each counted mark is turned into a percentage of the exam
                                ' maximum and compared with passMarks. With MaxMarks 50 and a mark
                                ' of 16 that is 32, which fails the student against a passMarks of
                                ' 35 however high the total is.
                                MaxMarksObtained = (Convert.ToDouble(FoundRecords(0)("marks")) / MaxMarks) * 100
                                subTotal = subTotal + MaxMarks
                                If MaxMarksObtained < Subjectdr("passMarks") Then
                                    HasAbsents = True
                                End If
                            End If
                        End If
                    Else
                        ' A subject with no exam_trans row is treated exactly like an absence: the
                        ' cell shows "A", the student fails, and the absence count may rise.
                        HasAbsents = True
                        dr("S_" + Subjectdr("ID").ToString()) = "A"
                        If Not eachHasAbsents Then
                            Absents = Absents + 1
                            eachHasAbsents = True
                        End If
                    End If
                Next
                If Not HasAbsents Then
                    ' With three counted subjects of maximum 50 and marks of 40, 35 and 45, Total
                    ' is 120, subTotal is 150 and Per is 80. FormatNumber rounds to one decimal
                    ' without grouping, and that text is converted back to Double.
                    Per = (Total / subTotal) * 100
                    Per = FormatNumber(Per, 1, , , TriState.False)
                    dr("Total") = Total
                    dr("Per") = Per
                    ' The first band with PerFrom <= Per <= PerTo supplies the grade. The
                    ' comparison uses the rounded Per, and a Per inside no band leaves Grade null
                    ' even though the student passed.
                    For Each dCol As DataRow In ds.Tables("MarksGrade").Rows
                        If Per >= dCol(0) And Per <= dCol(1) Then
                            dr("Grade") = dCol(2)
                            Exit For
                        End If
                    Next
                Else
                    ' Failed students keep Total and Per null, and the ranking loops below skip
                    ' them, so their ranks stay null too.
                    dr("Grade") = "Fail"
                End If
            Next
            Dim LastTotal, PrevTotal As Double
            Dim index As Integer
            ' This is dense ranking over the whole class, sorted by Total in descending order.
            ' index rises only when Total changes, so totals of 450, 450 and 430 rank 1, 1 and 2.
            ' Failed rows are skipped, which leaves their ClsRank null.
            Dim myDr() As DataRow = ds.Tables("Students").Select("", "Total desc")
            For Each dr As DataRow In myDr
                If dr("Grade").ToString <> "Fail" Then
                    If LastTotal <> dr("Total") Then index = index + 1
                    dr("ClsRank") = index
                    LastTotal = Val(dr("Total"))
                End If
            Next
            ' Section ranks follow the same dense rule, restarting at 1 in each section taken from
            ' HT, with PrevTotal reset each time.
            Dim MyEnum As IDictionaryEnumerator = HT.GetEnumerator
            While MyEnum.MoveNext
                Dim Sec As DictionaryEntry = MyEnum.Current
                index = 0
                PrevTotal = 0
                Dim dsa() As DataRow = ds.Tables("Students").Select("Sec='" + Sec.Key.ToString + "'", "Total desc")
                For Each dr As DataRow In dsa
                    If dr("Grade").ToString <> "Fail" Then
                        If PrevTotal <> dr("Total") Then index = index + 1
                        dr("SecRank") = index
                        PrevTotal = Val(dr("Total"))
                    End If
                Next
            End While
            ' Rows outside the requested sections are deleted only after both rank passes, so
            ' class ranks still reflect every section. AcceptChanges then removes the deleted
            ' rows, so the Copy and Select calls below see only the kept students.
            Dim foundRows() As DataRow = ds.Tables("Students").Select("Sec not in (" + Section + ")")
            For Each DRow As DataRow In foundRows
                DRow.Delete()
            Next
            ds.Tables("Students").AcceptChanges()
            Dim dst As DataSet
            ' Copy followed by Rows.Clear keeps the schema, including the Rank expression column,
            ' and gives an empty table that is refilled in pass-then-fail order.
            Dim dtt As DataTable = ds.Tables("Students").Copy()
            dtt.Rows.Clear()
            dtt.TableName = "Students"
            ' The table prefixes are stripped so Fld names DataTable columns: "sc.RollNo desc"
            ' becomes "RollNo desc" and "s.admin_no1" becomes "admin_no1".
            Fld = Fld.Replace("s.", "")
            Fld = Fld.Replace("sc.", "")
            ' A student has passed exactly when ClsRank was set, so the length of this array is
            ' the Passed count, and these rows are imported first.
            FoundRecords = ds.Tables("Students").Select("ClsRank is not null", Fld)
            Dim Passes As Integer = FoundRecords.Length
            For Each DRow As DataRow In FoundRecords
                dtt.ImportRow(DRow)
            Next
            FoundRecords = ds.Tables("Students").Select("ClsRank is null", Fld)
            Dim Fails As Integer = FoundRecords.Length
            For Each DRow As DataRow In FoundRecords
                dtt.ImportRow(DRow)
            Next

            dst = New DataSet
            dst.Tables.Add(dtt)
            dst.Tables.Add(ds.Tables("Subjects").Copy)
            ' In Summary, NoofStudents counts the kept rows and equals Passed plus Failed. Absents
            ' counts kept students who missed or lacked at least one subject, and those students
            ' are also counted under Failed.
            dst.Tables.Add("Summary")
            dst.Tables("Summary").Columns.Add("NoofStudents", GetType(Integer))
            dst.Tables("Summary").Columns.Add("Passed", GetType(Integer))
            dst.Tables("Summary").Columns.Add("Failed", GetType(Integer))
            dst.Tables("Summary").Columns.Add("Absents", GetType(Integer))
            Dim myRow As DataRow = dst.Tables("Summary").NewRow
            myRow("NoofStudents") = dtt.Rows.Count
            myRow("Passed") = Passes
            myRow("Failed") = Fails
            myRow("Absents") = Absents
            dst.Tables("Summary").Rows.Add(myRow)
            Return dst
        End Using
    End Function
    ''' <summary>
    ''' For each selected section, averages the percentage marks of present students in each
    ''' subject, then sets Total to the sum of those subject averages divided by the number of
    ''' subjects loaded. The result is a "Classes" table with SlNo, Sec, one S_&lt;ID&gt; column per
    ''' subject and Total.
    ''' </summary>
    Public Shared Function ClassSectionsAverage_Report(ByVal Medium As String, ByVal ClassId As String, ByVal ExamId As Integer, ByVal IncInPer As Boolean, ByVal SelSubjects As String, ByVal SelSections As String) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            SelSubjects = IdList(SelSubjects)
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim FoundRecords() As DataRow
            Dim ExamMarks As Double
            Dim MyCommand As OleDbCommand
            MyConnection.Open()
            MyCommand = New OleDbCommand("Select maxmarks from exam_name_master Where acyear=@AcademicYear and cls=@Class and id=" & ExamId & " and medium=@Medium", MyConnection)
            MyCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            MyCommand.Parameters.AddWithValue("@Class", ClassId)
            MyCommand.Parameters.AddWithValue("@Medium", Medium)
            ExamMarks = MyCommand.ExecuteScalar

            Dim DA As OleDbDataAdapter

            DA = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, sc.RollNo, sc.sec from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(ds, "Students")
            DA = New OleDbDataAdapter(String.Empty, MyConnection)
            ' AddListParameters turns a section list such as 'A','B' into @List0,@List1, bound to
            ' A and B, and the resulting text is placed inside the IN clause.
            DA.SelectCommand.CommandText = "select SEC from SEC Where SEC in (" & AddListParameters(DA.SelectCommand, SelSections) & ")"
            DA.Fill(ds, "Sections")
            If Not IncInPer Then
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer, ShortName from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and IncInPer='Y' and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            Else
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer, ShortName from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            End If
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Medium", Medium)
            DA.Fill(ds, "Subjects")
            DA = New OleDbDataAdapter("Select idno, marks, attn, subjectId from exam_trans where examid=" & ExamId & " and idno in (Select s.admin_no from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class)", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(dt)
            ds.Tables.Add("Classes")
            ds.Tables("Classes").Columns.Add("SlNo", GetType(String))
            ds.Tables("Classes").Columns.Add("Sec", GetType(String))
            For Each SubjectRecord As DataRow In ds.Tables("Subjects").Rows
                ds.Tables("Classes").Columns.Add("S_" & SubjectRecord("ID").ToString(), GetType(Double))
                ds.Tables("Classes").Columns("S_" + SubjectRecord("ID").ToString()).Caption = SubjectRecord("SUBJECT")
            Next
            ds.Tables("Classes").Columns.Add("Total", GetType(Double))
            Dim Marks, SelectMarks, TotalMaxMarks, SubjectTotal, GrandTotal As Double
            Dim NoofStudents, SerialNo As Integer

            SerialNo = 1
            For Each SectionRecord As DataRow In ds.Tables("Sections").Rows
                Dim dr As DataRow = ds.Tables("Classes").NewRow()
                dr("SlNo") = SerialNo
                dr("Sec") = SectionRecord("SEC")
                Dim IdNos As String = ""
                GrandTotal = 0
                FoundRecords = ds.Tables("Students").Select("sec='" & SectionRecord("SEC") & "'")
                For Each dr1 As DataRow In FoundRecords
                    IdNos = IdNos & dr1("admin_no") & ","
                Next
                If IdNos.Length > 0 Then
                    SelectMarks = 0
                    TotalMaxMarks = 0
                    IdNos = IdNos.Substring(0, IdNos.Length - 1)
                    For Each SubjectRecord As DataRow In ds.Tables("Subjects").Rows
                        If IdNos.Length > 0 Then
                            FoundRecords = dt.Select("subjectId=" & SubjectRecord("ID") & " and idno in (" & IdNos & ")")
                            If FoundRecords.Length > 0 Then
                                SubjectTotal = 0
                                NoofStudents = 0
                                For Each StudentResult As DataRow In FoundRecords
                                    ' Only rows with attendance "P" in subjects flagged IncInPer
                                    ' 'Y' count, each as a percentage of ExamMarks. With ExamMarks
                                    ' 50, present students scoring 40 and 30 give 80 and 60, an
                                    ' average of 70.00.
                                    If StudentResult("attn") = "P" Then
                                        If SubjectRecord("IncInPer") = "Y" Then
                                            SelectMarks = SelectMarks + StudentResult("marks")
                                            TotalMaxMarks = TotalMaxMarks + ExamMarks
                                            Marks = (Convert.ToDouble(StudentResult("marks")) / ExamMarks) * 100
                                            SubjectTotal = SubjectTotal + Marks
                                            NoofStudents = NoofStudents + 1
                                        End If
                                    End If
                                Next
                                ' FormatNumber rounds the average to two decimals, and that text
                                ' is stored back into the Double column.
                                dr("S_" + SubjectRecord("ID").ToString()) = SubjectTotal / NoofStudents
                                dr("S_" + SubjectRecord("ID").ToString()) = FormatNumber(dr("S_" + SubjectRecord("ID").ToString()), 2, , , TriState.False)
                                GrandTotal = GrandTotal + (SubjectTotal / NoofStudents)
                            End If
                        End If
                    Next
                End If
                ' The divisor is the full subject count, including subjects with no rows for this
                ' section, so averages of 70 and 80 in two of four subjects give a Total of 37.5.
                dr("Total") = GrandTotal / ds.Tables("Subjects").Rows.Count
                ' A Total of exactly 0, such as for a section with no counted marks, is shown as
                ' null rather than 0.
                If dr("Total") = 0 Then dr("Total") = DBNull.Value Else dr("Total") = FormatNumber(dr("Total"), 2, , , TriState.False)
                ds.Tables("Classes").Rows.Add(dr)
                SerialNo = SerialNo + 1
            Next
            Return ds
        End Using
    End Function
    ''' <summary>
    ''' Returns only the "Students" table: the roster with admin_no, admin_no1, StudentName and
    ''' RollNo for the class and section in the academic year.
    ''' </summary>
    Public Shared Function GetStudents(ByVal Medium As String, ByVal ClassId As String, ByVal Section As String, ByVal IncInPer As Boolean, ByVal SelSubjects As String, ByVal SelExams As String) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim ds As New DataSet
            Dim dt As New DataTable
            MyConnection.Open()
            Dim DA As OleDbDataAdapter

            DA = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, sc.RollNo from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class and sc.sec=@Section", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Section", Section)
            DA.Fill(ds, "Students")
            Return ds
        End Using
    End Function
    ''' <summary>
    ''' Produces one row per selected exam for a single section. Each subject cell is the average
    ''' percentage of present students in that subject, and Total is the sum of those averages
    ''' divided by the subject count. Each exam's own maximum comes from the maxmarks column of the
    ''' rows ExamNamesByClass returns, which also supply id and examName.
    ''' </summary>
    Public Shared Function ExamWiseAverage_Report(ByVal Medium As String, ByVal ClassId As String, ByVal Section As String, ByVal IncInPer As Boolean, ByVal SelSubjects As String, ByVal SelExams As String) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            SelSubjects = IdList(SelSubjects)
            SelExams = IdList(SelExams)
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim dtExams As DataTable
            Dim AdminNos As String
            Dim FoundRecords() As DataRow
            MyConnection.Open()
            Dim DA As OleDbDataAdapter

            DA = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, sc.RollNo from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class and sc.sec=@Section", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Section", Section)
            DA.Fill(ds, "Students")
            ' The order of the dtExams rows decides both the order of the output rows and their
            ' SlNo values.
            dtExams = ExamNamesClass.ExamNamesByClass(ClassId, Medium, SelExams)
            If Not IncInPer Then
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and IncInPer='Y' and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            Else
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            End If
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Medium", Medium)
            DA.Fill(ds, "Subjects")
            ' Marks for all the selected exams come back in one query and are split by examid in
            ' memory below.
            DA = New OleDbDataAdapter("Select idno, marks, attn, subjectId, examid from exam_trans where examid in (" & SelExams & ") and idno in (Select s.admin_no from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class and sc.sec=@Section)", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Section", Section)
            DA.Fill(dt)
            ds.Tables.Add("Classes")
            ds.Tables("Classes").Columns.Add("SlNo", GetType(String))
            ds.Tables("Classes").Columns.Add("ExamName", GetType(String))
            For Each SubjectRecord As DataRow In ds.Tables("Subjects").Rows
                ds.Tables("Classes").Columns.Add("S_" & SubjectRecord("ID").ToString(), GetType(Double))
                ds.Tables("Classes").Columns("S_" + SubjectRecord("ID").ToString()).Caption = SubjectRecord("SUBJECT")
            Next
            ds.Tables("Classes").Columns.Add("Total", GetType(Double))
            Dim Marks, ExamMarks, MaxMarks, SubjectTotal, GrandTotal As Double
            Dim NoofStudents, SerialNo As Integer

            SerialNo = 1
            AdminNos = ""
            For Each SectionRecord As DataRow In ds.Tables("Students").Rows
                AdminNos = AdminNos & SectionRecord("admin_no") & ","
            Next
            For Each ExamRecord As DataRow In dtExams.Rows
                Dim dr As DataRow = ds.Tables("Classes").NewRow()
                dr("SlNo") = SerialNo
                dr("ExamName") = ExamRecord("examName")
                GrandTotal = 0
                If AdminNos.Length > 0 Then
                    Marks = 0
                    ExamMarks = 0
                    ' AdminNos is built once before the loop. The EndsWith check means the
                    ' trailing comma is cut on the first exam only, and later exams reuse the
                    ' already trimmed list.
                    If AdminNos.EndsWith(",") Then AdminNos = AdminNos.Substring(0, AdminNos.Length - 1)
                    For Each SubjectRecord As DataRow In ds.Tables("Subjects").Rows
                        If AdminNos.Length > 0 Then
                            FoundRecords = dt.Select("examid=" & ExamRecord("id") & " and subjectId=" & SubjectRecord("ID") & " and idno in (" & AdminNos & ")")
                            If FoundRecords.Length > 0 Then
                                SubjectTotal = 0
                                NoofStudents = 0
                                For Each StudentResult As DataRow In FoundRecords
                                    If StudentResult("attn") = "P" Then
                                        If SubjectRecord("IncInPer") = "Y" Then
                                            Marks = Marks + (StudentResult("marks"))
                                            ExamMarks = ExamMarks + ExamRecord("maxmarks")
                                            ' MaxMarks here holds one student's percentage in one
                                            ' subject: 36 out of 40 gives 90.
                                            MaxMarks = (Convert.ToDouble(StudentResult("marks")) / ExamRecord("maxmarks")) * 100
                                            SubjectTotal = SubjectTotal + MaxMarks
                                            NoofStudents = NoofStudents + 1
                                        End If
                                    End If
                                Next
                                dr("S_" + SubjectRecord("ID").ToString()) = SubjectTotal / NoofStudents
                                dr("S_" + SubjectRecord("ID").ToString()) = FormatNumber(dr("S_" + SubjectRecord("ID").ToString()), 2, , , TriState.False)
                                GrandTotal = GrandTotal + (SubjectTotal / NoofStudents)
                            End If
                        End If
                    Next
                End If
                ' As in ClassSectionsAverage_Report, the sum of the subject averages is divided by
                ' every subject loaded, and a result of 0 becomes null.
                dr("Total") = GrandTotal / ds.Tables("Subjects").Rows.Count
                If dr("Total") = 0 Then dr("Total") = DBNull.Value Else dr("Total") = FormatNumber(dr("Total"), 2, , , TriState.False)
                ds.Tables("Classes").Rows.Add(dr)
                SerialNo = SerialNo + 1
            Next

            Return ds
        End Using
    End Function
    ''' <summary>
    ''' Follows one student across several exams. Each exam gets a row with the mark, "A" or "NA"
    ''' per subject, plus Total and Per. Grade and both ranks are taken from a Rankng_Report run for
    ''' that exam, by picking out this student's row.
    ''' </summary>
    Public Shared Function ExamWiseStudentAverage_Report(ByVal Medium As String, ByVal ClassId As String, ByVal Section As String, ByVal AdminNo As Integer, ByVal IncInPer As Boolean, ByVal SelSubjects As String, ByVal SelExams As String) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            SelSubjects = IdList(SelSubjects)
            SelExams = IdList(SelExams)
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim dtExams As DataTable
            MyConnection.Open()
            Dim DA As OleDbDataAdapter

            dtExams = ExamNamesClass.ExamNamesByClass(ClassId, Medium, SelExams)
            If Not IncInPer Then
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer, passMarks from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and IncInPer='Y' and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            Else
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer, passMarks from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            End If
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Medium", Medium)
            DA.Fill(ds, "Subjects")
            DA = New OleDbDataAdapter("Select marks, attn, subjectId, examid from exam_trans where idno =" & AdminNo & " and examid in (" & SelExams & ")", MyConnection)
            DA.Fill(dt)
            ds.Tables.Add("Classes")
            ds.Tables("Classes").Columns.Add("SlNo", GetType(String))
            ds.Tables("Classes").Columns.Add("ExamName", GetType(String))
            For Each SubjectRecord As DataRow In ds.Tables("Subjects").Rows
                ds.Tables("Classes").Columns.Add("S_" & SubjectRecord("ID").ToString(), GetType(String))
                ds.Tables("Classes").Columns("S_" + SubjectRecord("ID").ToString()).Caption = SubjectRecord("SUBJECT")
            Next
            ds.Tables("Classes").Columns.Add("Total", GetType(Double))
            ds.Tables("Classes").Columns.Add("Per", GetType(Double))
            ds.Tables("Classes").Columns.Add("Grade", GetType(String))
            ds.Tables("Classes").Columns.Add("SecRank", GetType(String))
            ds.Tables("Classes").Columns.Add("ClsRank", GetType(String))
            Dim MaxMarksObtained, GrandTotal, OverallTotal As Double
            Dim SerialNo As Integer
            Dim FoundRecords() As DataRow
            SerialNo = 1
            Dim PresentFlag As Boolean = False

            For Each ExamRecord As DataRow In dtExams.Rows
                Dim dr As DataRow = ds.Tables("Classes").NewRow()
                dr("SlNo") = SerialNo
                dr("ExamName") = ExamRecord("examName")
                GrandTotal = 0
                OverallTotal = 0
                PresentFlag = False
                Dim thoseWhoseFailedInaSubject As Boolean = False
                For Each SubjectRecord As DataRow In ds.Tables("Subjects").Rows
                    ' dt already holds only this student's rows, so filtering by exam and subject
                    ' finds at most the single relevant mark.
                    FoundRecords = dt.Select("examid=" & ExamRecord("id") & " and subjectId=" & SubjectRecord("ID") & "")
                    If FoundRecords.Length > 0 Then
                        ' Every present subject in Subjects adds to GrandTotal and OverallTotal
                        ' here; IncInPer only decides which subjects were loaded. A mark below
                        ' passMarks, measured as a percentage of the exam maximum, fails the exam.
                        If FoundRecords(0)("attn") = "P" Then
                            dr("S_" + SubjectRecord("ID").ToString()) = FoundRecords(0)("marks")
                            GrandTotal = GrandTotal + (FoundRecords(0)("marks"))
                            MaxMarksObtained = (Convert.ToDouble(FoundRecords(0)("marks")) / ExamRecord("maxmarks")) * 100
                            OverallTotal = OverallTotal + (ExamRecord("maxmarks"))
                            If MaxMarksObtained < SubjectRecord("passMarks") Then
                                thoseWhoseFailedInaSubject = True
                            End If
                        Else
                            dr("S_" + SubjectRecord("ID").ToString()) = "A"
                            thoseWhoseFailedInaSubject = True
                        End If
                    Else
                        ' A missing row shows "NA" and sets PresentFlag, which stops "Fail" being
                        ' written, so that exam shows no grade. A row whose attendance is not "P"
                        ' shows "A" and leads to "Fail".
                        dr("S_" + SubjectRecord("ID").ToString()) = "NA"
                        thoseWhoseFailedInaSubject = True
                        PresentFlag = True
                    End If
                Next
                If Not thoseWhoseFailedInaSubject Then
                    ' Marks of 40 and 45 with an exam maximum of 50 give 85 out of 100, so Per is
                    ' 85, rounded to one decimal.
                    Dim Per As Double = (GrandTotal / OverallTotal) * 100
                    Per = FormatNumber(Per, 1, , , TriState.False)
                    dr("Total") = GrandTotal
                    dr("Per") = Per
                    ' Section is wrapped in quotes because Rankng_Report expects a quoted list.
                    ' SelSubjects has already been normalized, and IdList returns such a list
                    ' unchanged. A full class ranking runs for every exam the student passed. If
                    ' the student is not among the returned rows, Grade and both ranks stay null.
                    Dim ds1 As DataSet = Rankng_Report(Medium, ClassId, "'" & Section & "'", ExamRecord("id"), "SecRank", IncInPer, SelSubjects)
                    Dim drFound() As DataRow = ds1.Tables("Students").Select("admin_no=" & AdminNo & "")
                    If drFound.Length > 0 Then
                        dr("Grade") = drFound(0)("Grade")
                        dr("SecRank") = drFound(0)("SecRank")
                        dr("ClsRank") = drFound(0)("ClsRank")
                    End If
                Else
                    If Not PresentFlag Then dr("Grade") = "Fail"
                End If
                ds.Tables("Classes").Rows.Add(dr)
                SerialNo = SerialNo + 1
            Next
            Return ds
        End Using
    End Function
    ''' <summary>
    ''' Counts, for each selected section, how many students got each grade in one exam. It adds a
    ''' "Classes" table with SlNo, Sec, one G_&lt;grade id&gt; column per band captioned with the
    ''' grade name, and a Total of those counts.
    ''' </summary>
    Public Shared Function ClassSectionsGrades_Report(ByVal Medium As String, ByVal ClassId As String, ByVal ExamId As Integer, ByVal IncInPer As Boolean, ByVal SelSubjects As String, ByVal SelSections As String) As DataSet
        Using myConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim ReturnValue As Object
            Dim Sections As String = String.Empty
            Dim DA As OleDbDataAdapter
            Dim dt As New DataTable
            Dim ds As New DataSet
            myConnection.Open()
            DA = New OleDbDataAdapter(String.Empty, myConnection)
            DA.SelectCommand.CommandText = "select SEC from SEC Where SEC in (" & AddListParameters(DA.SelectCommand, SelSections) & ")"
            DA.Fill(ds, "Sections")
            ' The sections found are built into a quoted list such as 'A','B', the form
            ' Rankng_Report expects for its Section argument.
            For Each dr As DataRow In ds.Tables("Sections").Rows
                Sections = Sections & "'" & dr("SEC") & "',"
            Next
            If Sections.Length > 0 Then Sections = Sections + Sections.Substring(0, Sections.Length - 1)
            DA = New OleDbDataAdapter("Select id, PerFrom, PerTo, gra from Grades Where examId=" & ExamId & "", myConnection)
            DA.Fill(ds, "MarksGrade")

            Dim columnWiseTotal As Double
            Dim dr1 As DataRow
            ds.Tables.Add("Classes")
            ds.Tables("Classes").Columns.Add("SlNo", GetType(String))
            ds.Tables("Classes").Columns.Add("Sec", GetType(String))
            For Each dr2 As DataRow In ds.Tables("MarksGrade").Rows()
                ds.Tables("Classes").Columns.Add("G_" & dr2("id").ToString(), GetType(Integer))
                ds.Tables("Classes").Columns("G_" + dr2("id").ToString()).Caption = dr2("gra")
            Next
            ds.Tables("Classes").Columns.Add("Total", GetType(Integer))
            Dim dsSorted As DataSet
            ' A single Rankng_Report call covers all the selected sections, and its Students table
            ' keeps only students of those sections.
            dsSorted = Rankng_Report(Medium, ClassId, Sections, ExamId, "SecRank", IncInPer, SelSubjects)
            Dim sr As Integer = 1
            For Each SectionRecord As DataRow In ds.Tables("Sections").Rows
                dr1 = ds.Tables("Classes").NewRow()
                dr1("SlNo") = sr
                dr1("Sec") = SectionRecord("SEC")
                columnWiseTotal = 0
                For Each gRecord As DataRow In ds.Tables("MarksGrade").Rows
                    ' Count(Grade) counts the rows of this section with this grade, and a DBNull
                    ' result is stored as 0. Total adds up only the grade columns, so students
                    ' graded "Fail" or left without a grade appear in no column.
                    ReturnValue = dsSorted.Tables("Students").Compute("Count(Grade)", "sec='" & SectionRecord("SEC") & "' and Grade='" & gRecord("gra") & "'")
                    If IsDBNull(ReturnValue) Then
                        dr1("G_" + gRecord("id").ToString()) = 0
                    Else
                        dr1("G_" + gRecord("id").ToString()) = ReturnValue
                        columnWiseTotal = columnWiseTotal + ReturnValue
                    End If
                Next
                dr1("Total") = columnWiseTotal
                ds.Tables("Classes").Rows.Add(dr1)
                sr = sr + 1
            Next
            Return ds
        End Using
    End Function

    ''' <summary>
    ''' Writes one plain-text progress card per row of the Students table to Report.txt in the
    ''' application folder, then sends the file to PrintComLaser or PrintCom depending on
    ''' LaserPrint. StudentsData must have the layout Rankng_Report returns: StudentName, sec,
    ''' S_&lt;ID&gt;, Total, Per, Grade and Rank on Students, and SUBJECT and ID on Subjects. VB
    ''' file number 1 must not already be open.
    ''' </summary>
    Public Shared Sub StudentProgress_Report(ByVal Medium As String, ByVal ClassId As String, ByVal ExamName As String, ByVal StudentsData As DataSet, ByVal MaxMarks As Double)
        FileOpen(1, Application.StartupPath + "\Report.txt", OpenMode.Output)
        ' Finally closes file number 1 even if a row throws. The print call after End Try is
        ' reached only when every card was written.
        Try
            For Each dr As DataRow In StudentsData.Tables("Students").Rows
                PrintLine(1, SPC(1), SchoolInfo.SchoolName)
                PrintLine(1, SPC(1), "Progress Card")
                PrintLine(1)
                PrintLine(1)
                Print(1, SPC(1), "Name: ")
                ' SPC(39 - Len(name)) pads the name to 39 columns, so a 15-character name is
                ' followed by 24 spaces.
                PrintLine(1, SPC(1), CStr(dr("StudentName")), SPC(39 - Len(CStr(dr("StudentName")))))
                Print(1, SPC(1), "Class: ")
                Print(1, SPC(1), ClassId)
                Print(1, SPC(1), "-")
                PrintLine(1, SPC(1), CStr(dr("sec")))
                Print(1, SPC(1), "Exam: ")
                PrintLine(1, SPC(1), ExamName, SPC(19 - Len(ExamName)))
                PrintLine(1, SPC(1), StrDup(48, "-"))
                Print(1, SPC(1), "SUBJECT                      ")
                Print(1, SPC(1), "MAX.MARKS")
                PrintLine(1, SPC(1), "   MARKS")
                PrintLine(1, SPC(1), StrDup(48, "-"))
                For Each sr As DataRow In StudentsData.Tables("Subjects").Rows
                    ' Each subject line is a name left-aligned in 31 columns, the exam maximum in
                    ' 9, and the mark right-aligned in 7: "45" is preceded by 5 spaces. The same
                    ' MaxMarks is printed for every subject.
                    Print(1, SPC(1), CStr(sr("SUBJECT")), SPC(31 - Len(CStr(sr("SUBJECT")))))
                    Print(1, CStr(MaxMarks), SPC(9 - Len(CStr(MaxMarks))))
                    PrintLine(1, SPC(7 - Len(CStr(dr("S_" & sr("ID"))))), CStr(dr("S_" & sr("ID"))))
                Next
                PrintLine(1, SPC(1), StrDup(48, "-"))
                If Not IsDBNull(dr("Total")) Then
                    Print(1, SPC(1), "Total:", SPC(41 - Len(CStr(dr("Total")))), CStr(dr("Total")))
                Else
                    Print(1, SPC(1), "Total:")

                End If
                PrintLine(1)
                PrintLine(1, SPC(1), StrDup(48, "-"))
                PrintLine(1)
                Print(1, SPC(1), "Percentage: ")
                If Not IsDBNull(dr("Per")) Then
                    ' A null Per prints 11 spaces, the same width as a formatted value, so
                    ' "Grade:" starts in the same column on every card.
                    Print(1, FormatNumber(dr("Per"), 2), SPC(11 - Len(FormatNumber(dr("Per"), 2))))
                Else
                    Print(1, SPC(11))
                End If
                If Not IsDBNull(dr("Grade")) Then
                    Print(1, "Grade: ")
                    Print(1, CStr(dr("Grade")))
                Else
                    Print(1, "Grade: ")

                End If
                Print(1, SPC(7), "Rank: ")
                ' Rank is the expression column Rankng_Report defines over ClsRank.
                If Not IsDBNull(dr("Rank")) Then
                    PrintLine(1, CStr(dr("Rank")), SPC(5 - Len(CStr(dr("Rank")))))
                Else
                    PrintLine(1)
                End If
                PrintLine(1)
                PrintLine(1)
                PrintLine(1)
                PrintLine(1, SPC(1), "PRINCIPAL SIGNATURE")
                PrintLine(1)
                PrintLine(1)
                ' Chr(12) is a form feed, so each student's card starts on a new printed page.
                PrintLine(1, Chr(12))
            Next
        Finally
            FileClose(1)
        End Try
        If LaserPrint Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("Report.txt")
        End If
    End Sub
    ''' <summary>
    ''' Tracks one subject across several exams for the students of the selected sections. Each
    ''' student gets a row with one column per exam, named by the exam Id and captioned with its
    ''' examName, holding the mark or "A", followed by Average.
    ''' </summary>
    Public Shared Function SubjectPerformance_Report(ByVal Medium As String, ByVal ClassId As String, ByVal Section As String, ByVal ExamIds As String, ByVal SubjectId As Integer, ByVal Order As String) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim Fld As String
            Dim ds As New DataSet
            Dim dt As New DataTable
            Order = OrderByList(Order)
            ExamIds = IdList(ExamIds)
            Fld = Order
            Dim TotalColumns As Integer = 0
            ' Rank and StudentName are not columns this ORDER BY can use, so s.admin_no1 stands
            ' in. Any other validated value reaches the SQL as given and must name a column of the
            ' joined tables.
            If Order = "Rank" Then
                Order = "s.admin_no1"
            ElseIf Order = "StudentName" Then
                Order = "s.admin_no1"
            End If
            Dim DA As OleDbDataAdapter
            MyConnection.Open()
            ' The command is created with empty text so that @AcademicYear and @Class can be added
            ' before AddListParameters appends the @List parameters. Positional binding needs
            ' exactly this order, because those two placeholders come before the IN list.
            DA = New OleDbDataAdapter(String.Empty, MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.CommandText = "Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, sc.RollNo, sc.sec, s.Email, sc.yea from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class and sc.sec in (" & AddListParameters(DA.SelectCommand, Section) & ") order by " & Order & ""
            DA.Fill(ds, "Students")
            Dim col As DataColumn
            Dim dtExams As DataTable
            dtExams = ExamNamesClass.ExamNamesByClass(ClassId, Medium, ExamIds)
            DA = New OleDbDataAdapter("Select idno, marks, attn, subjectId, examId from exam_trans where examid in (" & ExamIds & ") and subjectId=" & SubjectId & " and idno in (Select s.admin_no from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class)", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(dt)
            ds.Tables.Add("StudentsMarks")
            ds.Tables("StudentsMarks").Columns.Add("AdminNo", GetType(Integer))
            ds.Tables("StudentsMarks").Columns.Add("AdminNo1", GetType(String))
            ds.Tables("StudentsMarks").Columns.Add("StudentName", GetType(String))
            ds.Tables("StudentsMarks").Columns.Add("RollNo", GetType(Integer))
            ds.Tables("StudentsMarks").Columns.Add("Sec", GetType(String))
            For Each dr As DataRow In dtExams.Rows
                ' Exam columns are named by the exam Id as text, for example "12", and the lookups
                ' below address them by the same string.
                col = ds.Tables("StudentsMarks").Columns.Add(CStr(dr("Id")), GetType(String))
                col.Caption = dr("examName")
            Next
            ds.Tables("StudentsMarks").Columns.Add("Average", GetType(Double))
            Dim sdr As DataRow
            Dim average As Double
            Dim Marks, MaxMarks As Double
            Dim FoundRecords() As DataRow
            For Each dr As DataRow In ds.Tables("Students").Rows
                sdr = ds.Tables("StudentsMarks").NewRow
                sdr("AdminNo") = dr("admin_no")
                sdr("AdminNo1") = dr("admin_no1")
                sdr("StudentName") = dr("StudentName")
                sdr("RollNo") = dr("RollNo")
                sdr("Sec") = dr("sec")
                Marks = 0
                MaxMarks = 0
                For Each ExamData As DataRow In dtExams.Rows
                    FoundRecords = dt.Select("examId=" & ExamData("Id") & " and idno=" & dr("admin_no") & "")
                    If FoundRecords.Length > 0 Then
                        If FoundRecords(0)("attn") = "A" Then
                            sdr(ExamData("Id").ToString()) = "A"
                        Else
                            sdr(ExamData("Id").ToString()) = FoundRecords(0)("marks")
                            Marks = Marks + FoundRecords(0)("marks")
                            MaxMarks = MaxMarks + ExamData("maxmarks")
                        End If
                    Else
                        sdr(ExamData("Id").ToString()) = "A"
                    End If
                Next
                ' Average is the sum of present marks divided by the number of exams, absences
                ' included, using raw marks rather than percentages: 40, "A" and 50 over 3 exams
                ' give 30.
                average = Marks / dtExams.Rows.Count
                sdr("Average") = average
                ds.Tables("StudentsMarks").Rows.Add(sdr)
            Next
            Return ds
        End Using
    End Function

    ''' <summary>
    ''' Builds a StudentsMarks table with one row per student per exam: a text mark per subject,
    ''' Total, Per, an exam-specific Grade, SecRank and ClsRank. Rows are then limited to the
    ''' sections in Section, printed when Printing is set, and finally stripped of repeated student
    ''' details so each student's identity appears once.
    ''' </summary>
    Public Shared Function ExamWiseAllStudentsAverage_Report(ByVal Medium As String, ByVal ClassId As String, ByVal Section As String, ByVal ExamIds As String, ByVal Order As String, ByVal IncInPer As Boolean, ByVal SelSubjects As String, ByVal Printing As Boolean, ByVal PrintType As ReportType) As DataSet
        Using MyConnection As OleDbConnection = ConnectionClass.GetConnection
            Dim Fld As String
            Dim ds As New DataSet
            Dim dtCards As New DataTable
            Dim dt As DataTable
            Order = OrderByList(Order)
            ExamIds = IdList(ExamIds)
            SelSubjects = IdList(SelSubjects)
            Fld = Order
            Dim MarksPerSection As Integer = 0
            Dim HT As New SortedList
            ' Only Rank and StudentName are swapped for s.admin_no1; any other validated value,
            ' SecRank included, goes into the ORDER BY as given.
            If Order = "Rank" Then
                Order = "s.admin_no1"
            ElseIf Order = "StudentName" Then
                Order = "s.admin_no1"
            End If
            Dim DA As OleDbDataAdapter
            MyConnection.Open()
            DA = New OleDbDataAdapter("Select s.admin_no, s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, sc.RollNo, sc.sec, s.Email, sc.yea from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class order by " & Order & "", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(ds, "Students")
            If Not IncInPer Then
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer, ShortName, passMarks from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and IncInPer='Y' and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            Else
                DA = New OleDbDataAdapter("Select ID, SUBJECT, MaxMarks, IncInPer, ShortName, passMarks from SUBJECT Where acyear=@AcademicYear and YR=@Class and MEDIUM=@Medium and ID in (" & SelSubjects & ") order by orderNo", MyConnection)
            End If
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.SelectCommand.Parameters.AddWithValue("@Medium", Medium)
            DA.Fill(ds, "Subjects")

            dt = ExamNamesClass.ExamNamesByClass(ClassId, Medium, ExamIds)

            ' The grade bands of every exam are loaded once and matched to each exam by the examId
            ' column at the grade lookup.
            DA = New OleDbDataAdapter("Select PerFrom, PerTo, gra, examId from Grades", MyConnection)
            DA.Fill(ds, "MarksGrade")

            DA = New OleDbDataAdapter("Select idno, marks, attn, subjectId, examId from exam_trans where examid in (" & ExamIds & ") and idno in (Select s.admin_no from (Adm_CurrentStudent s INNER JOIN Adm_StudentClasses sc ON s.admin_no1=sc.admin_no1) Where sc.academicyear=@AcademicYear and sc.yea=@Class)", MyConnection)
            DA.SelectCommand.Parameters.AddWithValue("@AcademicYear", acadamicyear)
            DA.SelectCommand.Parameters.AddWithValue("@Class", ClassId)
            DA.Fill(dtCards)
            ds.Tables.Add("StudentsMarks")
            ds.Tables("StudentsMarks").Columns.Add("SlNo", GetType(Integer))
            ds.Tables("StudentsMarks").Columns.Add("AdminNo", GetType(Integer))
            ds.Tables("StudentsMarks").Columns.Add("AdminNo1", GetType(String))
            ds.Tables("StudentsMarks").Columns.Add("StudentName", GetType(String))
            ds.Tables("StudentsMarks").Columns.Add("RollNo", GetType(Integer))
            ds.Tables("StudentsMarks").Columns.Add("Sec", GetType(String))
            ds.Tables("StudentsMarks").Columns.Add("ExamId", GetType(Integer))
            ds.Tables("StudentsMarks").Columns.Add("ExamName", GetType(String))
            For Each dr As DataRow In ds.Tables("Subjects").Rows
                ds.Tables("StudentsMarks").Columns.Add("S_" & dr("ID").ToString(), GetType(String))
                ds.Tables("StudentsMarks").Columns("S_" + dr("ID").ToString()).Caption = dr("ShortName")
            Next
            ds.Tables("StudentsMarks").Columns.Add("Total", GetType(Double))
            ds.Tables("StudentsMarks").Columns.Add("Per", GetType(Double))
            ds.Tables("StudentsMarks").Columns.Add("Grade", GetType(String))
            ds.Tables("StudentsMarks").Columns.Add("SecRank", GetType(String))
            ds.Tables("StudentsMarks").Columns.Add("ClsRank", GetType(String))
            Dim dr1 As DataRow
            Dim MaxMarks, GrandMarks, GrandMaxMarks, Per As Double
            Dim FoundRecords() As DataRow
            Dim NoOfAbsentStudents As Integer = 0
            Dim SerialNo As Integer = 1
            Dim eachHasAbsents, HasAbsents As Boolean
            For Each SectionRecord As DataRow In ds.Tables("Students").Rows
                If Not HT.ContainsKey(SectionRecord("Sec").ToString) Then
                    HT.Add(SectionRecord("Sec").ToString, SectionRecord("Sec").ToString)
                End If
                ' Rows are built student by student, with exams in dt order inside each student,
                ' so SlNo numbers a student's exams consecutively. Sorting by SlNo later restores
                ' that order.
                For Each ExamRecord As DataRow In dt.Rows
                    GrandMarks = 0
                    Per = 0
                    GrandMaxMarks = 0
                    eachHasAbsents = False
                    HasAbsents = False
                    dr1 = ds.Tables("StudentsMarks").NewRow
                    dr1("SlNo") = SerialNo
                    dr1("AdminNo") = SectionRecord("admin_no")
                    dr1("AdminNo1") = SectionRecord("admin_no1")
                    dr1("StudentName") = SectionRecord("StudentName")
                    dr1("RollNo") = SectionRecord("RollNo")
                    dr1("Sec") = SectionRecord("sec")
                    dr1("ExamId") = ExamRecord("Id")
                    dr1("ExamName") = ExamRecord("examName")
                    For Each Subjectdr As DataRow In ds.Tables("Subjects").Rows
                        FoundRecords = dtCards.Select("examId=" & ExamRecord("Id") & " and idno=" & SectionRecord("admin_no") & " and subjectId=" & Subjectdr("ID") & "")
                        If FoundRecords.Length > 0 Then
                            If FoundRecords(0)("attn") = "A" Then
                                dr1("S_" + Subjectdr("ID").ToString()) = "A"
                                HasAbsents = True
                                If Not eachHasAbsents Then
                                    NoOfAbsentStudents = NoOfAbsentStudents + 1
                                    eachHasAbsents = True
                                End If
                            Else
                                dr1("S_" + Subjectdr("ID").ToString()) = FoundRecords(0)("marks")
                                If Subjectdr("IncInPer") = "Y" Then
                                    ' A present subject with a null mark adds nothing to the
                                    ' totals and does not fail the student.
                                    If IsDBNull(FoundRecords(0)("marks")) Then
                                        'do nothing
                                    Else
                                        GrandMarks = GrandMarks + FoundRecords(0)("marks")
                                        ' MaxMarks here holds the mark as a percentage of this
                                        ' exam's maximum, for comparison with passMarks.
                                        MaxMarks = (Convert.ToDouble(FoundRecords(0)("marks")) / ExamRecord("maxmarks")) * 100
                                        GrandMaxMarks = GrandMaxMarks + ExamRecord("maxmarks")
                                        If MaxMarks < Subjectdr("passMarks") Then
                                            HasAbsents = True
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            HasAbsents = True
                            dr1("S_" + Subjectdr("ID").ToString()) = "A"
                            If Not eachHasAbsents Then
                                NoOfAbsentStudents = NoOfAbsentStudents + 1
                                eachHasAbsents = True
                            End If
                        End If
                    Next
                    If Not HasAbsents Then
                        Per = (GrandMarks / GrandMaxMarks) * 100
                        Per = FormatNumber(Per, 1, , , TriState.False)
                        dr1("Total") = GrandMarks
                        dr1("Per") = Per
                        For Each dr2 As DataRow In ds.Tables("MarksGrade").Rows
                            ' A band must contain Per and belong to this exam. The columns are
                            ' read by position: 0 is PerFrom, 1 PerTo, 2 gra and 3 examId.
                            If Per >= dr2(0) And Per <= dr2(1) And Convert.ToInt32(dr2(3)) = Convert.ToInt32(ExamRecord("Id")) Then
                                dr1("Grade") = dr2(2)
                                Exit For
                            End If
                        Next
                    Else
                        dr1("Grade") = "Fail"
                    End If
                    ds.Tables("StudentsMarks").Rows.Add(dr1)
                    SerialNo = SerialNo + 1
                Next
            Next
            ' This holds the number of exams, which is also how many rows each student has, and it
            ' is passed to GenerateProgressCards.
            MarksPerSection = dt.Rows.Count
            Dim LastTotal As Double
            Dim index As Integer
            Dim FoundRows() As DataRow
            ' For each exam, class ranks and then section ranks are assigned with the dense rule
            ' used in Rankng_Report, covering every section before the filter below.
            For Each ExamRecord As DataRow In dt.Rows
                index = 0
                LastTotal = 0
                FoundRows = ds.Tables("StudentsMarks").Select("ExamId=" & ExamRecord("id") & "", "Total desc")
                For Each dr As DataRow In FoundRows
                    If dr("Grade").ToString <> "Fail" Then
                        If LastTotal <> dr("Total") Then index = index + 1
                        dr("ClsRank") = index
                        LastTotal = Val(dr("Total"))
                    End If
                Next
                Dim MyEnum As IDictionaryEnumerator = HT.GetEnumerator
                While MyEnum.MoveNext
                    Dim Sec As DictionaryEntry = MyEnum.Current
                    index = 0
                    LastTotal = 0
                    FoundRows = ds.Tables("StudentsMarks").Select("ExamId=" & ExamRecord("id") & " and Sec='" & Sec.Key.ToString & "'", "Total desc")
                    For Each dr As DataRow In FoundRows
                        If dr("Grade").ToString <> "Fail" Then
                            If LastTotal <> dr("Total") Then index = index + 1
                            dr("SecRank") = index
                            LastTotal = Val(dr("Total"))
                        End If
                    Next
                End While
            Next
            ' Rows of sections outside the list are deleted after ranking, as in Rankng_Report, so
            ' the ranks still reflect the whole class.
            Dim foundRows1() As DataRow = ds.Tables("StudentsMarks").Select("Sec not in (" + Section + ")")
            For Each DRow As DataRow In foundRows1
                DRow.Delete()
            Next
            ds.Tables("StudentsMarks").AcceptChanges()
            If Printing Then
                If LaserPrint Then
                    IntimationSlips_PDFClass.GenerateProgressCards(ds, PrintType, MarksPerSection)
                Else

                    ' strTitle is the width of the dash rules: 15 for the exam-name column, 6 per
                    ' subject (a 4-wide cell plus 2 spaces), then extra columns that depend on
                    ' PrintType. With ReportType.All and 5 subjects the width is 15 + 30 + 38 =
                    ' 83, where 38 covers Total 7, Per 8, Grade 7, SecRank 9 and ClsRank 7.
                    Dim strTitle As Integer = 15
                    strTitle = strTitle + (ds.Tables("Subjects").Rows.Count * 6)
                    If PrintType = ReportType.All Then
                        strTitle = strTitle + 38
                    ElseIf PrintType = ReportType.Both Then
                        strTitle = strTitle + 15
                    ElseIf PrintType = ReportType.Grade Then
                        strTitle = strTitle + 22
                    ElseIf PrintType = ReportType.Rank Then
                        strTitle = strTitle + 32
                    End If
                    ' Cards are written one after another into Report.txt under file number 1.
                    ' Unlike StudentProgress_Report, no form feed separates them, only blank
                    ' lines.
                    FileOpen(1, Application.StartupPath + "\Report.txt", OpenMode.Output)
                    For Each dr As DataRow In ds.Tables("Students").Rows
                        ' Students still lists every section, but students of removed sections
                        ' have no StudentsMarks rows left, so the length check skips them.
                        FoundRows = ds.Tables("StudentsMarks").Select("AdminNo=" & dr("admin_no") & "", "SlNo")
                        If FoundRows.Length > 0 Then
                            PrintLine(1, SchoolInfo.SchoolName + ", " + SchoolInfo.City)
                            PrintLine(1, "Progress Report")
                            PrintLine(1)
                            PrintLine(1)
                            Print(1, "Admin No: ")
                            Print(1, CStr(dr("admin_no1")))
                            Print(1, "     Name: ")
                            PrintLine(1, CStr(dr("StudentName")), SPC(39 - Len(CStr(dr("StudentName")))))
                            Print(1, "Class: ")
                            Print(1, ClassId)
                            Print(1, "-")
                            PrintLine(1, CStr(dr("sec")))
                            PrintLine(1, StrDup(strTitle, "-"))
                            Print(1, "Exam Name", SPC(15 - Len("Exam Name")))
                            For Each Subjectdr As DataRow In ds.Tables("Subjects").Rows
                                Print(1, SPC(4 - Len(CStr(Subjectdr("ShortName")))), CStr(Subjectdr("ShortName")))
                                Print(1, SPC(2))
                            Next
                            Print(1, "Total  ")
                            Print(1, "Per(%)  ")
                            If PrintType = ReportType.All Then
                                Print(1, "Grade  ")
                                Print(1, "SecRank  ")
                                PrintLine(1, "ClsRank")

                            ElseIf PrintType = ReportType.Both Then
                                PrintLine(1)
                            ElseIf PrintType = ReportType.Grade Then
                                Print(1, "SecRank  ")
                                PrintLine(1, "ClsRank")

                            ElseIf PrintType = ReportType.Rank Then
                                PrintLine(1, "Grade  ")

                            End If
                            PrintLine(1, StrDup(strTitle, "-"))
                            For Each data As DataRow In FoundRows
                                Print(1, data("ExamName"), SPC(15 - Len(CStr(data("ExamName")))))
                                For Each Subjectdr As DataRow In ds.Tables("Subjects").Rows
                                    ' Each subject cell is right-aligned in 4 columns and followed
                                    ' by 2 spaces, so "A" prints as three spaces and the letter.
                                    Print(1, SPC(4 - Len(CStr(data("S_" + Subjectdr("ID").ToString())))), CStr(data("S_" + Subjectdr("ID").ToString())))
                                    Print(1, SPC(2))
                                Next
                                If IsDBNull(data("Total")) Then
                                    Print(1, SPC(7))
                                Else
                                    Print(1, SPC(5 - Len(CStr(data("Total")))), CStr(data("Total")))
                                    Print(1, SPC(2))
                                End If
                                If IsDBNull(data("Per")) Then
                                    Print(1, SPC(8))
                                Else
                                    Print(1, SPC(6 - Len(CStr(data("Per")))), CStr(data("Per")))
                                    Print(1, SPC(2))
                                End If
                                If PrintType = ReportType.All Then
                                    If IsDBNull(data("Grade")) Then
                                        Print(1, SPC(7))
                                    Else
                                        Print(1, CStr(data("Grade")), SPC(5 - Len(CStr(data("Grade")))))
                                        Print(1, SPC(2))
                                    End If
                                    If IsDBNull(data("SecRank")) Then
                                        Print(1, SPC(9))
                                    Else
                                        Print(1, CStr(data("SecRank")), SPC(9 - Len(CStr(data("SecRank")))))
                                    End If
                                    If IsDBNull(data("ClsRank")) Then
                                        PrintLine(1)
                                    Else
                                        PrintLine(1, CStr(data("ClsRank")), SPC(7 - Len(CStr(data("ClsRank")))))
                                    End If
                                ElseIf PrintType = ReportType.Both Then
                                    PrintLine(1)

                                ElseIf PrintType = ReportType.Grade Then
                                    If IsDBNull(data("SecRank")) Then
                                        Print(1, SPC(9))
                                    Else
                                        Print(1, CStr(data("SecRank")), SPC(9 - Len(CStr(data("SecRank")))))
                                    End If
                                    If IsDBNull(data("ClsRank")) Then
                                        PrintLine(1)
                                    Else
                                        PrintLine(1, CStr(data("ClsRank")), SPC(7 - Len(CStr(data("ClsRank")))))
                                    End If
                                ElseIf PrintType = ReportType.Rank Then

                                    If IsDBNull(data("Grade")) Then
                                        PrintLine(1, SPC(7))
                                    Else
                                        PrintLine(1, CStr(data("Grade")), SPC(5 - Len(CStr(data("Grade")))))
                                        PrintLine(1, SPC(2))
                                    End If

                                End If
                            Next
                            PrintLine(1, StrDup(strTitle, "-"))
                            PrintLine(1)
                            PrintLine(1)
                            PrintLine(1)
                            PrintLine(1, "PRINCIPAL SIGNATURE")
                            PrintLine(1)
                            PrintLine(1)
                            PrintLine(1)
                        End If
                    Next
                    FileClose(1)
                    PrintCom("Report.txt")
                End If
            End If
            ' On each student's rows after the first, in SlNo order, AdminNo1, StudentName, RollNo
            ' and Sec are cleared so a grid shows the student's details once. AdminNo is kept
            ' because this comparison relies on it. This runs after printing, so the printers
            ' received complete rows.
            For Each dr As DataRow In ds.Tables("Students").Rows
                FoundRows = ds.Tables("StudentsMarks").Select("AdminNo=" & dr("admin_no") & "", "SlNo")
                Dim AdminNo As Integer = 0
                For Each data As DataRow In FoundRows
                    If AdminNo = data("AdminNo") Then
                        data("AdminNo1") = DBNull.Value
                        data("StudentName") = DBNull.Value
                        data("RollNo") = DBNull.Value
                        data("Sec") = DBNull.Value
                    End If
                    AdminNo = data("AdminNo")
                Next
            Next
            Return ds
        End Using
    End Function

    ''' <summary>
    ''' Normalizes a comma-separated list of integers for splicing into an IN clause. Each piece is
    ''' trimmed, parsed with the invariant culture and rewritten, so " 3, 07 ,12" becomes "3,7,12".
    ''' Only digits, minus signs and commas reach the SQL text. Null or empty input is returned
    ''' unchanged, and any piece that is not an integer throws ArgumentException, including the
    ''' empty piece in "1,,2" or a trailing comma.
    ''' </summary>
    Private Shared Function IdList(ByVal ids As String) As String
        If String.IsNullOrEmpty(ids) Then Return ids
        Dim values As New List(Of String)
        For Each part As String In ids.Split(","c)
            Dim value As Integer
            If Not Integer.TryParse(part.Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture, value) Then
                Throw New ArgumentException("Invalid identifier list.", "ids")
            End If
            values.Add(value.ToString(CultureInfo.InvariantCulture))
        Next
        Return String.Join(",", values)
    End Function

    ''' <summary>
    ''' Accepts one or more comma-separated column names, each optionally prefixed by a single table
    ''' qualifier and optionally followed by ASC or DESC, in any letter case. "sc.RollNo desc,
    ''' s.admin_no1" passes, while null, an empty string, or anything containing operators, quotes
    ''' or semicolons throws ArgumentException. The same string also serves as a DataTable sort once
    ''' its prefixes are removed.
    ''' </summary>
    Private Shared Function OrderByList(ByVal order As String) As String
        If order Is Nothing OrElse Not Regex.IsMatch(order, "^\s*[A-Za-z_]\w*(\.[A-Za-z_]\w*)?(\s+(ASC|DESC))?(\s*,\s*[A-Za-z_]\w*(\.[A-Za-z_]\w*)?(\s+(ASC|DESC))?)*\s*$", RegexOptions.IgnoreCase) Then
            Throw New ArgumentException("Invalid sort order.", "order")
        End If
        Return order
    End Function

    Private Shared Function AddListParameters(ByVal command As OleDbCommand, ByVal values As String) As String
        If String.IsNullOrEmpty(values) Then Return String.Empty
        Dim placeholders As New List(Of String)
        For Each part As String In values.Split(","c)
            Dim value As String = part.Trim()
            If value.Length >= 2 AndAlso value.StartsWith("'") AndAlso value.EndsWith("'") Then
                value = value.Substring(1, value.Length - 2).Replace("''", "'")
            End If
            Dim name As String = "@List" & placeholders.Count.ToString(CultureInfo.InvariantCulture)
            command.Parameters.AddWithValue(name, value)
            placeholders.Add(name)
        Next
        Return String.Join(",", placeholders)
    End Function
End Class
