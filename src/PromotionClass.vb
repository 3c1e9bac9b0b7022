' Applies year-end results for a batch of students over one shared connection per call. The
' promote methods add, update or remove each student's yea and sec row in Adm_StudentClasses,
' keyed by admin_no1 and academicyear. The completed methods write each student's status into
' Adm_CurrentStudent. None of the return values is a student count; each depends only on whether
' the list is empty or on the last student processed.
Imports System.Data.OleDb
Imports STUDENTMANAGEMENTSYSTEM.ConnectionClass

Public Class PromotionClass

    ''' <summary>
    ''' Acts as an upsert: it updates the row for that admin_no1 and academicyear if one exists,
    ''' else inserts one. It returns 1 for any non-empty list and 0 for an empty one, however many
    ''' rows were written.
    ''' </summary>
    Public Shared Function InsertPromoteStudents(ByVal StudentsList As List(Of StudentAdminClass_Properties)) As Integer
        Dim NoOfStudents As Integer = 0
        Using con As OleDbConnection = GetConnection()
            ' All commands in the loop share this connection with no transaction, so if one
            ' student fails, the earlier students stay written.
            con.Open()
            For Each Students As StudentAdminClass_Properties In StudentsList
                Dim cmd As OleDbCommand = New OleDbCommand("Select Id from Adm_StudentClasses Where admin_no1=@admin_no1 and academicyear=@academicyear", con)
                cmd.Parameters.AddWithValue("@admin_no1", Students.admin_no1)
                cmd.Parameters.AddWithValue("@academicyear", Students.academicyear)
                Dim x As Object = cmd.ExecuteScalar()
                If x Is Nothing Then
                    cmd = New OleDbCommand("Insert into Adm_StudentClasses(admin_no1, academicyear, yea, sec) Values(@admin_no1, @academicyear, @yea, @sec)", con)
                    cmd.Parameters.AddWithValue("@admin_no1", Students.admin_no1)
                    cmd.Parameters.AddWithValue("@academicyear", Students.academicyear)
                    cmd.Parameters.AddWithValue("@yea", Students.yea)
                    cmd.Parameters.AddWithValue("@sec", Students.sec)
                    cmd.ExecuteNonQuery()
                    NoOfStudents = 1
                Else
                    ' The parameters are added as yea, sec, admin_no1, academicyear, the order of
                    ' the placeholders, because OleDb binds by position.
                    cmd = New OleDbCommand("Update Adm_StudentClasses set yea=@yea, sec=@sec Where admin_no1=@admin_no1 and academicyear=@academicyear", con)
                    cmd.Parameters.AddWithValue("@yea", Students.yea)
                    cmd.Parameters.AddWithValue("@sec", Students.sec)
                    cmd.Parameters.AddWithValue("@admin_no1", Students.admin_no1)
                    cmd.Parameters.AddWithValue("@academicyear", Students.academicyear)
                    cmd.ExecuteNonQuery()
                    NoOfStudents = 1
                End If
            Next
        End Using
        Return NoOfStudents
    End Function

    ''' <summary>
    ''' The result is the rows affected by the last student's update only. For example, with three
    ''' students where the last admin_no1 has no Adm_CurrentStudent row, it returns 0 even if the
    ''' first two were updated.
    ''' </summary>
    Public Shared Function InsertCompletedStudents(ByVal StudentsList As List(Of StudentAdminClass_Properties)) As Integer
        Dim NoOfStudents As Integer = 0
        Using con As OleDbConnection = GetConnection()
            con.Open()
            For Each Students As StudentAdminClass_Properties In StudentsList
                Dim cmd As OleDbCommand = New OleDbCommand("Update Adm_CurrentStudent set status=@status Where admin_no1=@admin_no1", con)
                cmd.Parameters.AddWithValue("@status", Students.status)
                cmd.Parameters.AddWithValue("@admin_no1", Students.admin_no1)
                NoOfStudents = cmd.ExecuteNonQuery()
            Next
        End Using
        Return NoOfStudents
    End Function

    ''' <summary>
    ''' The existence check filters on the AcademicYear argument, but the delete filters on each
    ''' student's own academicyear, and the delete runs only when the check finds no row. The result
    ''' is set by the last student: 1 if its check found nothing, otherwise 0.
    ''' </summary>
    Public Shared Function DeletePromoteStudents(ByVal StudentsList As List(Of StudentAdminClass_Properties), ByVal AcademicYear As String) As Integer
        Dim NoOfStudents As Integer = 0
        Using con As OleDbConnection = GetConnection()
            con.Open()
            For Each Students As StudentAdminClass_Properties In StudentsList
                Dim cmd As OleDbCommand = New OleDbCommand("Select Id from Adm_StudentClasses Where admin_no1=@admin_no1 and academicyear=@academicyear", con)
                cmd.Parameters.AddWithValue("@admin_no1", Students.admin_no1)
                cmd.Parameters.AddWithValue("@academicyear", AcademicYear)
                Dim x As Object = cmd.ExecuteScalar()
                If x Is Nothing Then
                    cmd = New OleDbCommand("Delete from Adm_StudentClasses Where admin_no1=@admin_no1 and academicyear=@academicyear", con)
                    cmd.Parameters.AddWithValue("@admin_no1", Students.admin_no1)
                    cmd.Parameters.AddWithValue("@academicyear", Students.academicyear)
                    cmd.ExecuteNonQuery()
                    NoOfStudents = 1
                Else
                    NoOfStudents = 0
                End If
            Next
        End Using
        Return NoOfStudents
    End Function

    ''' <summary>
    ''' Runs the same update as InsertCompletedStudents; the status carried by each list item
    ''' decides the value written. It also returns only the last update's affected-row count.
    ''' </summary>
    Public Shared Function DeleteCompletedStudents(ByVal StudentsList As List(Of StudentAdminClass_Properties)) As Integer
        Dim NoOfStudents As Integer = 0
        Using con As OleDbConnection = GetConnection()
            con.Open()
            For Each Students As StudentAdminClass_Properties In StudentsList
                Dim cmd As OleDbCommand = New OleDbCommand("Update Adm_CurrentStudent set status=@status Where admin_no1=@admin_no1", con)
                cmd.Parameters.AddWithValue("@status", Students.status)
                cmd.Parameters.AddWithValue("@admin_no1", Students.admin_no1)
                NoOfStudents = cmd.ExecuteNonQuery()
            Next
        End Using
        Return NoOfStudents
    End Function

End Class
