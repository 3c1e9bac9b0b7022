''' <summary>
''' Absentees and attendance percentage of a class section between two dates, from the attendance
''' that AttendanceClass keeps. The ticked students go on to the SMS and e-mail forms: the absents
''' forms when View listed absentees only, else the attendance forms.
''' </summary>
Public Class AbsentsBetweenDatesForm
    Dim myAbsents As DataTable
    Dim AbsentsOnly As Boolean
    Dim myFromDate, myToDate As Date

    Private Sub AbsentsBetweenDatesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select SEC from SEC", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        ' These buttons stay disabled until View has loaded a table.
        If ProductType <> "Standard" Then
            EmailButton.Visible = True
            SMSButton.Visible = True
        End If
    End Sub

    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        If ClassComboBox.Text = "" Or SectionComboBox.Text = "" Then
            ClassComboBox.Focus()
            Exit Sub
        End If
        AbsentsOnly = AbsentsCheckBox.Checked
        myFromDate = FromDateTimePicker.Value.Date
        myToDate = ToDateTimePicker.Value.Date
        ' The columns the SMS and e-mail forms read.
        myAbsents = New DataTable
        For Each Column As String In New String() {"admin_no1", "StudentName", "Class_Sec", "RollNo", "Mobile", "Email", "AbsentDates", "Per", "ChkOption", "Message", "status"}
            myAbsents.Columns.Add(Column, GetType(String))
        Next
        For Each Student As DataRow In StudentAdminClass.GetStudentsByClassSection(acadamicyear, ClassComboBox.Text, SectionComboBox.Text).Rows
            Dim Days As DataTable = AttendanceClass.GetAttendanceByStudent(myFromDate, myToDate, Student("admin_No"), False)
            ' A half day absent is marked with its half, e.g. "12/12 AM".
            Dim AbsentDates As New List(Of String)
            For Each Day As DataRow In Days.Select("AM='N' or PM='N'", "tDate")
                AbsentDates.Add(CDate(Day("tDate")).ToString("dd/MM") & If(Day("AM").ToString <> "N", " PM", If(Day("PM").ToString <> "N", " AM", "")))
            Next
            If AbsentDates.Count > 0 Or Not AbsentsOnly Then
                ' The days with attendance taken are the working days; each holds two half days.
                Dim Present As Double = (Days.Select("AM='Y'").Length + Days.Select("PM='Y'").Length) / 2
                Dim Per As String = If(Days.Rows.Count = 0, "", FormatNumber(Present / Days.Rows.Count * 100, 2, , , TriState.False))
                myAbsents.Rows.Add(Student("admin_no1"), Student("StudentName"), Student("yea") & "-" & Student("sec"), Student("rollNo"), Student("Mobile"), Student("Email"), Join(AbsentDates.ToArray(), ", "), Per, "Y")
            End If
        Next
        ' Accepted rows, so the send forms' Delete of an unticked row only marks it.
        myAbsents.AcceptChanges()
        StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = myAbsents
        FillReportColumnColor(StudentsDataGridView)
        ChkUnCheckBox.Checked = True
        ChkUnCheckBox.Text = "UnCheck All"
        EmailButton.Enabled = True
        SMSButton.Enabled = True
    End Sub

    Private Sub ChkUnCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkUnCheckBox.CheckedChanged
        ChkUnCheckBox.Text = If(ChkUnCheckBox.Checked, "UnCheck All", "Check All")
        For Each datagridrow As DataGridViewRow In StudentsDataGridView.Rows
            datagridrow.Cells.Item("ChkOption").Value = If(ChkUnCheckBox.Checked, "Y", "N")
        Next
    End Sub

    Private Sub SMSButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMSButton.Click
        ' Both forms receive the table the grid is bound to, so ticks made here reach them.
        If AbsentsOnly Then
            Dim smsform As New AbsentsBetweenSMSForm
            smsform.myAbsents = myAbsents
            smsform.FromDate = myFromDate
            smsform.ToDate = myToDate
            smsform.Show()
        Else
            Dim smsform As New AttendanceBetweenSMSForm
            smsform.myAbsents = myAbsents
            smsform.FromDate = myFromDate
            smsform.ToDate = myToDate
            smsform.Show()
        End If
    End Sub

    Private Sub EmailButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailButton.Click
        If AbsentsOnly Then
            Dim emailform As New AbsentsBetweenEMailForm
            emailform.myAbsents = myAbsents
            emailform.myFromDate = myFromDate
            emailform.myToDate = myToDate
            emailform.Show()
        Else
            Dim emailform As New AttendanceBetweenEMailForm
            emailform.myAbsents = myAbsents
            emailform.myFromDate = myFromDate
            emailform.myToDate = myToDate
            emailform.Show()
        End If
    End Sub
End Class
