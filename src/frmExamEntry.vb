' Records the header of one exam (academic year, class, section, subject, medium, exam type, date
' and maximum marks) as a row of exam_master. On load, the dropdowns are filled from lookup tables
' and the year from acadamicyear. The subject list is refilled from the chosen class and medium
' each time it is clicked, and picking an exam type fills in the max marks from exam_max_marks.
' Saving checks that every field is filled, refuses a duplicate of the same year, class, section,
' subject, date and medium, and only then inserts.
Imports System.Data.OleDb

Public Class frmExamEntry

#Region "Private Data Members"
    Private StudentsData As DataTable
#End Region

#Region "Public Data Members"
    Public PK_Id As Integer
    Public ClassName As String
    Public Section As String
    Public ExamName As String
    Public Medium As String
    Public SubjectName As String
    Public Marks_Previous As Double
#End Region
    ''' <summary>
    ''' Each lookup combo is filled from its own table, with exam types in id order. The year combo
    ''' gets the single value acadamicyear, which is also preselected.
    ''' </summary>
    Private Sub frmMarksEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Items_Add_Query("select SEC from SEC", cmbsec, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", Me.CMBCLASS, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select exam_list from exam_list order by id", Me.cmbexam, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select MEDIUM from MEDIUM", Me.cmbmedium, 0, ControlNameAddEnum.ComboBox, 1)
        Me.cmbacyr.Items.Add(acadamicyear)
        Me.cmbacyr.Text = acadamicyear
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' The subject list is requeried on every click, so it follows whatever class and medium are
    ''' chosen at that moment; pick those two first.
    ''' </summary>
    Public Sub cmbsubject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmbsubject.Click
        Items_Add_Query("select SUBJECT from SUBJECT WHERE YR='" & CMBCLASS.Text & "' AND medium='" & Me.cmbmedium.Text & "'", Me.cmbsubject, 0, ControlNameAddEnum.ComboBox, 1)
    End Sub
    Private Sub Butshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butshow.Click
        ' Any blank field stops here, before the database is touched.
        If cmbacyr.Text = "" Or CMBCLASS.Text = "" Or cmbexam.Text = "" Or cmbsec.Text = "" Or cmbsubject.Text = "" Or txtmaxmarks.Text = "" Or cmbmedium.Text = "" Then
            MessageLabel.Text = "All Fileds should be filled"
        Else
            Dim gp As New MarksClass_Properties
            Dim reccnt As Object
            gp.acyear = cmbacyr.Text
            gp.cls = CMBCLASS.Text
            gp.sec = Me.cmbsec.Text
            gp.subject = Me.cmbsubject.Text
            gp.medium = Me.cmbmedium.Text
            gp.examdt = Me.dtdoe.Value.Date
            gp.examtype = Me.cmbexam.Text
            ' CInt rounds: "72.5" becomes 72. Non-numeric text such as "abc" is turned away first.
            If Not IsNumeric(Me.txtmaxmarks.Text) Then
                MessageLabel.Text = "Max marks should be a number"
                Exit Sub
            End If
            gp.maxmarks = CInt(Me.txtmaxmarks.Text)

            Using Connection = ConnectionClass.GetConnection()
                Connection.Open()

                ' OleDb binds parameters by position, not by name, so the AddWithValue calls below
                ' must follow the order of the placeholders. The date goes into the SQL text
                ' through DateValue, leaving five parameters for five placeholders. Exam type is
                ' not compared, so a second exam type for the same subject on the same date is
                ' reported as already saved.
                Dim cmdcheck As OleDbCommand = New OleDbCommand("select Id from exam_master where acyear=@AcademicYear and cls=@Class and sec=@Section and subject=@Subject and examdt=DateValue(""" & CType(gp.examdt, String) & """) and medium=@Medium", Connection)
                cmdcheck.Parameters.AddWithValue("@AcademicYear", gp.acyear)
                cmdcheck.Parameters.AddWithValue("@Class", gp.cls)
                cmdcheck.Parameters.AddWithValue("@Section", gp.sec)
                cmdcheck.Parameters.AddWithValue("@Subject", gp.subject)
                cmdcheck.Parameters.AddWithValue("@Medium", gp.medium)

                ' ExecuteScalar returns Nothing when no row matches, which is read as "no such
                ' exam yet".
                reccnt = cmdcheck.ExecuteScalar()

                If IsNothing(reccnt) Then
                    Dim cmd As OleDbCommand

                    ' Eight placeholders, filled positionally in exactly this order by the lines
                    ' below.
                    cmd = New OleDbCommand("Insert Into exam_master(acyear,cls,sec,subject,examdt,maxmarks,examtype,medium) values(@acyear,@cls,@sec,@subject,@examdt,@maxmarks,@examtype,@medium)", Connection)
                    cmd.Parameters.AddWithValue("@acyear", gp.acyear)
                    cmd.Parameters.AddWithValue("@cls", gp.cls)
                    cmd.Parameters.AddWithValue("@sec", gp.sec)
                    cmd.Parameters.AddWithValue("@subject", gp.subject)
                    cmd.Parameters.AddWithValue("@examdt", gp.examdt)
                    cmd.Parameters.AddWithValue("@maxmarks", gp.maxmarks)
                    cmd.Parameters.AddWithValue("@examtype", gp.examtype)
                    cmd.Parameters.AddWithValue("@medium", gp.medium)
                    Dim rowsaffected As Int16 = CShort(cmd.ExecuteNonQuery())

                    Connection.Close()

                    ' One inserted row means success; any other count shows Invalid.
                    If rowsaffected = 1 Then
                        MsgBox("Data Saved", MsgBoxStyle.OkOnly, "Digital School")
                    Else
                        MsgBox("Invalid", MsgBoxStyle.Critical, "Digital School")
                    End If
                Else
                    Connection.Close()
                    MsgBox("Exam Already Saved", MsgBoxStyle.OkOnly, "Digital School")
                End If
            End Using

        End If
    End Sub
    ''' <summary>
    ''' Looks up the default maximum marks for the current subject, the just-committed exam type and
    ''' the medium, so subject and medium should already be chosen. With no matching row or a null
    ''' value, the box is cleared and a figure must be typed before saving.
    ''' </summary>
    Private Sub cmbexam_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbexam.SelectionChangeCommitted
        Using Connection = ConnectionClass.GetConnection()
            Dim cmd As OleDbCommand = New OleDbCommand("Select maxmarks from exam_max_marks Where subject=@subject and examtype=@examtype and medium=@medium", Connection)
            cmd.Parameters.AddWithValue("@subject", cmbsubject.Text)
            cmd.Parameters.AddWithValue("@examtype", cmbexam.GetItemText(cmbexam.SelectedItem))
            cmd.Parameters.AddWithValue("@medium", cmbmedium.Text)
            Connection.Open()
            Dim Maxmarks As Object = cmd.ExecuteScalar()
            If IsNothing(Maxmarks) OrElse IsDBNull(Maxmarks) Then
                txtmaxmarks.Text = ""
            Else
                Me.txtmaxmarks.Text = CStr(Maxmarks)
            End If
        End Using
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
