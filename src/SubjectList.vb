' Reads and writes subject data through OleDb, using connections from
' ConnectionClass.GetConnection. SubjectList holds subject names with short names, SUBJECT holds
' per-class rows filtered by medium, class (YR) and the shared acadamicyear value, and cls lists
' the classes. Readers fill a DataTable or DataSet through a data adapter, while Insert and the
' Delete overloads open a connection themselves and run parameterised commands, reporting problems
' in a message box and returning -1. Changes made to filled sets are written back by
' SaveSubjectLists or SaveSubjects, which build a new adapter on the same select so a command
' builder can generate the write statements.
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.Common
Imports System.Data.OleDb
''' <summary>
''' Holds only shared functions, so no instance state is kept between calls and each call gets its
''' own connection.
''' </summary>
Public Class SubjectListClass

    Public Shared Function GetSubjectLists() As DataSet
        Dim SubjectLists As New DataSet
        ' Fill opens the closed connection itself and closes it again, and on a DataSet it creates
        ' a table named Table.
        Dim daSubjectLists As New OleDb.OleDbDataAdapter("Select * from SubjectList", ConnectionClass.GetConnection)
        daSubjectLists.Fill(SubjectLists)
        Return SubjectLists
    End Function

    ''' <summary>
    ''' Returns 1 when there were pending changes and 0 otherwise, not the number of rows written.
    ''' The command builder derives INSERT, UPDATE and DELETE commands from the select, which needs
    ''' the table's key among the selected columns, and Update(DataSet) writes the table named
    ''' Table, matching what GetSubjectLists produced.
    ''' </summary>
    Public Shared Function SaveSubjectLists(ByVal SubjectLists As DataSet) As Integer
        If SubjectLists.HasChanges Then
            Dim daSubjectLists As New OleDb.OleDbDataAdapter("Select * from SubjectList", ConnectionClass.GetConnection)
            Dim cbSubjectLists As New OleDb.OleDbCommandBuilder(daSubjectLists)
            daSubjectLists.Update(SubjectLists)
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Adds a subject only when no SubjectList row has the same SubjectName, returning the rows
    ''' inserted (normally 1), or -1 after telling the user the name exists. ShortName takes no part
    ''' in the duplicate check, so two names may share a short name.
    ''' </summary>
    Shared Function Insert(ByVal InsertRecord As SubjectListClass_Properties) As Integer
        Dim con As OleDbConnection = ConnectionClass.GetConnection
        Try
            Dim cmd As OleDbCommand = New OleDbCommand("Select SubjectName from SubjectList Where SubjectName=@SubjectName", con)
            cmd.Parameters.AddWithValue("@SubjectName", InsertRecord.SubjectName)
            con.Open()
            Dim result As Object = cmd.ExecuteScalar
            ' ExecuteScalar gives Nothing when the select finds no row, and that is what marks the
            ' name as free.
            If result Is Nothing Then
                ' OleDb binds parameters by position, so they are added in the same order as the
                ' placeholders in the statement.
                cmd = New OleDbCommand("Insert into SubjectList(SubjectName, ShortName) values(@SubjectName, @ShortName)", con)
                cmd.Parameters.AddWithValue("@SubjectName", InsertRecord.SubjectName)
                cmd.Parameters.AddWithValue("@ShortName", InsertRecord.ShortName)
                Dim no_of_records_affected As Long = cmd.ExecuteNonQuery
                Return no_of_records_affected
            Else
                MessageBox.Show("Subject Name already exists", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End If
        Finally
            If Not (con Is Nothing) Then con.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes every SubjectList row with exactly this name and returns how many went, so 0 means
    ''' no match; any database error is shown in a message box and becomes -1.
    ''' </summary>
    Shared Function Delete(ByVal SubjectName As String) As Integer

        Using myconnection As OleDbConnection = ConnectionClass.GetConnection()
            Try
                myconnection.Open()
                Dim cmd As OleDbCommand = New OleDbCommand("Delete from SubjectList Where SubjectName=@SubjectName", myconnection)
                cmd.Parameters.AddWithValue("@SubjectName", SubjectName)
                Dim no_of_records_affected As Integer
                no_of_records_affected = cmd.ExecuteNonQuery
                Return no_of_records_affected
            Catch exp As Exception
                MessageBox.Show(exp.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return -1
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Removes the Subject row with this Id only when no exam_trans row refers to it by subjectId.
    ''' When such a row exists nothing is deleted and the result stays at its default of 0, the same
    ''' as for an Id with no row; errors give -1.
    ''' </summary>
    Shared Function Delete(ByVal Id As Integer) As Integer
        Dim con As OleDbConnection = ConnectionClass.GetConnection()
        Try
            con.Open()
            Dim cmd As OleDbCommand = New OleDbCommand("Select id from exam_trans where subjectId=@id", con)
            cmd.Parameters.AddWithValue("@id", Id)
            Dim result As Object = cmd.ExecuteScalar
            Dim no_of_records_affected As Integer
            If result Is Nothing Then
                cmd = New OleDbCommand("Delete from Subject Where Id=@Id", con)
                cmd.Parameters.AddWithValue("@Id", Id)
                no_of_records_affected = cmd.ExecuteNonQuery
            End If
            Return no_of_records_affected
        Catch exp As Exception
            MessageBox.Show(exp.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return -1
        Finally
            If Not (con Is Nothing) Then con.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists classes from cls that have no SUBJECT row yet for this medium in the acadamicyear
    ''' value. A Nothing value for either is sent as an empty string, so it then matches only rows
    ''' whose column is empty.
    ''' </summary>
    Shared Function GetFreeClasses(ByVal Medium As String) As DataTable
        Dim dtSubject As New DataTable
        Dim cmd As New OleDbCommand("Select cls from cls Where cls not in (Select YR from SUBJECT Where acyear=@acyear and MEDIUM=@MEDIUM)", ConnectionClass.GetConnection)
        cmd.Parameters.AddWithValue("@acyear", If(acadamicyear, ""))
        cmd.Parameters.AddWithValue("@MEDIUM", If(Medium, ""))
        Dim daSubjectLists As New OleDb.OleDbDataAdapter(cmd)
        daSubjectLists.Fill(dtSubject)
        Return dtSubject
    End Function

    ''' <summary>
    ''' Returns every class in cls.
    ''' </summary>
    Shared Function GetFreeExamClasses(ByVal Medium As String) As DataTable
        Dim dtSubject As New DataTable
        Dim daSubjectLists As New OleDb.OleDbDataAdapter("Select cls from cls", ConnectionClass.GetConnection)
        daSubjectLists.Fill(dtSubject)
        Return dtSubject
    End Function

    Public Shared Function GetSubjects() As DataTable
        Dim dtSubject As New DataTable
        Dim daSubjectLists As New OleDb.OleDbDataAdapter("Select * from SubjectList", ConnectionClass.GetConnection)
        daSubjectLists.Fill(dtSubject)
        Return dtSubject
    End Function

    ''' <summary>
    ''' Grouping on the only selected column yields each subject name once for the medium.
    ''' </summary>
    Public Shared Function GetGroupSubjects(ByVal Medium As String) As DataTable
        Dim dtSubject As New DataTable
        Dim cmd As New OleDbCommand("select SUBJECT from SUBJECT WHERE medium=@medium group by SUBJECT", ConnectionClass.GetConnection)
        cmd.Parameters.AddWithValue("@medium", If(Medium, ""))
        Dim daSubjectLists As New OleDb.OleDbDataAdapter(cmd)
        daSubjectLists.Fill(dtSubject)
        Return dtSubject
    End Function

    ''' <summary>
    ''' Returns the id, subject and maxmarks rows for one medium and exam type, both matched
    ''' exactly.
    ''' </summary>
    Public Shared Function GetExamMaxMarks(ByVal Medium As String, ByVal ExamName As String) As DataTable
        Dim dtSubject As New DataTable
        Dim cmd As New OleDbCommand("select id, subject, maxmarks from exam_max_marks WHERE medium=@medium and examtype=@examtype", ConnectionClass.GetConnection)
        cmd.Parameters.AddWithValue("@medium", If(Medium, ""))
        cmd.Parameters.AddWithValue("@examtype", If(ExamName, ""))
        Dim daSubjectLists As New OleDb.OleDbDataAdapter(cmd)
        daSubjectLists.Fill(dtSubject)
        Return dtSubject
    End Function

    ''' <summary>
    ''' Medium, class and acadamicyear must all match, and rows come back sorted by orderNo.
    ''' </summary>
    Public Shared Function GetSubjectsByClass(ByVal Medium As String, ByVal ClassName As String) As DataTable
        Dim dtSubject As New DataTable
        Dim cmd As New OleDbCommand("select * from SUBJECT WHERE MEDIUM=@MEDIUM and YR=@YR and acyear=@acyear order by orderNo", ConnectionClass.GetConnection)
        cmd.Parameters.AddWithValue("@MEDIUM", If(Medium, ""))
        cmd.Parameters.AddWithValue("@YR", If(ClassName, ""))
        cmd.Parameters.AddWithValue("@acyear", If(acadamicyear, ""))
        Dim daSubjectLists As New OleDb.OleDbDataAdapter(cmd)
        daSubjectLists.Fill(dtSubject)
        Return dtSubject
    End Function

    ''' <summary>
    ''' Same as GetSubjectsByClass but across every medium for the class and acadamicyear.
    ''' </summary>
    Public Shared Function GetSubjectsOnlyClass(ByVal ClassName As String) As DataTable
        Dim dtSubject As New DataTable
        Dim cmd As New OleDbCommand("select * from SUBJECT WHERE YR=@YR and acyear=@acyear order by orderNo", ConnectionClass.GetConnection)
        cmd.Parameters.AddWithValue("@YR", If(ClassName, ""))
        cmd.Parameters.AddWithValue("@acyear", If(acadamicyear, ""))
        Dim daSubjectLists As New OleDb.OleDbDataAdapter(cmd)
        daSubjectLists.Fill(dtSubject)
        Return dtSubject
    End Function

    ''' <summary>
    ''' Subjects is untyped, so the Update overload is chosen at run time from the object passed in.
    ''' Unlike SaveSubjectLists, this returns the row count that Update reports.
    ''' </summary>
    Public Shared Function SaveSubjects(ByVal Subjects) As Integer
        Dim daSubjectLists As New OleDb.OleDbDataAdapter("select * from SUBJECT", ConnectionClass.GetConnection)
        Dim cbSubjectLists As New OleDb.OleDbCommandBuilder(daSubjectLists)
        Return daSubjectLists.Update(Subjects)
    End Function
End Class

''' <summary>
''' Carries one SubjectList record into Insert, which sends SubjectName and ShortName; Id is not
''' sent.
''' </summary>
Public Class SubjectListClass_Properties
    Private _id As Integer
    Public Property ShortName() As String
        Get
            Return _ShortName
        End Get
        Set(ByVal Value As String)
            _ShortName = Value
        End Set
    End Property
    Private _ShortName As String
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal Value As Integer)
            _id = Value
        End Set
    End Property
    Private _SubjectName As String
    Public Property SubjectName() As String

        Get
            Return _SubjectName
        End Get

        Set(ByVal Value As String)
            _SubjectName = Value
        End Set

    End Property
End Class
