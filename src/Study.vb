' Looks up a student by admission number, fills the form with date of birth, classes, academic
' years, name and father's name, then saves those values and prints a report from them. The lookup
' runs when the admission box loses focus, or after a student is picked in the selection dialog,
' which calls the same handler directly. Both lookup queries reuse the shared connection, command
' and reader, so any open reader is closed before a new command runs. Printing is refused while
' the student name is empty.
Option Explicit On

Imports System.Data.OleDb
Public Class Study

    Private Sub txtadmin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtadmin.Leave
        If txtadmin.Text = "" Then
            Exit Sub
        End If
        Dim ss As Boolean
        Dim pn As Object
        ss = False

        ' The reader is shared, so it is closed before the new command runs; only one reader can
        ' be open on the connection at a time.
        myReader.Close()
        myCmd = New OleDbCommand("select s.dob, s.Admission_For, s.academicyear, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, c.grp, c.yea from (adm_currentstudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1) where s.admin_no1=?", myCon)
        myCmd.Parameters.AddWithValue("?", txtadmin.Text)

        myReader = myCmd.ExecuteReader

        txtacyear.Text = ""
        ' If several class rows match, each row overwrites the fields, so the last row's values
        ' stay; ss records that at least one row was found.
        While myReader.Read
            If IsDBNull(myReader.Item("dob")) = False Then
                dtDOB.Value = myReader.Item("dob")
            End If
            If IsDBNull(myReader.Item("Admission_For")) = False Then
                cmbpreclass.Text = myReader.Item("Admission_For")
            End If
            If IsDBNull(myReader.Item("academicyear")) = False Then
                txtacyear.Text = myReader.Item("academicyear")
            End If
            If IsDBNull(myReader.Item("StudentName")) = False Then
                txtadminname.Text = myReader.Item("StudentName")
            End If
            If IsDBNull(myReader.Item("yea")) = False Then
                cmbclass.Text = myReader.Item("yea")

            End If

            ' The present year comes from the shared acadamicyear value, not from the query row.
            txtpres.Text = acadamicyear
            ss = True
        End While

        myReader.Close()
        myCmd = New OleDbCommand("select fat_Name from ParentInfo Where admin_no=?", myCon)
        ' The parent table is searched with the value GetAdminNoByAdmNo returns for the typed
        ' number, not with the typed number itself.
        myCmd.Parameters.AddWithValue("?", StudentAdminClass.GetAdminNoByAdmNo(txtadmin.Text))
        pn = myCmd.ExecuteScalar
        If Not pn Is Nothing AndAlso Not IsDBNull(pn) Then
            txtparent.Text = pn
        Else
            txtparent.Text = ""
        End If

        ' Clearing the name on a miss makes the print button refuse to run until a valid number is
        ' entered.
        If ss = False Then
            txtadminname.Text = ""
            MessageLabel.Text = "Invalid Admission Number"
        End If

    End Sub

    Private Sub Butprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butprint.Click
        If txtadminname.Text = "" Then
            MessageBox.Show("Student Name is required.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' studei feeds the report, while stuesave below holds the same values plus today's date
        ' for saving.
        Dim studei As New StudyInfo
        studei.DOB = dtDOB.Value.Date
        studei.FatherName = txtparent.Text
        studei.RegisterNo = txtadmin.Text
        studei.Name = txtadminname.Text
        studei.jaca = txtacyear.Text
        studei.lastaca = txtpres.Text
        studei.joinedcls = cmbpreclass.Text
        studei.lastcls = cmbclass.Text
        studei.issdt = issuedt.Value.Date

        Dim stuesave As New Study_Properties
        stuesave.DOB = dtDOB.Value.Date
        stuesave.FatherName = txtparent.Text
        stuesave.AdminNo = txtadmin.Text
        stuesave.StudentName = txtadminname.Text
        stuesave.JoinAYear = txtacyear.Text
        stuesave.PresentAYear = txtpres.Text
        stuesave.JoinClass = cmbpreclass.Text
        stuesave.PresentClass = cmbclass.Text
        stuesave.IssueDate = issuedt.Value.Date
        stuesave.tDate = Date.Now.Date
        Dim saveins As Integer
        saveins = StudyInfoClass.Insert(stuesave)
        ' The report's second argument is False only when Insert returns exactly 1; any other
        ' result, such as 0, passes True.
        If saveins = 1 Then
            StudyClass.StudyReport(studei, False)
        Else
            StudyClass.StudyReport(studei, True)
        End If
    End Sub

    Private Sub Study_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClear.Click
        ' Only the text fields and the message are reset; the two date pickers and txtadmin.Tag
        ' keep their values.
        txtacyear.Text = ""
        txtadmin.Text = ""
        txtadminname.Text = ""
        txtparent.Text = ""
        txtpres.Text = ""
        cmbclass.Text = ""
        cmbpreclass.Text = ""
        MessageLabel.Text = ""
    End Sub

    Private Sub PickButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickButton.Click
        Dim dforpickstudent As New PickStudentsForm
        Dim stunamel As New ListViewItem
        ' An empty item is handed in so the dialog has an object to fill with the chosen row.
        dforpickstudent.StudentsSelected = stunamel
        If dforpickstudent.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtadmin.Text = dforpickstudent.StudentsSelected.Text
            ' The third column of the chosen row is kept in Tag.
            txtadmin.Tag = dforpickstudent.StudentsSelected.SubItems(2).Text
            ' The lookup handler is called with Nothing arguments, which it never reads.
            txtadmin_Leave(Nothing, Nothing)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim s As New StudyIssuesForm
        s.ShowDialog()
    End Sub
End Class
