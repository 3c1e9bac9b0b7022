Imports System.Reflection
''' <summary>
''' Attendance and marks, each job from its form on data entered through the program: class VI-A
''' of the English medium with four students (admission numbers 101-104, roll numbers 1-4).
''' </summary>
Public Class AttendanceMarksTests

    ' Three school days ending today, with the Sunday before the last one left out.
    Private Shared ReadOnly Day3 As Date = Date.Today
    ''' <summary>
    ''' Day2 is yesterday, or the day before yesterday when yesterday is a Sunday; Day1 is found the
    ''' same way from Day2. Run on a Monday, Day2 is Saturday and Day1 Friday; run on a Tuesday,
    ''' Day2 is Monday and Day1 the Saturday before it.
    ''' </summary>
    Private Shared ReadOnly Day2 As Date = If(Day3.AddDays(-1).DayOfWeek = DayOfWeek.Sunday, Day3.AddDays(-2), Day3.AddDays(-1))
    Private Shared ReadOnly Day1 As Date = If(Day2.AddDays(-1).DayOfWeek = DayOfWeek.Sunday, Day2.AddDays(-2), Day2.AddDays(-1))

    ''' <summary>Fresh school: medium English (frmschoolname), classes VI and VII, section A (ClsClass), four students in VI-A.</summary>
    Private Shared Function NewSchool() As MainMenuForm
        ' Everything is built through the program's own forms and classes, so each test that
        ' starts here gets one medium, two classes, one section and four students.
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim settings As frmschoolname = OpenFromMenu(Of frmschoolname)(menu, "Setup", "Settings")
        settings.txtmedium.Text = "English"
        settings.Button6.PerformClick()
        settings.Close()
        ' New classes and sections are added as rows to the DataSet that ClsClass returns, and
        ' each set is written back in one save.
        Dim classes As DataSet = ClsClass.GetClasses()
        classes.Tables(0).Rows.Add("VI")
        classes.Tables(0).Rows.Add("VII")
        ClsClass.SaveClasses(classes)
        Dim sections As DataSet = ClsClass.GetSections()
        sections.Tables(0).Rows.Add("A")
        ClsClass.SaveSections(sections)
        Dim names() As String = {"Anu", "Babu", "Chitra", "Dev"}
        For i As Integer = 0 To 3
            ' The admission number and roll number both follow the loop index, so names(i) pairs
            ' Anu with 101 and roll 1, up to Dev with 104 and roll 4.
            AddStudent(CStr(101 + i), names(i), "A", i + 1)
        Next
        Return menu
    End Function

    Private Shared Sub AddStudent(ByVal adminNo As String, ByVal name As String, ByVal sec As String, ByVal rollNo As Integer)
        Dim st As New StudentAdminClass_Properties
        st.admin_no1 = adminNo : st.first_name = name : st.academicyear = acadamicyear
        st.Admission_For = "VI" : st.joinedclass = "VI" : st.yea = "VI" : st.sec = sec : st.grp = "No"
        ' Each student is admitted to VI in the English medium on Day1, the first day the
        ' attendance tests mark.
        st.medium = "English" : st.status = "A" : st.rollNo = rollNo : st.admindate = Day1 : st.dob = New Date(2015, 6, 1)
        st.Photo = New Byte() {} : st.Email = "" : st.Mobile = ""
        StudentAdminClass.Insert(st)
    End Sub

    Private Shared Sub Yes(ByVal action As Action)
        ' Every dialog the action opens is answered Yes; this is how the tests accept confirmation
        ' questions such as delete and already-exists.
        Dialogs(Sub(f) f.DialogResult = DialogResult.Yes, action)
    End Sub

    ''' <summary>Picks an item of a combo box as the user does (its Show button is hidden).</summary>
    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal text As String)
        ' Setting Text alone does not raise SelectionChangeCommitted, because WinForms raises it
        ' only for a user's choice, so Raise calls the protected OnSelectionChangeCommitted to run
        ' the form's handler.
        combo.Text = text
        Raise(combo, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ''' <summary>Marks one day for VI-A in frmAttendance: the listed admission numbers absent AM, PM.</summary>
    Private Shared Sub MarkDay(ByVal menu As MainMenuForm, ByVal day As Date, ByVal absentAM() As String, ByVal absentPM() As String)
        Dim f As frmAttendance = OpenFromMenu(Of frmAttendance)(menu, "Attendance", "Attendance Entry")
        ' Medium, class, section and date are set before Pick, because choosing the section loads
        ' the students for the values already shown.
        f.MediumComboBox.Text = "English" : f.ClassComboBox.Text = "VI" : f.SectionComboBox.Text = "A"
        f.tDateTimePicker.Value = day
        Pick(f.SectionComboBox, "A")
        ' The grid's DataTable is edited directly, so Save writes whatever these rows hold.
        Dim dt As DataTable = CType(f.StudentsDataGridView.DataSource, DataTable)
        For Each dr As DataRow In dt.Rows
            ' Students start as present; only the listed numbers get "N", in the half of the day
            ' given.
            If absentAM.Contains(CStr(dr("admin_no1"))) Then dr("AM") = "N"
            If absentPM.Contains(CStr(dr("admin_no1"))) Then dr("PM") = "N"
        Next
        Yes(Sub() f.ButSave.PerformClick())
        f.Close()
    End Sub

    ''' <summary>Day 1: Babu away all day. Day 2: Chitra away in the morning. Day 3: Anu AM, Babu all day, Dev PM.</summary>
    Private Shared Function SchoolWithAttendance() As MainMenuForm
        Dim menu As MainMenuForm = NewSchool()
        ' This gives the totals that the report tests check: Babu misses all of Day1, Chitra the
        ' morning of Day2, and on Day3 Anu and Dev lose half a day each while Babu misses the
        ' whole day.
        MarkDay(menu, Day1, {"102"}, {"102"})
        MarkDay(menu, Day2, {"103"}, {})
        MarkDay(menu, Day3, {"101", "102"}, {"102", "104"})
        Return menu
    End Function

    <Fact>
    Public Sub AttendanceEntrySavesShowsAgainAndDeletesADay()
        Dim menu As MainMenuForm = NewSchool()
        Dim f As frmAttendance = OpenFromMenu(Of frmAttendance)(menu, "Attendance", "Attendance Entry")
        f.MediumComboBox.Text = "English" : f.ClassComboBox.Text = "VI" : f.SectionComboBox.Text = "A"
        f.tDateTimePicker.Value = Day3
        Pick(f.SectionComboBox, "A")
        ' There is one row per student of VI-A, and Delete stays hidden until a saved day is
        ' shown.
        Assert.Equal(4, f.StudentsDataGridView.RowCount)
        Assert.False(f.DeleteButton.Visible)
        Dim dt As DataTable = CType(f.StudentsDataGridView.DataSource, DataTable)
        dt.Select("admin_no1='102'")(0)("AM") = "N"
        dt.Select("admin_no1='102'")(0)("Remarks") = "Fever"
        Yes(Sub() f.ButSave.PerformClick())
        ' The saved day appears in listview1, with its class in the first column and its section
        ' in the second.
        Assert.Equal("VI", f.listview1.Items(0).Text)
        Assert.Equal("A", f.listview1.Items(0).SubItems(1).Text)

        ' Shown again as entered, after the question "Attendance already exists".
        f.ClearButton.PerformClick()
        f.ClassComboBox.Text = "VI"
        ' Choosing the section again for a saved day asks whether to open the existing attendance;
        ' answering Yes loads it and shows Delete.
        Yes(Sub() Pick(f.SectionComboBox, "A"))
        Assert.True(f.DeleteButton.Visible)
        ' Single fails unless exactly one grid row has admission number 102; the name is trimmed
        ' before it is compared.
        Dim shown As DataGridViewRow = f.StudentsDataGridView.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("admin_no1").Value) = "102")
        Assert.Equal("N", shown.Cells("AM").Value)
        Assert.Equal("Y", shown.Cells("PM").Value)
        Assert.Equal("Fever", shown.Cells("Remarks").Value)
        Assert.Equal("Babu", CStr(shown.Cells("StudentName").Value).Trim())

        Yes(Sub() f.DeleteButton.PerformClick())
        Assert.Equal(0, f.listview1.Items.Count)
        Assert.Equal(0, AttendanceClass.GetAttendanceByClass(Day3, "VI", "A", acadamicyear, False).Rows.Count)

        ' Delete takes the day shown, though the picker has since moved to another saved day.
        MarkDay(menu, Day1, {}, {}) : MarkDay(menu, Day2, {}, {})
        f.tDateTimePicker.Value = Day2
        Yes(Sub() Pick(f.SectionComboBox, "A"))
        f.tDateTimePicker.Value = Day1
        Yes(Sub() f.DeleteButton.PerformClick())
        ' Day2, the day shown, loses all its rows, while Day1 keeps all four students.
        Assert.Equal(0, AttendanceClass.GetAttendanceByClass(Day2, "VI", "A", acadamicyear, False).Rows.Count)
        Assert.Equal(4, AttendanceClass.GetAttendanceByClass(Day1, "VI", "A", acadamicyear, False).Rows.Count)
    End Sub

    <Fact>
    Public Sub AttendanceByClassCountsHalfDays()
        Dim menu As MainMenuForm = SchoolWithAttendance()
        Dim f As AttendanceByClassForm = OpenFromMenu(Of AttendanceByClassForm)(menu, "Attendance", "Attendance By Class")
        f.ClassComboBox.Text = "VI" : f.SectionComboBox.Text = "A" : f.tDateTimePicker.Value = Day3
        ' With absents unticked, every student is listed. On Day3 Anu 0.5, Babu 0, Chitra 1 and
        ' Dev 0.5 give 2.0 present and 2.0 absent out of four.
        f.AbsentsCheckBox.Checked = False
        f.ShowButton.PerformClick()
        Assert.Equal(4, f.AttendanceDataGridView.RowCount)
        Assert.Equal("Total Present: 2.0", f.TotalPresentDaysLabel.Text)
        Assert.Equal("Total Absent: 2.0", f.TotalAbsentLabel.Text)
        f.AbsentsCheckBox.Checked = True
        f.ShowButton.PerformClick()
        ' With absents ticked, only those away for at least half the day are listed: Anu, Babu and
        ' Dev.
        Assert.Equal("Total Students: 3", f.NoofWorkingDaysLabel.Text)
    End Sub

    <Fact>
    Public Sub AttendanceByStudentPicksTheStudentAndCountsBetweenDates()
        Dim menu As MainMenuForm = SchoolWithAttendance()
        Dim f As AttendanceByStudentForm = OpenFromMenu(Of AttendanceByStudentForm)(menu, "Attendance", "Attendance By Student")
        ' PickButton opens PickStudentsForm; the handler chooses VI-A and double-clicks Babu's row
        ' (102), which puts his number into the form.
        Dialogs(Sub(d)
                      Dim picker As PickStudentsForm = CType(d, PickStudentsForm)
                      picker.ClassComboBox.Text = "VI"
                      Pick(picker.SectionComboBox, "A")
                      picker.StudentsListView.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "102").Selected = True
                      Raise(picker.StudentsListView, "OnDoubleClick", EventArgs.Empty)
                  End Sub, Sub() f.PickButton.PerformClick())
        Assert.Equal("102", f.AdminNoTextBox.Text)
        f.FromDateTimePicker.Value = Day1 : f.ToDateTimePicker.Value = Day3 : f.AbsentsCheckBox.Checked = False
        f.ShowButton.PerformClick()
        ' For Babu from Day1 to Day3 there are 3 working days and he was present only on Day2, so
        ' 1.0 present and 2.0 absent.
        Assert.Equal("No of Working Days: 3", f.NoofWorkingDaysLabel.Text)
        Assert.Equal("Total Present: 1.0", f.TotalPresentDaysLabel.Text)
        Assert.Equal("Total Absent: 2.0", f.TotalAbsentLabel.Text)
    End Sub

    <Fact>
    Public Sub TodayAbsentsByHalfOfTheDay()
        Dim menu As MainMenuForm = SchoolWithAttendance()
        Dim f As TodayAbsentsForm = OpenFromMenu(Of TodayAbsentsForm)(menu, "Attendance", "Today Absents")
        f.ClassComboBox.Text = "VI" : f.SectionComboBox.Text = "All"
        ' Day3 is today. AM Only and PM Only list the half-day absentees (Anu in the morning, Dev
        ' in the afternoon), AM and PM the whole-day one (Babu), and AM or PM all three in
        ' admission-number order.
        Dim expected As New Dictionary(Of String, String) From {{"AM Only", "101"}, {"PM Only", "104"}, {"AM and PM", "102"}, {"AM or PM", "101 102 104"}}
        For Each kind As String In expected.Keys
            f.AbsentsComboBox.Text = kind
            f.ViewButton.PerformClick()
            Assert.Equal(expected(kind), String.Join(" ", f.StudentsDataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("admin_no1").Value))))
        Next
    End Sub

    <Fact>
    Public Sub AbsentsBetweenDatesListsEachAbsenteesDatesAndPercentage()
        Dim menu As MainMenuForm = SchoolWithAttendance()
        Dim f As AbsentsBetweenDatesForm = OpenFromMenu(Of AbsentsBetweenDatesForm)(menu, "Attendance", "Absents Between Dates")
        Assert.False(f.SMSButton.Visible Or f.EmailButton.Visible) ' the Standard edition
        f.ClassComboBox.Text = "VI" : f.SectionComboBox.Text = "A"
        f.FromDateTimePicker.Value = Day1 : f.ToDateTimePicker.Value = Day3
        f.ViewButton.PerformClick()
        Dim d1 As String = Day1.ToString("dd/MM"), d2 As String = Day2.ToString("dd/MM"), d3 As String = Day3.ToString("dd/MM")
        ' Each absentee's dates appear as day/month, with AM or PM after a half day and nothing
        ' after a whole day. The percentage is present days over 3: Anu 2.5/3 gives 83.33 and Babu
        ' 1/3 gives 33.33.
        Assert.Equal({"101: " & d3 & " AM 83.33", "102: " & d1 & ", " & d3 & " 33.33", "103: " & d2 & " AM 83.33", "104: " & d3 & " PM 83.33"},
                     f.StudentsDataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("admin_no1").Value & ": " & r.Cells("AbsentDates").Value & " " & r.Cells("Per").Value).ToArray())
    End Sub

    <Fact>
    Public Sub HolidaysAreAddedListedAndDeleted()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim f As frmCalander = OpenFromMenu(Of frmCalander)(menu, "Attendance", "Holidays List")
        f.dtholiday.Value = New Date(2026, 8, 15) : f.txtoccasion.Text = "Independence Day"
        f.Butsave.PerformClick()
        f.dtholiday.Value = New Date(2026, 10, 2) : f.txtoccasion.Text = "Gandhi Jayanti"
        f.Butsave.PerformClick()
        ' txtnoh counts the saved holidays; the first one added is listed first, with its date as
        ' day/month/year and its occasion beside it.
        Assert.Equal("2", f.txtnoh.Text)
        Assert.Equal("15/08/2026", f.ListView1.Items(0).Text)
        Assert.Equal("Independence Day", f.ListView1.Items(0).SubItems(1).Text)
        f.ListView1.Items(0).Selected = True
        ' Deleting the selected holiday is confirmed with Yes, and the count drops to one.
        Yes(Sub() f.DeleteToolStripMenuItem.PerformClick())
        Assert.Equal("1", f.txtnoh.Text)
        f.Button1.PerformClick()
        Assert.Equal("Gandhi Jayanti", f.ListView1.Items(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub AttendanceBetweenDatesLeavesOutSundaysAndHolidays()
        Dim menu As MainMenuForm = SchoolWithAttendance()
        Dim cal As frmCalander = OpenFromMenu(Of frmCalander)(menu, "Attendance", "Holidays List")
        ' The range viewed below starts on this holiday, so it adds no working day and the total
        ' stays at Day1, Day2 and Day3.
        cal.dtholiday.Value = Day1.AddDays(-1) : cal.txtoccasion.Text = "Sports Day"
        cal.Butsave.PerformClick()
        Dim f As frmAttendanceView = OpenFromMenu(Of frmAttendanceView)(menu, "Attendance", "Attendance Between Dates")
        f.cmbmedium.Text = "English" : f.cmbgrp.Text = "No" : f.cmbclass.Text = "VI" : f.cmbsec.Text = "A"
        f.dtfr.Value = Day1.AddDays(-1) : f.dtto.Value = Day3
        f.Butview.PerformClick()
        Assert.Equal("Total Working Days: 3", f.Label5.Text)
        Dim babu As ListViewItem = f.ListView3.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text.Trim() = "Babu")
        ' Babu was present only on Day2: 1 of 3 working days, or 33.3 per cent.
        Assert.Equal("1", babu.SubItems(2).Text)
        Assert.StartsWith("33.3", babu.SubItems(3).Text)
        ' One student between the same dates.
        f.CheckBox1.Checked = True
        f.txtadmin.Text = "103"
        ' Leave is raised so the form looks the student up by number, as it would when a user
        ' leaves the box; 103 is Chitra, present 2.5 of 3 days, or 83.33 per cent.
        Raise(f.txtadmin, "OnLeave", EventArgs.Empty)
        f.Butview.PerformClick()
        Assert.Equal("Present Days: 2.5", f.Label7.Text)
        Assert.Equal("Percentage  : 83.33", f.Label9.Text)
        ' A number that finds no student shows no earlier student's days.
        f.txtadmin.Text = "999"
        Raise(f.txtadmin, "OnLeave", EventArgs.Empty)
        ' The list is emptied first, so any row left after the view could only have come from the
        ' earlier student.
        f.ListView1.Items.Clear()
        f.Butview.PerformClick()
        Assert.Equal("Please Fill Student", f.MessageLabel.Text)
        Assert.Empty(f.ListView1.Items)
    End Sub

    <Fact>
    Public Sub AttendanceBetweenDatesKeepsHalfDaysOfTheClass()
        Dim menu As MainMenuForm = SchoolWithAttendance()
        Dim f As frmAttendanceView = OpenFromMenu(Of frmAttendanceView)(menu, "Attendance", "Attendance Between Dates")
        f.cmbmedium.Text = "English" : f.cmbgrp.Text = "No" : f.cmbclass.Text = "VI" : f.cmbsec.Text = "A"
        f.dtfr.Value = Day1 : f.dtto.Value = Day3
        f.Butview.PerformClick()
        ' Chitra was away one morning of the three working days.
        Dim chitra As ListViewItem = f.ListView3.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text.Trim() = "Chitra")
        ' Chitra missed only the morning of Day2, so 2.5 of 3 working days gives 83.33 per cent.
        Assert.Equal("2.5", chitra.SubItems(2).Text)
        Assert.StartsWith("83.33", chitra.SubItems(3).Text)
        ' A Friday and a Saturday are both working days, whatever day the culture starts its week on.
        f.dtfr.Value = New Date(2026, 12, 11) : f.dtto.Value = New Date(2026, 12, 12)
        f.Butview.PerformClick()
        Assert.Equal("Total Working Days: 2", f.Label5.Text)
        ' A Sunday is left out where the culture names the days in another language.
        InCulture("fr-FR", Sub()
                               f.dtto.Value = New Date(2026, 12, 13)
                               f.Butview.PerformClick()
                               Assert.Equal("Total Working Days: 2", f.Label5.Text)
                               f.CheckBox1.Checked = True
                               f.txtadmin.Text = "103"
                               Raise(f.txtadmin, "OnLeave", EventArgs.Empty)
                               f.Butview.PerformClick()
                               Assert.Equal("Working Days: 2", f.Label5.Text)
                           End Sub)
    End Sub

    ''' <summary>
    ''' Exam setup in the settings form: subjects Mathematics, Science, English; VI's class subjects
    ''' (max 100, pass 35) copied to VII; exam type Term; exams "Unit Test 1" (copied to VII) and
    ''' "Term 1" for VI, each with grade bands A/B/C.
    ''' </summary>
    Private Shared Function SchoolWithExams() As MainMenuForm
        Dim menu As MainMenuForm = NewSchool()
        Dim s As frmschoolname = OpenFromMenu(Of frmschoolname)(menu, "Setup", "Settings")
        ' Pages are chosen by index: page 2 holds the subject list, page 5 the class subjects and
        ' page 6 the exam types and names, as the controls used on each show.
        s.TabControl1.SelectedIndex = 2
        ' Controls.Find searches nested controls too, so the grid is found wherever it sits on the
        ' page; the new subjects are added to its DataTable as rows of two columns.
        Dim list As DataTable = CType(CType(s.Controls.Find("SubjectListDataGridView", True)(0), GridFix.EntryGrid).DataSource, DataTable)
        list.Rows.Add("Mathematics", "Mat") : list.Rows.Add("Science", "Sci") : list.Rows.Add("English", "Eng")
        s.SaveSubjectButton.PerformClick()
        Assert.Equal("Data Saved", s.MessageLabel.Text)
        Assert.Equal(3, SubjectListClass.GetSubjects().Rows.Count)

        s.TabControl1.SelectedIndex = 5
        Pick(s.cmbmedium, "English")
        Pick(s.cmbyear, "VI")
        s.MoveAllButton.PerformClick()
        ' Ticking VII in the save-as list makes ButSubject save VI's subjects and copy them to
        ' VII; its question is answered Yes.
        s.SaveAsClassesListView.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "VII").Checked = True
        Yes(Sub() s.ButSubject.PerformClick())

        s.TabControl1.SelectedIndex = 6
        ' The exam type controls are hidden in the designer (first commit); their Save still works.
        s.ExamTypeTextBox.Text = "Term"
        ' PerformClick does nothing on a button that cannot be selected, such as a hidden one, so
        ' OnClick is raised directly.
        Raise(s.Button12, "OnClick", EventArgs.Empty)
        Assert.Equal("Term", s.ExamTypesListView.Items(0).SubItems(1).Text)
        Pick(s.MediumComboBox, "English")
        Pick(s.ClassComboBox, "VI")
        For Each exam As String In {"Unit Test 1", "Term 1"}
            s.ExamNameTextBox.Text = exam
            s.MaxMarksTextBox.Text = "100"
            Dim grades As DataTable = CType(s.GradesDataGridView.DataSource, DataTable)
            ' Bands are added only to an empty grid, so a grid that still holds rows when the
            ' second exam is typed is saved as it stands.
            If grades.Rows.Count = 0 Then
                ' The bands are A from 75 to 100 per cent, B from 50 to 74.99 and C from 0 to
                ' 49.99.
                For Each band As Object() In {New Object() {75, 100, "A"}, New Object() {50, 74.99, "B"}, New Object() {0, 49.99, "C"}}
                    Dim g As DataRow = grades.NewRow()
                    g("PerFrom") = band(0) : g("PerTo") = band(1) : g("gra") = band(2)
                    grades.Rows.Add(g)
                Next
            End If
            ' VII is ticked only for Unit Test 1, so only that exam is copied to VII.
            s.SaveAsClasses2ListView.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "VII").Checked = (exam = "Unit Test 1")
            s.SaveExamNamesButton.PerformClick()
        Next
        s.Close()
        Return menu
    End Function

    <Fact>
    Public Sub ExamSetupMakesSubjectsExamTypesAndExamsWithGradesAndCopiesThem()
        SchoolWithExams()
        Dim vii As DataTable = SubjectListClass.GetSubjectsByClass("English", "VII")
        ' The subjects copied to VII keep VI's order and its max and pass marks.
        Assert.Equal("Mathematics Science English", String.Join(" ", vii.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("SUBJECT")))))
        Assert.Equal(100, CInt(vii.Rows(0)("MaxMarks")))
        Assert.Equal(35, CInt(vii.Rows(0)("passMarks")))
        Assert.Equal("Unit Test 1 Term 1", String.Join(" ", ExamNamesClass.ExamNamesByClass("VI", "English").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("examName")))))
        Dim copied As DataTable = ExamNamesClass.ExamNamesByClass("VII", "English")
        ' Single fails unless exactly one exam reached VII, and its grade bands came with it.
        Assert.Equal("Unit Test 1", CStr(copied.Rows.Cast(Of DataRow)().Single()("examName")))
        Assert.Equal("A", CStr(ExamNamesClass.ExamGrades(CStr(copied.Rows(0)("id"))).Rows(0)("gra")))
    End Sub

    ' Unit Test 1 marks in Mathematics, Science, English; Dev (104) is absent in Science.
    Private Shared ReadOnly UnitTest1 As New Dictionary(Of String, Object()) From {
        {"101", {90, 85, 80}}, {"102", {60, 55, 70}}, {"103", {40, 30, 45}}, {"104", {20, Nothing, 50}}}

    ''' <summary>Marks View, Details of section A, class-wise entry of Unit Test 1 (these marks, or UnitTest1's) in the dialog it opens.</summary>
    Private Shared Function SchoolWithMarks(Optional ByVal entered As Dictionary(Of String, Object()) = Nothing) As MainMenuForm
        Dim menu As MainMenuForm = SchoolWithExams()
        Dim v As MarksEntryViewForm = OpenFromMenu(Of MarksEntryViewForm)(menu, "Marks", "Marks View")
        Pick(v.MediumComboBox, "English")
        Pick(v.ClassComboBox, "VI")
        v.ExamComboBox.Text = "Unit Test 1"
        v.ViewButton.PerformClick()
        ' Subject ids in stored order (Mathematics, Science, English) line up with the three marks
        ' of each student; the entry grid names its columns "S_" plus the id, and "S_" plus the id
        ' plus "attn" for attendance.
        Dim ids() As Object = SubjectListClass.GetSubjectsByClass("English", "VI").Rows.Cast(Of DataRow)().Select(Function(r) r("ID")).ToArray()
        ' The Details cell of the first row (section A) is made current before its content click
        ' is raised.
        v.MarksViewDataGridView.CurrentCell = v.MarksViewDataGridView.Rows(0).Cells("Details")
        Dialogs(Sub(d)
                      If TypeOf d Is MarksEntryForm Then
                          Dim m As MarksEntryForm = CType(d, MarksEntryForm)
                          For Each dr As DataRow In CType(m.StudentsClassDataGridView.DataSource, DataTable).Rows
                              For i As Integer = 0 To 2
                                  ' If(entered, UnitTest1) takes the caller's marks when given and
                                  ' the defaults otherwise; a Nothing mark is stored as DBNull
                                  ' with attendance "A", and any other mark is stored with "P".
                                  Dim mark As Object = If(entered, UnitTest1)(CStr(dr("admin_no1")))(i)
                                  dr("S_" & ids(i)) = If(mark, DBNull.Value)
                                  dr("S_" & ids(i) & "attn") = If(mark Is Nothing, "A", "P")
                              Next
                          Next
                          ' Save is confirmed Yes and the entry form is closed inside the handler,
                          ' so the view form is done once the click returns.
                          Yes(Sub() m.SaveButton.PerformClick())
                          m.Close()
                      End If
                  End Sub, Sub() Raise(v.MarksViewDataGridView, "OnCellContentClick", New DataGridViewCellEventArgs(v.MarksViewDataGridView.Columns("Details").Index, 0)))
        v.Close()
        Return menu
    End Function

    <Fact>
    Public Sub MarksViewShowsEntryBySectionAndClassEntrySavesMarksAndAbsentees()
        Dim menu As MainMenuForm = SchoolWithExams()
        Dim v As MarksEntryViewForm = OpenFromMenu(Of MarksEntryViewForm)(menu, "Marks", "Marks View")
        Pick(v.MediumComboBox, "English")
        Pick(v.ClassComboBox, "VI")
        v.ExamComboBox.Text = "Unit Test 1"
        v.ViewButton.PerformClick()
        ' Before any marks are entered, section A's row shows "N" in its first subject column.
        Assert.Equal("A", v.MarksViewDataGridView.Rows(0).Cells(0).Value)
        Assert.Equal("N", v.MarksViewDataGridView.Rows(0).Cells(1).Value)
        SchoolWithMarks()
        ' SchoolWithMarks builds its own school and menu, so the view is reopened from the most
        ' recently opened main menu.
        v = OpenFromMenu(Of MarksEntryViewForm)(Application.OpenForms.OfType(Of MainMenuForm)().Last(), "Marks", "Marks View")
        Pick(v.MediumComboBox, "English")
        Pick(v.ClassComboBox, "VI")
        v.ExamComboBox.Text = "Unit Test 1"
        v.ViewButton.PerformClick()
        ' After entry, each of the three subject columns reads "Y".
        Assert.Equal("Y Y Y", String.Join(" ", Enumerable.Range(1, 3).Select(Function(i) CStr(v.MarksViewDataGridView.Rows(0).Cells(i).Value))))
        Dim examId As Integer = CInt(ExamNamesClass.ExamNamesByClass("VI", "English").Rows(0)("id"))
        ' Rows(1) is Science in stored order; Dev's absence is stored as attendance "A" with no
        ' mark.
        Dim science As Integer = CInt(SubjectListClass.GetSubjectsByClass("English", "VI").Rows(1)("ID"))
        Dim dev As DataRow = MarksClass.GetExamStudentsBySubject("English", "VI", "A", science, examId).Tables("Students").Select("admin_no1='104'")(0)
        Assert.Equal("A", dev("attn"))
        Assert.True(IsDBNull(dev("Marks")))
    End Sub

    <Fact>
    Public Sub MarksEntryBySubjectAndByStudentThenDeletes()
        Dim menu As MainMenuForm = SchoolWithExams()
        Dim exams As DataTable = ExamNamesClass.ExamNamesByClass("VI", "English")
        Dim m As New MarksEntryForm
        ' Rows(1) of VI's exams is Term 1; the form is opened directly, with medium, class,
        ' section and exam set through its fields.
        m.myMedium = "English" : m.myCls = "VI" : m.mySec = "A" : m.myExamId = CInt(exams.Rows(1)("id"))
        m.Show()
        m.SubjectWiseRadioButton.Checked = True
        Pick(m.SubjectComboBox, "Mathematics")
        Dim rows As DataTable = CType(m.StudentsSubjDataGridView.DataSource, DataTable)
        Assert.Equal(4, rows.Rows.Count)
        For Each dr As DataRow In rows.Rows
            ' Marks follow the roll number, giving 60, 70, 80 and 90, so Dev (roll 4) gets 90.
            dr("Marks") = 50 + 10 * CInt(dr("RollNo")) : dr("attn") = "P"
        Next
        Yes(Sub() m.SaveButton.PerformClick())
        Dim examId As Integer = CInt(exams.Rows(1)("id"))
        Dim maths As Integer = CInt(SubjectListClass.GetSubjectsByClass("English", "VI").Rows(0)("ID"))
        Assert.Equal(90.0, CDbl(MarksClass.GetExamStudentsBySubject("English", "VI", "A", maths, examId).Tables("Students").Select("admin_no1='104'")(0)("Marks")))

        ' One student, all subjects.
        m.StudentRadioButton.Checked = True
        m.AdminNoTextBox.Text = "101"
        ' Leave looks up 101 (Anu); the checks below pass the value left in the box's Tag as the
        ' student.
        Raise(m.AdminNoTextBox, "OnLeave", EventArgs.Empty)
        Pick(m.ExamComboBox, "Term 1")
        Dim subjects As DataTable = CType(m.StudentsDataGridView.DataSource, DataTable)
        Assert.Equal(3, subjects.Rows.Count)
        ' Anu's Mathematics mark from the subject-wise entry, 60, shows in the first subject row.
        Assert.Equal(60.0, CDbl(subjects.Rows(0)("Marks")))
        ' Science gets 77, and English is marked absent with no mark.
        subjects.Rows(1)("Marks") = 77 : subjects.Rows(1)("attn") = "P"
        subjects.Rows(2)("attn") = "A"
        Yes(Sub() m.SaveButton.PerformClick())
        Dim anu As DataTable = MarksClass.GetExamByStudents("English", "VI", examId, CInt(m.AdminNoTextBox.Tag), False).Tables("Students")
        Assert.Equal(77.0, CDbl(anu.Rows(1)("Marks")))
        Assert.Equal("A", anu.Rows(2)("attn"))

        ' Deleting by student, then by subject, then the class.
        Yes(Sub() m.DeleteButton.PerformClick())
        ' Deleting by student clears Anu's marks for this exam, so her Mathematics row reads
        ' DBNull.
        Assert.True(IsDBNull(MarksClass.GetExamByStudents("English", "VI", examId, CInt(m.AdminNoTextBox.Tag), False).Tables("Students").Rows(0)("Marks")))
        m.SubjectWiseRadioButton.Checked = True
        Pick(m.SubjectComboBox, "Mathematics")
        Yes(Sub() m.DeleteButton.PerformClick())
        ' Deleting by subject then clears Mathematics for every student of the section.
        Assert.True(MarksClass.GetExamStudentsBySubject("English", "VI", "A", maths, examId).Tables("Students").Rows.Cast(Of DataRow)().All(Function(r) IsDBNull(r("Marks"))))
        m.Close()
    End Sub

    <Fact>
    Public Sub MarksGradesCountStudentsInEachGradeBySection()
        Dim menu As MainMenuForm = SchoolWithMarks()
        Dim f As MarksGradesForm = OpenFromMenu(Of MarksGradesForm)(menu, "Marks", "Marks Grades")
        Pick(f.MediumComboBox, "English")
        Pick(f.ClassComboBox, "VI")
        f.ExamComboBox.Text = "Unit Test 1"
        f.ViewButton.PerformClick()
        ' Anu 85% is A, Babu 61.7% is B; Chitra (Science below the pass mark) and Dev (absent) fail.
        Dim row As DataGridViewRow = f.MarksGradeDataGridView.Rows(0)
        Assert.Equal("A", row.Cells(1).Value)
        ' Cells 2 to 5 count students per band and then the fails. Anu's 255 and Babu's 185 out of
        ' 300 give one A and one B, there is no C, and Chitra and Dev make two fails.
        Assert.Equal("1 1 0 2", String.Join(" ", Enumerable.Range(2, 4).Select(Function(i) CStr(row.Cells(i).Value))))
        Assert.Equal("A B C", String.Join(" ", Enumerable.Range(2, 3).Select(Function(i) f.MarksGradeDataGridView.Columns(i).HeaderText)))
    End Sub

    <Fact>
    Public Sub ProgressCardsRankTheClassAndPrintACardEach()
        Dim menu As MainMenuForm = SchoolWithMarks()
        Dim f As MarksProgressCardForm = OpenFromMenu(Of MarksProgressCardForm)(menu, "Marks", "Progress Cards")
        Pick(f.MediumComboBox, "English")
        Pick(f.ClassComboBox, "VI")
        f.ExamComboBox.Text = "Unit Test 1"
        ' Only section A is ticked, and Rank order lists passed students by rank before the fails.
        f.SectionsListBox.SetItemChecked(f.SectionsListBox.Items.IndexOf("A"), True)
        f.OrderByComboBox.Text = "Rank"
        f.ViewButton.PerformClick()
        Dim rows As IEnumerable(Of DataGridViewRow) = f.StudentsDataGridView.Rows.Cast(Of DataGridViewRow)()
        ' Anu and Babu rank 1 and 2; Chitra fails on her Science 30 and Dev on his absence, so
        ' neither gets a rank. A DBNull rank is shown as empty.
        Assert.Equal("101:A:1 102:B:2 103:Fail: 104:Fail:", String.Join(" ", rows.Select(Function(r) r.Cells("admin_no1").Value & ":" & r.Cells("Grade").Value & ":" & CStr(If(IsDBNull(r.Cells("Rank").Value), "", r.Cells("Rank").Value)))))
        Assert.Equal("Passed: 2", f.PassLabel.Text)
        Assert.Equal("Absents: 1", f.AbsentLabel.Text)
        ' The old report file is removed first, so the file read afterwards can only come from
        ' this print.
        IO.File.Delete(AppFile("Report.txt"))
        f.PrintButton.PerformClick()
        Dim cards As String = IO.File.ReadAllText(AppFile("Report.txt"))
        ' Splitting on "Progress Card" yields one more part than there are cards, hence the minus
        ' one: four cards for four students.
        Assert.Equal(4, cards.Split(New String() {"Progress Card"}, StringSplitOptions.None).Length - 1)
        Assert.Contains("Rank: 1", cards)
    End Sub

    <Fact>
    Public Sub ProgressCardsCountTheAbsentsOfTheTickedSectionOnly()
        Dim menu As MainMenuForm = SchoolWithMarks()
        Dim sections As DataSet = ClsClass.GetSections()
        sections.Tables(0).Rows.Add("B")
        ClsClass.SaveSections(sections)
        ' Esha is in VI-B with no marks, and only A is ticked, so the absent count stays at Dev's
        ' one.
        AddStudent("105", "Esha", "B", 1) ' in VI-B, with no marks
        Dim f As MarksProgressCardForm = OpenFromMenu(Of MarksProgressCardForm)(menu, "Marks", "Progress Cards")
        Pick(f.MediumComboBox, "English")
        Pick(f.ClassComboBox, "VI")
        f.ExamComboBox.Text = "Unit Test 1"
        f.SectionsListBox.SetItemChecked(f.SectionsListBox.Items.IndexOf("A"), True)
        f.ViewButton.PerformClick()
        Assert.Equal(4, f.StudentsDataGridView.RowCount)
        Assert.Equal("Absents: 1", f.AbsentLabel.Text)
    End Sub

    ''' <summary>Exam Entry of a Term exam of VI-A in the subject on Day1, then Marks Entry showing its students.</summary>
    Private Shared Function OldMarksEntry(ByVal menu As MainMenuForm, ByVal subject As String, Optional ByVal sec As String = "A") As frmMarksEntry
        Dim ex As frmExamEntry = OpenFromMenu(Of frmExamEntry)(menu, "Marks", "Exam Entry")
        ex.cmbmedium.Text = "English" : ex.CMBCLASS.Text = "VI" : ex.cmbsec.Text = sec
        ' Click is raised on the subject combo, as a user opens it, before its text is set.
        Raise(ex.cmbsubject, "OnClick", EventArgs.Empty)
        ex.cmbsubject.Text = subject
        Pick(ex.cmbexam, "Term")
        ex.dtdoe.Value = Day1 : ex.txtmaxmarks.Text = "100"
        ' The exam entry's confirmation is answered OK. Marks Entry is then given the same medium,
        ' class, section, subject, exam type, date and max marks, so Butshow finds this exam.
        Dialogs(Sub(d) d.DialogResult = DialogResult.OK, Sub() ex.Butshow.PerformClick())
        ex.Close()
        Dim me1 As frmMarksEntry = OpenFromMenu(Of frmMarksEntry)(menu, "Marks", "Marks Entry")
        me1.cmbmedium.Text = "English" : me1.CMBCLASS.Text = "VI" : me1.cmbsec.Text = sec
        Raise(me1.cmbsubject, "OnClick", EventArgs.Empty)
        me1.cmbsubject.Text = subject
        me1.cmbexam.Text = "Term" : me1.dtdoe.Value = Day1 : me1.txtmaxmarks.Text = "100"
        me1.Butshow.PerformClick()
        Return me1
    End Function

    <Fact>
    Public Sub OldMarksEntryDoesNotOpenTheMarksOfANewExam()
        Dim menu As MainMenuForm = SchoolWithMarks()
        Dim rows As DataTable = CType(OldMarksEntry(menu, "Mathematics").StudentsDataGridView.DataSource, DataTable)
        Assert.Equal(4, rows.Rows.Count)
        ' The new Term exam has no marks yet; the Unit Test 1 marks entered through the new forms
        ' do not show in it.
        Assert.True(rows.Rows.Cast(Of DataRow)().All(Function(r) IsDBNull(r("marks"))))
    End Sub

    <Fact>
    Public Sub OldMarksEntryRanksTheShownExamSectionWiseAndClassWise()
        Dim menu As MainMenuForm = SchoolWithExams()
        Dim sections As DataSet = ClsClass.GetSections()
        sections.Tables(0).Rows.Add("B")
        ClsClass.SaveSections(sections)
        AddStudent("105", "Esha", "B", 1) : AddStudent("106", "Farid", "B", 2)
        ' Section B: Farid's mark is left blank.
        Dim me2 As frmMarksEntry = OldMarksEntry(menu, "Mathematics", "B")
        ' Esha gets 70, and Farid's cell stays DBNull.
        CType(me2.StudentsDataGridView.DataSource, DataTable).Select("admin_no1='105'")(0)("marks") = 70
        me2.Button2.PerformClick()
        Assert.Equal("Data Saved", me2.MessageLabel.Text)
        me2.Close()
        Dim me1 As frmMarksEntry = OldMarksEntry(menu, "Mathematics")
        ' Opened from the menu, its selections are the user's to make.
        Assert.True({me1.CMBCLASS, me1.cmbsec, me1.cmbsubject, me1.cmbexam, me1.cmbmedium, CType(me1.dtdoe, Control)}.All(Function(c) c.Enabled))
        For Each dr As DataRow In CType(me1.StudentsDataGridView.DataSource, DataTable).Rows
            ' The array is indexed by admission number minus 101: Anu 90, Babu 60, Chitra 30, Dev
            ' 50.
            dr("marks") = {90, 60, 30, 50}(CInt(dr("admin_no1")) - 101)
        Next
        me1.Button2.PerformClick()
        me1.Butshow.PerformClick()
        ' Esha's class of the year before is not ranked with this year's.
        Sql("insert into Adm_StudentClasses(admin_no1, academicyear, grp, yea, sec) values('105', '2025-26', 'No', 'V', 'A')").ExecuteNonQuery()
        For Each item As ToolStripMenuItem In {me1.SectionWiseRankingToolStripMenuItem, me1.ClassWiseRankingToolStripMenuItem}
            Dim ranks As String = Nothing
            Dialogs(Sub(f)
                        Dim v As frmMarksView = CType(f, frmMarksView)
                        ranks = String.Join(" ", v.ListView3.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & ":" & i.SubItems(4).Text)) & " absent " & v.txtabsent.Text
                        f.Close()
                    End Sub, Sub() item.PerformClick())
            ' Section-wise ranks only A: 90, 60 and 50 take places 1 to 3, and 30 is under the
            ' pass mark. Class-wise adds B, where Esha's 70 comes second and Farid's blank mark
            ' fails.
            Assert.Equal(If(item Is me1.SectionWiseRankingToolStripMenuItem, "101:1 102:2 104:3 103:Fail", "101:1 105:2 102:3 104:4 103:Fail 106:Fail") & " absent 0", ranks)
        Next
    End Sub

    <Fact>
    Public Sub OldSystemExamsMarksAndProgressReports()
        Dim menu As MainMenuForm = SchoolWithExams()
        ' School grade bands (settings, GRADES tab) for the old reports.
        Dim s As frmschoolname = OpenFromMenu(Of frmschoolname)(menu, "Setup", "Settings")
        s.TabControl1.SelectedIndex = 4
        Dim bands As DataTable = CType(CType(s.Controls.Find("MarksGradeDataGridView", True)(0), GridFix.EntryGrid).DataSource, DataTable)
        ' The first column is left Nothing; A starts at 75 per cent and B runs from 35 to 74.99.
        bands.Rows.Add(Nothing, 75, 100, "A") : bands.Rows.Add(Nothing, 35, 74.99, "B")
        s.Button8.PerformClick()
        s.Close()
        Dim marks As New Dictionary(Of String, Integer()) From {{"Mathematics", {90, 60, 30, 50}}, {"Science", {80, 70, 40, 20}}}
        For Each subject As String In marks.Keys
            Dim me1 As frmMarksEntry = OldMarksEntry(menu, subject)
            Dim rows As DataTable = CType(me1.StudentsDataGridView.DataSource, DataTable)
            Assert.Equal(4, rows.Rows.Count)
            For Each dr As DataRow In rows.Rows
                ' Same indexing as above: Mathematics 90, 60, 30, 50 and Science 80, 70, 40, 20
                ' for admission numbers 101 to 104.
                dr("marks") = marks(subject)(CInt(dr("admin_no1")) - 101)
            Next
            me1.Button2.PerformClick()
            Assert.Equal("Data Saved", me1.MessageLabel.Text)
            me1.Close()
        Next
        Dim pv As frmProgressView = OpenFromMenu(Of frmProgressView)(menu, "Marks", "Progress Reports")
        pv.cmbmedium.Text = "English" : pv.CMBCLASS.Text = "VI" : pv.cmbsec.Text = "A"
        pv.Button1.PerformClick()
        Assert.Equal(4, pv.ListView3.Items.Count)
        pv.AllCheckBox.Checked = True
        pv.CheckBox2.Checked = True
        pv.dtfr.Value = Day1 : pv.dtto.Value = Day3
        IO.File.Delete(AppFile("Report.txt"))
        pv.ButpROGRESS.PerformClick()
        Dim report As String = IO.File.ReadAllText(AppFile("Report.txt"))
        ' The report is split at line feeds; Anu's Mathematics line ends with grade A and rank 1,
        ' and Chitra's line with 30 reads Fail.
        Dim lines() As String = report.Split(ControlChars.Lf)
        Assert.Contains(lines, Function(l) l.Contains("Mathematics") AndAlso l.Contains(" 90 ") AndAlso l.TrimEnd().EndsWith("A      1"))
        Assert.Contains(lines, Function(l) l.Contains("Mathematics") AndAlso l.Contains(" 30 ") AndAlso l.Contains("Fail"))

        ' Exam-wise for Term: a Mathematics exam of another type in the range counts neither in
        ' max marks nor in the mark, so Babu (60 and 70 of 100) passes and is ranked second.
        s = OpenFromMenu(Of frmschoolname)(menu, "Setup", "Settings")
        s.TabControl1.SelectedIndex = 6 : s.ExamTypeTextBox.Text = "Half Yearly"
        Raise(s.Button12, "OnClick", EventArgs.Empty)
        s.Close()
        Dim ex As frmExamEntry = OpenFromMenu(Of frmExamEntry)(menu, "Marks", "Exam Entry")
        ex.cmbmedium.Text = "English" : ex.CMBCLASS.Text = "VI" : ex.cmbsec.Text = "A"
        Raise(ex.cmbsubject, "OnClick", EventArgs.Empty)
        ex.cmbsubject.Text = "Mathematics" : Pick(ex.cmbexam, "Half Yearly")
        ex.dtdoe.Value = Day2 : ex.txtmaxmarks.Text = "100"
        ' The Half Yearly Mathematics exam falls on Day2, inside the Day1 to Day3 range of the
        ' report.
        Dialogs(Sub(d) d.DialogResult = DialogResult.OK, Sub() ex.Butshow.PerformClick())
        pv.CheckBox1.Checked = True : pv.cmbexam.Text = "Term"
        pv.ButpROGRESS.PerformClick()
        ' Pages are split at form feeds, Chr(12); Single needs exactly one page naming Babu.
        Dim babu As String = IO.File.ReadAllText(AppFile("Report.txt")).Split(Chr(12)).Single(Function(p) p.Contains("Babu"))
        ' Anu's 90 and 80 make 170 out of 200, ahead of Babu's 130, so Babu is second.
        Assert.Contains("Rank: 2", babu)
    End Sub

    ''' <summary>Runs the action, typing the texts into the input boxes it asks, in order.</summary>
    Private Shared Sub Typing(ByVal action As Action, ByVal ParamArray texts() As String)
        ' The queue hands out the texts in the order given, one per input box.
        Dim typed As New Queue(Of String)(texts)
        Dialogs(Sub(f)
                    If typed.Count = 0 Then Exit Sub ' a message box, answered by the caller
                    ' Each input box is expected to hold exactly one TextBox; Single fails
                    ' otherwise.
                    f.Controls.OfType(Of TextBox)().Single().Text = typed.Dequeue()
                    f.DialogResult = DialogResult.OK
                End Sub, action)
    End Sub

    <Fact>
    Public Sub SectionsAverageGraphDrawsEachSubjectOfAnExam()
        Dim menu As MainMenuForm = SchoolWithMarks()
        Dim graph As MarksGraphForm = Nothing
        ' The menu item asks for class, medium and exam in three input boxes before the graph
        ' opens.
        Typing(Sub() graph = OpenFromMenu(Of MarksGraphForm)(menu, "Marks", "Sections Average Graph"), "VI", "English", "Unit Test 1")
        Assert.Equal("Sections Average Marks", graph.Text)
        ' There is one X label per section, and only A exists here.
        Assert.Equal({"A"}, graph.ZedGraphControl1.GraphPane.XAxis.Scale.TextLabels)
        Dim bars As List(Of ZedGraph.BarItem) = graph.ZedGraphControl1.GraphPane.CurveList.OfType(Of ZedGraph.BarItem)().ToList()
        Assert.Equal({"Mathematics", "Science", "English"}, bars.Select(Function(b) b.Label.Text).ToArray())
        ' Mathematics in section A: (90 + 60 + 40 + 20) / 4 = 52.5.
        Assert.Equal(52.5, bars(0).Points(0).Y, 1)
    End Sub

    <Fact>
    Public Sub ExamsAverageGraphDrawsEachExamOfASection()
        Dim menu As MainMenuForm = SchoolWithMarks()
        Dim graph As MarksGraphForm = Nothing
        Typing(Sub() graph = OpenFromMenu(Of MarksGraphForm)(menu, "Marks", "Exams Average Graph"), "VI", "English", "A")
        Assert.Equal("Exams Average Marks", graph.Text)
        Dim bars As List(Of ZedGraph.BarItem) = graph.ZedGraphControl1.GraphPane.CurveList.OfType(Of ZedGraph.BarItem)().ToList()
        ' The first bar series has Unit Test 1 at 52.5 and Term 1 at 0, since Term 1 has no marks.
        Assert.Equal({52.5, 0.0}, {bars(0).Points(0).Y, bars(0).Points(1).Y})
    End Sub

    <Fact>
    Public Sub AverageGraphsLeaveOutAnAbsenteeOfTheFirstStoredRow()
        ' Anu (101), whose marks are stored first, is absent in Science.
        Dim menu As MainMenuForm = SchoolWithMarks(New Dictionary(Of String, Object()) From {{"101", {90, Nothing, 80}}, {"102", {60, 55, 70}}, {"103", {40, 30, 45}}, {"104", {20, 25, 50}}})
        Dim sections As MarksGraphForm = Nothing, exams As MarksGraphForm = Nothing
        Typing(Sub() sections = OpenFromMenu(Of MarksGraphForm)(menu, "Marks", "Sections Average Graph"), "VI", "English", "Unit Test 1")
        Typing(Sub() exams = OpenFromMenu(Of MarksGraphForm)(menu, "Marks", "Exams Average Graph"), "VI", "English", "A")
        ' Both graphs are checked on their second bar series, Science: 110 / 3 = 36.67, with the
        ' absentee left out rather than counted as zero, which would give 27.5.
        For Each graph As MarksGraphForm In {sections, exams}
            ' Science: the mean of 55, 30 and 25.
            Assert.Equal(36.67, graph.ZedGraphControl1.GraphPane.CurveList.OfType(Of ZedGraph.BarItem)().ElementAt(1).Points(0).Y, 2)
        Next
    End Sub

    <Fact>
    Public Sub ExamsAverageGraphLeavesOnAnEmptyAnswer()
        Dim menu As MainMenuForm = StartAsAdmin()
        ' Empty answers to all three boxes end with no message and no graph form open.
        Assert.Empty(Answering(Sub() Typing(Sub() OpenFromMenu(Of MainMenuForm)(menu, "Marks", "Exams Average Graph"), "", "", "")))
        Assert.Empty(Application.OpenForms.OfType(Of MarksGraphForm)())
    End Sub

    <Fact>
    Public Sub ExamWiseProgressCardsSayWhenTheClassHasNoExam()
        Dim menu As MainMenuForm = NewSchool()
        ' A class with no exam gives a single message naming the class and medium.
        Assert.Equal({"No exam found for class VI (English)"}, Answering(Sub() Typing(Sub() OpenFromMenu(Of MainMenuForm)(menu, "Marks", "Exam-wise Progress Cards"), "VI", "English", "A")))
    End Sub

    <Fact>
    Public Sub SectionsAverageGraphSaysWhenTheClassHasNoSuchExam()
        Dim menu As MainMenuForm = SchoolWithExams()
        Assert.Equal({"No exam Term 9 found for class VI (English)"}, Answering(Sub() Typing(Sub() OpenFromMenu(Of MainMenuForm)(menu, "Marks", "Sections Average Graph"), "VI", "English", "Term 9")))
        Assert.Empty(Application.OpenForms.OfType(Of MarksGraphForm)())
    End Sub

    <Fact>
    Public Sub ExamWiseProgressCardsAreAPdfWithTheWindowPrintType()
        Dim menu As MainMenuForm = SchoolWithMarks()
        ' With LaserPrint set, the cards come out as a PDF, checked by the file's %PDF header.
        LaserPrint = True
        IO.File.Delete(AppFile("Report.pdf"))
        Typing(Sub() menu.MenuStrip1.Items.Cast(Of ToolStripMenuItem)().First(Function(i) i.Text = "Marks").DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Exam-wise Progress Cards").PerformClick(), "VI", "English", "A")
        Assert.StartsWith("%PDF", IO.File.ReadAllText(AppFile("Report.pdf")))
    End Sub

    <Fact>
    Public Sub MarksAnalysisCallsRunOnTheSchema()
        SchoolWithMarks()
        Dim exams As String = String.Join(",", ExamNamesClass.ExamNamesByClass("VI", "English").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("id"))))
        Dim examId As Integer = CInt(exams.Split(","c)(0))
        Dim subjects As DataTable = SubjectListClass.GetSubjectsByClass("English", "VI")
        Dim subs As String = String.Join(",", subjects.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ID"))))
        ' Each runs on the schema and lists the class's four students (or the three subjects).
        Assert.Equal(4, MarksClass.ClassSectionsAverage_Report("English", "VI", examId, False, subs, "'A'").Tables(0).Rows.Count)
        Assert.Equal(4, MarksClass.ExamWiseAverage_Report("English", "VI", "A", False, subs, exams).Tables(0).Rows.Count)
        Assert.Equal(3, MarksClass.ExamWiseStudentAverage_Report("English", "VI", "A", 1, False, subs, exams).Tables(0).Rows.Count)
        Assert.Equal(4, MarksClass.SubjectPerformance_Report("English", "VI", "A", exams, CInt(subjects.Rows(0)("ID")), "Rank").Tables(0).Rows.Count)
        Dim cards As DataSet = MarksClass.ExamWiseAllStudentsAverage_Report("English", "VI", "'A'", exams, "Rank", False, subs, False, ReportType.Both)
        Assert.Equal(4, cards.Tables(0).Rows.Count)
        IO.File.Delete(AppFile("Report.pdf"))
        ' The PDF is made straight from the report DataSet, without opening a form.
        IntimationSlips_PDFClass.GenerateProgressCards(cards, ReportType.Both, 2)
        Assert.StartsWith("%PDF", IO.File.ReadAllText(AppFile("Report.pdf")))
    End Sub

End Class
