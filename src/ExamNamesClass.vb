''' <summary>
''' Stores exam definitions in exam_name_master and their grade rows in Grades, linked by
''' Grades.examId. Insert and Modify write the master row with explicit commands, then save a Grades
''' DataTable's pending changes, such as a table from ExamGrades or ExamGrades_Blank, through a
''' command-built adapter. Delete refuses any exam that exam_trans still refers to; otherwise it
''' removes the exam's grades and master row together. Every method gets its connection from
''' ConnectionClass.GetConnection, and most lookups filter on the shared acadamicyear value.
''' </summary>
Public Class ExamNamesClass
    Public Shared Function Insert(ByVal InsertRecord As ExamNamesClass_Properties, ByVal Grades As DataTable) As Integer
        Using DBconnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Dim dbCommand As OleDb.OleDbCommand
            ' An exam counts as a duplicate when the same acyear, cls and examName already exist.
            ' Medium is not part of the check, so the same name in another medium is rejected too.
            dbCommand = New OleDb.OleDbCommand("Select id from exam_name_master Where acyear=@acyear and cls=@cls and examName=@examName", DBconnection)
            dbCommand.Parameters.AddWithValue("@acyear", InsertRecord.acyear)
            dbCommand.Parameters.AddWithValue("@cls", InsertRecord.cls)
            dbCommand.Parameters.AddWithValue("@examName", InsertRecord.examName)
            DBconnection.Open()
            ' ExecuteScalar returns Nothing when no row matches, and that is the only case that
            ' inserts; a match returns -1 below without writing anything.
            Dim val As Object = dbCommand.ExecuteScalar
            If val Is Nothing Then
                Dim max As Object
                ' The next id is the highest val(id) plus one, or 1 when the table is empty and
                ' max returns DBNull. For example, existing ids 1, 2 and 7 give 8.
                dbCommand = New OleDb.OleDbCommand("Select max(val(id)) from exam_name_master", DBconnection)
                max = dbCommand.ExecuteScalar
                If IsDBNull(max) Then
                    InsertRecord.id = 1
                Else
                    InsertRecord.id = Convert.ToInt32(max) + 1
                End If
                dbCommand = New OleDb.OleDbCommand("Insert into exam_name_master(id, acyear, cls, examName, medium, maxmarks, orderNo) values(@id, @acyear, @cls, @examName, @medium, @maxmarks, @orderNo)", DBconnection)
                dbCommand.Parameters.AddWithValue("@id", InsertRecord.id)
                dbCommand.Parameters.AddWithValue("@acyear", InsertRecord.acyear)
                dbCommand.Parameters.AddWithValue("@cls", InsertRecord.cls)
                dbCommand.Parameters.AddWithValue("@examName", InsertRecord.examName)
                dbCommand.Parameters.AddWithValue("@medium", InsertRecord.medium)
                dbCommand.Parameters.AddWithValue("@maxmarks", InsertRecord.maxmarks)
                dbCommand.Parameters.AddWithValue("@orderNo", InsertRecord.orderNo)
                Dim cnt As Long = dbCommand.ExecuteNonQuery
                'Insert Grades
                Dim adapt_Grades As New OleDb.OleDbDataAdapter("Select * from Grades", DBconnection)
                ' The command builder generates insert, update and delete commands for Grades from
                ' this select, which lets Update apply each row according to its RowState.
                Dim build_Grades As New OleDb.OleDbCommandBuilder(adapt_Grades)
                ' Every grade row gets the new exam id before saving, overwriting any examId it
                ' carried, so rows built from the blank template become attached to this exam.
                For Each row As DataRow In Grades.Rows
                    row("examId") = InsertRecord.id
                Next
                ' No transaction spans the master insert and this update, so if saving the grades
                ' throws, the exam_name_master row stays in place.
                adapt_Grades.Update(Grades)
                Return InsertRecord.id
            Else
                Return -1
            End If
        End Using
    End Function

    Public Shared Function Modify(ByVal InsertRecord As ExamNamesClass_Properties, ByVal Grades As DataTable) As Integer
        Using DBconnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            DBconnection.Open()
            Dim dbCommand As OleDb.OleDbCommand
            dbCommand = New OleDb.OleDbCommand("Update exam_name_master set acyear=@acyear, cls=@cls, examName=@examName, medium=@medium, maxmarks=@maxmarks, orderNo=@orderNo Where id=@id", DBconnection)
            dbCommand.Parameters.AddWithValue("@acyear", InsertRecord.acyear)
            dbCommand.Parameters.AddWithValue("@cls", InsertRecord.cls)
            dbCommand.Parameters.AddWithValue("@examName", InsertRecord.examName)
            dbCommand.Parameters.AddWithValue("@medium", InsertRecord.medium)
            dbCommand.Parameters.AddWithValue("@maxmarks", InsertRecord.maxmarks)
            dbCommand.Parameters.AddWithValue("@orderNo", InsertRecord.orderNo)
            ' OleDb binds parameters by position, not by name, so @id is added last to match its
            ' placeholder at the end of the SQL; adding it earlier would shift every value into
            ' the wrong column.
            dbCommand.Parameters.AddWithValue("@id", InsertRecord.id)
            Dim cnt As Long = dbCommand.ExecuteNonQuery
            'Modify Grades
            For Each row As DataRow In Grades.Rows
                ' Deleted rows are skipped because writing a field of a deleted DataRow throws;
                ' the adapter still removes those rows from Grades using their original values.
                If row.RowState <> DataRowState.Deleted Then row("examId") = InsertRecord.id
            Next
            Dim adapt_Grades As New OleDb.OleDbDataAdapter("Select * from Grades", DBconnection)
            Dim build_Grades As New OleDb.OleDbCommandBuilder(adapt_Grades)
            adapt_Grades.Update(Grades)
            Return InsertRecord.id
        End Using
    End Function

    Public Shared Function Modify_Order(ByVal Id As Integer, ByVal OrderNo As Integer) As Integer
        Using DBconnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            DBconnection.Open()
            Dim dbCommand As OleDb.OleDbCommand
            dbCommand = New OleDb.OleDbCommand("Update exam_name_master set orderNo=@orderNo Where id=@id", DBconnection)
            dbCommand.Parameters.AddWithValue("@orderNo", OrderNo)
            dbCommand.Parameters.AddWithValue("@id", Id)
            Dim cnt As Long = dbCommand.ExecuteNonQuery
            Return cnt
        End Using
    End Function

    Public Shared Function Delete(ByVal ExamId As Integer) As Integer
        Using DBconnection As OleDb.OleDbConnection = ConnectionClass.GetConnection
            Try
                DBconnection.Open()
                Dim cnt As Integer
                Dim dbCommand As OleDb.OleDbCommand
                ' Any exam_trans row with this examid blocks the delete. In that case cnt stays 0
                ' and is returned, so a result of 0 means either blocked or nothing deleted.
                dbCommand = New OleDb.OleDbCommand("Select id from exam_trans where examid=@examid", DBconnection)
                dbCommand.Parameters.AddWithValue("@examid", ExamId)
                Dim Val As Object = dbCommand.ExecuteScalar
                If Val Is Nothing Then
                    Dim trans As OleDb.OleDbTransaction = DBconnection.BeginTransaction
                    dbCommand = New OleDb.OleDbCommand("Delete from Grades Where examId=@examId", DBconnection, trans)
                    dbCommand.Parameters.AddWithValue("@examid", ExamId)
                    cnt = dbCommand.ExecuteNonQuery
                    'Delete exam_name_master record
                    dbCommand = New OleDb.OleDbCommand("Delete from exam_name_master Where id=@id", DBconnection, trans)
                    dbCommand.Parameters.AddWithValue("@id", ExamId)
                    cnt = dbCommand.ExecuteNonQuery
                    trans.Commit()
                End If
                Return Convert.ToInt32(cnt)
            Catch ex As Exception
                ' Any exception is shown in a message box and returned as -1; otherwise the result
                ' is the count from the exam_name_master delete.
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End Try
        End Using
    End Function

    Public Shared Function ExamNamesByClass(ByVal ClassId As String, ByVal Medium As String) As DataTable
        Dim Dt_Exams As New DataTable
        Dim Adp_Exams As New OleDb.OleDbDataAdapter("Select id, examName, maxmarks, orderNo, 'Edit' as Edit from exam_name_master Where acyear=@acyear and cls=@cls and medium=@medium order by orderNo", ConnectionClass.GetConnection)
        ' The year comes from acadamicyear rather than an argument, so the results follow whatever
        ' acadamicyear holds when the method is called.
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@acyear", acadamicyear)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@cls", ClassId)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@medium", Medium)
        Adp_Exams.Fill(Dt_Exams)
        Return Dt_Exams
    End Function

    Public Shared Function ExamNamesByClass(ByVal ClassId As String) As DataTable
        Dim Dt_Exams As New DataTable
        Dim Adp_Exams As New OleDb.OleDbDataAdapter("Select id, examName, maxmarks, orderNo, 'Edit' as Edit from exam_name_master Where acyear=@acyear and cls=@cls order by orderNo", ConnectionClass.GetConnection)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@acyear", acadamicyear)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@cls", ClassId)
        Adp_Exams.Fill(Dt_Exams)
        Return Dt_Exams
    End Function


    Public Shared Function ExamNamesGroup() As DataTable
        Dim Dt_Exams As New DataTable
        ' Grouping by examName returns each name once for the year, even when several classes use
        ' it.
        Dim Adp_Exams As New OleDb.OleDbDataAdapter("Select examName from exam_name_master Where acyear=@acyear group by examName", ConnectionClass.GetConnection)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@acyear", acadamicyear)
        Adp_Exams.Fill(Dt_Exams)
        Return Dt_Exams
    End Function

    Public Shared Function ExamNamesByClass(ByVal ClassId As String, ByVal Medium As String, ByVal SelExams As String) As DataTable
        Dim Dt_Exams As New DataTable
        ' Splitting with RemoveEmptyEntries drops blank items. For example, "3, 5,,9" becomes "3",
        ' " 5" and "9", giving placeholders @id0, @id1 and @id2 with values 3, 5 and 9 after
        ' trimming.
        Dim ExamIds As String() = SelExams.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
        Dim Placeholders As New List(Of String)
        For i As Integer = 0 To ExamIds.Length - 1
            Placeholders.Add("@id" & i.ToString())
        Next
        ' With no ids the clause becomes in (NULL), which matches no row, so the method returns an
        ' empty table with the selected columns instead of building invalid SQL.
        If Placeholders.Count = 0 Then Placeholders.Add("NULL")
        Dim Adp_Exams As New OleDb.OleDbDataAdapter("Select id, examName, maxmarks, 'Edit' as Edit from exam_name_master Where acyear=@acyear and cls=@cls and medium=@medium and id in (" & String.Join(", ", Placeholders) & ") order by orderNo", ConnectionClass.GetConnection)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@acyear", acadamicyear)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@cls", ClassId)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@medium", Medium)
        For i As Integer = 0 To ExamIds.Length - 1
            ' Integer.Parse throws on any entry that is not a whole number. The id values are
            ' added after the three fixed parameters to match their positions in the SQL.
            Adp_Exams.SelectCommand.Parameters.AddWithValue(Placeholders(i), Integer.Parse(ExamIds(i).Trim()))
        Next
        Adp_Exams.Fill(Dt_Exams)
        Return Dt_Exams
    End Function


    Public Shared Function ExamNamesByMedium(ByVal Medium As String) As DataTable
        Dim Dt_Exams As New DataTable
        Dim Adp_Exams As New OleDb.OleDbDataAdapter("Select examName from exam_name_master Where acyear=@acyear and medium=@medium", ConnectionClass.GetConnection)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@acyear", acadamicyear)
        Adp_Exams.SelectCommand.Parameters.AddWithValue("@medium", Medium)
        Adp_Exams.Fill(Dt_Exams)
        Return Dt_Exams
    End Function

    Public Shared Function ExamGrades(ByVal ExamId As String) As DataTable
        Dim dt_Grades As New DataTable
        Dim adp_Grades As New OleDb.OleDbDataAdapter("Select * from Grades Where examId=@examId", ConnectionClass.GetConnection)
        adp_Grades.SelectCommand.Parameters.AddWithValue("@examId", ExamId)
        adp_Grades.Fill(dt_Grades)
        Return dt_Grades
    End Function

    Public Shared Function ExamGrades_Blank() As DataTable
        Dim dt_Grades As New DataTable
        ' Insert assigns ids from 1 upwards, so examId=0 normally matches nothing and this returns
        ' only the Grades schema, ready for new rows that Insert will stamp.
        Dim adp_Grades As New OleDb.OleDbDataAdapter("Select * from Grades Where examId=0", ConnectionClass.GetConnection)
        adp_Grades.Fill(dt_Grades)
        Return dt_Grades
    End Function
End Class
