Imports System.IO
Imports System.Reflection
''' <summary>Admissions, students and certificates, on four students admitted as the admission form does.</summary>
Public Class StudentsTests

    ''' <summary>Classes I and II, sections A and B, medium and religions; four students (admission nos 1-4).</summary>
    Private Shared Function School() As MainMenuForm
        Dim menu As MainMenuForm = StartAsAdmin()
        For Each v As String In {"I", "II"} : Sql("insert into cls values(?)", v).ExecuteNonQuery() : Next
        For Each v As String In {"A", "B"} : Sql("insert into sec values(?)", v).ExecuteNonQuery() : Next
        For Each v As String In {"Hindu", "Christian"} : Sql("insert into religion values(?)", v).ExecuteNonQuery() : Next
        Sql("insert into MEDIUM values('English')").ExecuteNonQuery()
        Admit("1", "Asha", "Female", "I", "A", New Date(2019, 5, 14), "Hindu", "OC", "Ravi Rao")
        Admit("2", "Anil", "Male", "I", "A", New Date(2019, 8, 20), "Christian", "BC", "Kumar Swamy")
        Admit("3", "Chitra", "Female", "I", "B", New Date(2019, 5, 14), "Hindu", "BC", "Mohan Das")
        Admit("4", "Deepak", "Male", "II", "A", New Date(2018, 1, 2), "Hindu", "OC", "Ajit Singh")
        Return menu
    End Function

    ''' <summary>StudentAdminClass.Insert and ParentInfoClass.Insert_Modify, with every text field filled as the form's boxes give it.</summary>
    Private Shared Sub Admit(ByVal no As String, ByVal name As String, ByVal gender As String, ByVal cls As String, ByVal sec As String, ByVal dob As Date, ByVal religion As String, ByVal category As String, ByVal father As String)
        ' Every admission shares the same admission and effect date, group "Gen", medium English,
        ' last name "K" and status "A". Both yea and Admission_For take the class. The category
        ' property is always "DayScholar", while the OC/BC code passed as category is stored in
        ' nationality, which the class-strength tests count as caste category.
        Dim s As New StudentAdminClass_Properties With {.admin_no1 = no, .academicyear = acadamicyear, .admindate = New Date(2026, 4, 2), .Admission_For = cls,
            .joinedclass = cls, .first_name = name, .last_name = "K", .gender = gender, .dob = dob, .effect_date = New Date(2026, 4, 2), .grp = "Gen", .yea = cls,
            .sec = sec, .medium = "English", .category = "DayScholar", .religion = religion, .nationality = category, .status = "A", .Photo = New Byte() {}}
        Dim p As New ParentInfoClass_Properties With {.admin_no1 = no, .fat_Name = father}
        ' Reflection sets every writable String property still left Nothing to "" on both objects,
        ' so the insert gets empty text rather than null for fields the test never names. Date,
        ' Byte() and other non-String properties keep what the initializers gave them.
        For Each o As Object In New Object() {s, p}
            For Each pi As PropertyInfo In o.GetType().GetProperties()
                If pi.PropertyType Is GetType(String) AndAlso pi.CanWrite AndAlso pi.GetValue(o) Is Nothing Then pi.SetValue(o, "")
            Next
        Next
        ' Both inserts must report one affected row. A repeated admission number or a failed
        ' insert stops the test here, before the parent row is written.
        Assert.Equal(1, StudentAdminClass.Insert(s))
        ' The parent row is keyed by the same admission number, which is how the certificate tests
        ' find the father for a typed or picked student.
        Assert.Equal(1, ParentInfoClass.Insert_Modify(p))
    End Sub

    ''' <summary>Runs action; each form T that it shows (modal) is handed to handle once.</summary>
    Private Shared Sub OnDialog(Of T As Form)(ByVal handle As Action(Of T), ByVal action As Action)
        ' Forms already passed to handle are kept here. The timer keeps ticking while a dialog
        ' stays open, and without this list the same form would be handled again on every tick.
        Dim done As New List(Of Form)
        ' Tick is a Windows Forms timer event, so it runs on the UI thread's message loop. A modal
        ' ShowDialog runs its own loop, so the tick still fires while action is blocked inside the
        ' dialog, which lets handle drive it.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                ' ToArray takes a snapshot of OpenForms because handle may close a
                                ' form, and that would change the collection while it is being
                                ' enumerated.
                                For Each f As T In Application.OpenForms.OfType(Of T)().ToArray()
                                    ' The Visible check skips a form that has been created but not
                                    ' yet shown, so handle only ever sees a dialog that is on
                                    ' screen.
                                    If f.Visible AndAlso Not done.Contains(f) Then done.Add(f) : handle(f)
                                Next
                            End Sub
        ' The timer starts before action, because action blocks until the modal dialog is closed.
        tm.Start()
        Try
            action()
        Finally
            ' Dispose runs even when action throws, so the timer stops ticking and cannot reach
            ' dialogs opened by later tests.
            tm.Dispose()
        End Try
    End Sub

    ''' <summary>Picks the student in PickStudentsForm (class, section A, double click) while action runs.</summary>
    Private Shared Sub Picking(ByVal admNo As String, ByVal cls As String, ByVal action As Action)
        ' Setting the class text does not fill the list by itself; raising
        ' OnSelectionChangeCommitted does, as a user's choice would. First throws if admNo is not
        ' listed, which fails the test. The double-click confirms the selected row.
        OnDialog(Of PickStudentsForm)(Sub(p)
                                          p.ClassComboBox.Text = cls
                                          Raise(p.ClassComboBox, "OnSelectionChangeCommitted")
                                          p.StudentsListView.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = admNo).Selected = True
                                          Raise(p.StudentsListView, "OnDoubleClick")
                                      End Sub, action)
    End Sub

    ''' <summary>A control that the designer keeps Private.</summary>
    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        ' With searchAllChildren set to True, Find also looks inside nested containers. Index 0
        ' throws if no control has that name, and CType throws if the control is of another type.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Returns the first-column text of each item, in the list's display order; callers sort it
    ''' where order is not under test.
    ''' </summary>
    Private Shared Function ListText(ByVal lv As ListView) As String()
        ' Returns the first-column text of each item, in the list's display order.
        Return lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>The text drawn on page 1 of Report.pdf.</summary>
    Private Shared Function PdfText() As String
        ' The file is read into bytes before it is parsed, so the reader works on memory and not
        ' on Report.pdf itself.
        Dim r As New iTextSharp.text.pdf.PdfReader(File.ReadAllBytes(AppFile("Report.pdf")))
        ' GetPageContent returns page 1's raw content stream. Decoded as ASCII, the drawn text
        ' appears inside PDF string operators such as "(text)Tj", and literal parentheses appear
        ' escaped with a backslash. Assertions on this text therefore match those forms.
        Dim s As String = Text.Encoding.ASCII.GetString(r.GetPageContent(1))
        r.Close()
        Return s
    End Function

    ''' <summary>
    ''' Values are bound in order to the ? markers. ExecuteScalar returns the first column of the
    ''' first row, or Nothing when the query finds no row, which Assert.Null relies on further down.
    ''' </summary>
    Private Shared Function Scalar(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return Sql(text, values).ExecuteScalar()
    End Function

    <Fact>
    Public Sub ReligionsAreAddedChangedAndDeletedInTheGrid()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim f As ReligionForm = OpenFromMenu(Of ReligionForm)(menu, "Setup", "Religions")
        ' Rows are added straight to the grid's bound DataTable, which stands in for typing them
        ' into the grid. The save reads that table.
        Dim t As DataTable = CType(f.ReligionDataGridView.DataSource, DataTable)
        t.Rows.Add("Hindu") : t.Rows.Add("Islam") : t.Rows.Add("Jain")
        f.ShowButton.PerformClick()
        Assert.Equal("Data Saved", f.MessageLabel.Text)
        ' Reopening the form reloads the saved rows from the database. The edit and the Delete
        ' below therefore act on stored rows, marking one row Modified and one Deleted rather than
        ' adding new rows.
        f = OpenFromMenu(Of ReligionForm)(menu, "Setup", "Religions")
        t = CType(f.ReligionDataGridView.DataSource, DataTable)
        t.Select("religion='Islam'")(0)("religion") = "Muslim"
        t.Select("religion='Jain'")(0).Delete()
        f.ShowButton.PerformClick()
        ' The saved names are sorted because the database order is not under test. Islam, renamed
        ' to Muslim, and Jain, deleted, show that both the update and the delete were saved.
        Dim saved = ReligionClass.GetReligions().Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).OrderBy(Function(x) x)
        Assert.Equal(New String() {"Hindu", "Muslim"}, saved)
    End Sub

    <Fact>
    Public Sub AdmissionNumbersListAClassAndTheTrialDoesNotSave()
        Dim f As AdminNoChangeForm = OpenFromMenu(Of AdminNoChangeForm)(School(), "Admissions", "Change Admission Numbers")
        ' With no class or section chosen, the click must produce exactly this one message.
        Assert.Equal(New String() {"Please Select All Fields"}, Answering(Sub() f.Button1.PerformClick()))
        f.cmbclass.Text = "I" : f.cmbsec.Text = "All"
        f.Button1.PerformClick()
        Dim t As DataTable = CType(f.StudentsDataGridView.DataSource, DataTable)
        Assert.Equal(New String() {"2", "1", "3"}, t.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("admin_no1"))))
        f.cmbsec.Text = "A" : f.Button1.PerformClick()
        t = CType(f.StudentsDataGridView.DataSource, DataTable)
        Assert.Equal(2, t.Rows.Count)
        ' The new number is written only to the grid's NewAdminNo column. The Button3 save is
        ' refused, and the two checks below confirm that number 2 still exists and 20 was not
        ' created.
        t.Rows(0)("NewAdminNo") = "20"
        Assert.Equal(New String() {"You can not save trail version."}, Answering(Sub() f.Button3.PerformClick()))
        Assert.True(StudentAdminClass.Found_AdminNo("2"))
        Assert.False(StudentAdminClass.Found_AdminNo("20"))
    End Sub

    <Fact>
    Public Sub RollNumbersFollowTheChosenSortAndTheTrialDoesNotSave()
        Dim f As SectionRollNoAllotmentForm = OpenFromMenu(Of SectionRollNoAllotmentForm)(School(), "Admissions", "Sections and Roll Numbers")
        ' Find is used for the combo boxes that the form keeps private; the other controls are
        ' reached directly.
        Dim sortBox As ComboBox = Find(Of ComboBox)(f, "SortComboBox")
        Find(Of ComboBox)(f, "ClassComboBox").Text = "I"
        Find(Of ComboBox)(f, "SectionComboBox").Text = "A"
        ' Raising the committed event on the section loads class I, section A: admission numbers 1
        ' and 2.
        Raise(Find(Of ComboBox)(f, "SectionComboBox"), "OnSelectionChangeCommitted")
        ' The same DataTable instance is read after each Apply, so the assertions depend on Apply
        ' writing the roll numbers into the bound table.
        Dim t As DataTable = CType(f.StudentsDataGridView.DataSource, DataTable)
        Assert.Equal(2, t.Rows.Count)
        f.StartingNoTextBox.Text = ""
        Assert.Equal(New String() {"Starting Roll No is required"}, Answering(Sub() f.ApplyButton.PerformClick()))
        f.StartingNoTextBox.Text = "5a"
        Assert.Equal(New String() {"Starting Roll No must be a number"}, Answering(Sub() f.ApplyButton.PerformClick()))
        f.StartingNoTextBox.Text = "5"
        ' Sorting by admission number with a start of 5 gives student 1 roll 5 and student 2 roll
        ' 6; each next student gets one more.
        sortBox.Text = "Admin No"
        f.ApplyButton.PerformClick()
        Assert.Equal(5, CInt(t.Select("admin_no1='1'")(0)("rollNo")))
        Assert.Equal(6, CInt(t.Select("admin_no1='2'")(0)("rollNo")))
        ' Sorting by name puts admission 2 before admission 1 alphabetically, so from a start of
        ' 1, number 2 gets roll 1 and number 1 gets roll 2.
        sortBox.Text = "Student Name"
        f.StartingNoTextBox.Text = "1"
        f.ApplyButton.PerformClick()
        Assert.Equal(1, CInt(t.Select("admin_no1='2'")(0)("rollNo")))
        Assert.Equal(2, CInt(t.Select("admin_no1='1'")(0)("rollNo")))
        ' A roll number edited and left as it was is no clash; another row's number is.
        With f.StudentsDataGridView
            ' Writing a cell's own value back and ending the edit must raise no message: a row
            ' does not clash with itself. DataGridViewCellEventArgs takes the column index first,
            ' then the row index.
            .Rows(0).Cells("rollNo").Value = .Rows(0).Cells("rollNo").Value
            Assert.Empty(Answering(Sub() Raise(f.StudentsDataGridView, "OnCellEndEdit", New DataGridViewCellEventArgs(4, 0))))
            ' Copying the other row's number into row 0 is a real clash. The message is shown and
            ' the cell is cleared to DBNull.
            .Rows(0).Cells("rollNo").Value = .Rows(1).Cells("rollNo").Value
            Assert.Equal(New String() {"Roll No already exists"}, Answering(Sub() Raise(f.StudentsDataGridView, "OnCellEndEdit", New DataGridViewCellEventArgs(4, 0))))
            Assert.Equal(DBNull.Value, .Rows(0).Cells("rollNo").Value)
        End With
        Assert.Equal(New String() {"You can not save trail version."}, Answering(Sub() f.SaveButton.PerformClick()))
        ' Whole class by section: every student of class I.
        f.SectionRadioButton.Checked = True
        Assert.Equal(3, CType(f.StudentsDataGridView.DataSource, DataTable).Rows.Count)
    End Sub

    <Fact>
    Public Sub PromotionMovesTickedStudentsOrCompletesThemAndUndoes()
        Dim menu As MainMenuForm = School()
        ' The next year's ACADEMIC row must exist, because choosing the current year fills the
        ' target year from this table.
        Sql("insert into ACADEMIC values('2027-28', ?, ?)", New Date(2027, 4, 1), New Date(2028, 3, 31)).ExecuteNonQuery()
        Dim f As frmPromotion = OpenFromMenu(Of frmPromotion)(menu, "Admissions", "Year End Process")
        ' Without a transfer type the save stops with a label message and no dialog.
        f.Button2.PerformClick()
        Assert.Equal("Please Select Transfer Type", f.MessageLabel.Text)
        f.cmbmedium.Text = "English" : f.CMBCLASS.Text = "I" : f.cmbsec.Text = "A" : f.cmbacademicyr.Text = "2026-27"
        Assert.Equal("2027-28", f.cmbacademicyr2.Text)
        f.cmbcc.Text = "Yearly Promotion"
        f.cmbclass2.Text = "II" : f.cmbsec2.Text = "B"
        ' Button6 lists the source class I-A, admission numbers 1 and 2, in ListView1.
        f.Button6.PerformClick()
        Assert.Equal(New String() {"1", "2"}, ListText(f.ListView1).OrderBy(Function(x) x))
        f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "1").Checked = True
        ' Only the ticked student is promoted. Number 1 moves to ListView2 and gets a class row
        ' for the next year with class II and section B. In this database's SQL, & joins the two
        ' texts.
        Assert.Equal(New String() {"Promotion Students Data Saved"}, Answering(Sub() f.Button2.PerformClick()))
        Assert.Equal(New String() {"2"}, ListText(f.ListView1))
        Assert.Equal(New String() {"1"}, ListText(f.ListView2))
        Assert.Equal("II-B", Scalar("select yea & '-' & sec from Adm_StudentClasses where admin_no1='1' and academicyear='2027-28'"))
        f.ListView2.Items(0).Checked = True
        ' Deleting the promotion removes the next-year class row, so Scalar returns Nothing, and
        ' number 1 returns to ListView1 beside number 2.
        Assert.Equal(New String() {"Promotion Students Data Deleted"}, Answering(Sub() f.DeleteButton.PerformClick()))
        Assert.Null(Scalar("select yea from Adm_StudentClasses where admin_no1='1' and academicyear='2027-28'"))
        Assert.Equal(2, f.ListView1.Items.Count)
        ' Course completed, and back.
        f.cmbcc.Text = "Course Completed"
        f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "2").Checked = True
        Assert.Equal(New String() {"Completed Students Data Saved"}, Answering(Sub() f.Button2.PerformClick()))
        Assert.Equal("C", Scalar("select status from Adm_CurrentStudent where admin_no1='2'"))
        Assert.Equal(New String() {"2"}, ListText(f.ListView2))
        f.ListView2.Items(0).Checked = True
        Assert.Equal(New String() {"Completed Students Data Deleted"}, Answering(Sub() f.DeleteButton.PerformClick()))
        Assert.Equal("A", Scalar("select status from Adm_CurrentStudent where admin_no1='2'"))
    End Sub

    <Fact>
    Public Sub CourseCompletedListReactivatesAndShowsDetails()
        Dim menu As MainMenuForm = School()
        ' Passing only admin_no1 and status marks number 3 as completed, the same status C that
        ' the promotion form writes.
        PromotionClass.InsertCompletedStudents(New List(Of StudentAdminClass_Properties) From {New StudentAdminClass_Properties With {.admin_no1 = "3", .status = "C"}})
        Dim f As frmCC = OpenFromMenu(Of frmCC)(menu, "Admissions", "Course Completed List")
        f.Button7.PerformClick()
        Assert.Equal(New String() {"3"}, ListText(f.ListView2))
        ' Sub-item 3 holds the section, B for number 3.
        Assert.Equal("B", f.ListView2.Items(0).SubItems(3).Text)
        f.ListView2.Items(0).Selected = True
        f.ViewDetailsToolStripMenuItem.PerformClick()
        ' Last picks the most recently opened register form, the one that View Details just
        ' opened.
        Dim details As frmAdminRegister = Application.OpenForms.OfType(Of frmAdminRegister)().Last()
        Assert.Equal("3", details.AdminNoTextBox.Text)
        Assert.Equal("Chitra", details.FirstNameTextBox.Text)
        ' A register opened from the menu starts empty; it does not carry the student viewed
        ' above.
        Assert.Equal("", OpenFromMenu(Of frmAdminRegister)(menu, "Admissions", "Admission Register").AdminNoTextBox.Text)
        ' DialogResult.Yes answers the confirmation, and exactly one message box must appear. The
        ' status returns to A and the student leaves the completed list.
        Assert.Single(Answering(Sub() f.CourseNotCompletedToolStripMenuItem.PerformClick(), DialogResult.Yes))
        Assert.Equal("A", Scalar("select status from Adm_CurrentStudent where admin_no1='3'"))
        Assert.Empty(f.ListView2.Items)
    End Sub

    <Fact>
    Public Sub AdmissionReportKeepsTheChosenFieldsFiltersAndPrints()
        Dim f As AdmissionReportsForm = OpenFromMenu(Of AdmissionReportsForm)(School(), "Admissions", "Admission Reports")
        Dim cols As DataTable = CType(f.ReportFieldsDataGridView.DataSource, DataTable)
        ' Clearing every Selected flag makes Show refuse with a message, before any filter is
        ' checked.
        For Each r As DataRow In cols.Rows : r("Selected") = False : Next
        Assert.Equal(New String() {"Report Fields should be selected"}, Answering(Sub() f.ShowButton.PerformClick()))
        ' OrderNo, not the row order in the field table, sets the column order. Father Name, with
        ' OrderNo 1, comes before Student Name, with OrderNo 2.
        cols.Select("ColumnName='StudentName'")(0)("Selected") = True : cols.Select("ColumnName='StudentName'")(0)("OrderNo") = 2
        cols.Select("ColumnName='FatherName'")(0)("Selected") = True : cols.Select("ColumnName='FatherName'")(0)("OrderNo") = 1
        f.ClassComboBox.Text = "I"
        Raise(f.ClassComboBox, "OnSelectionChangeCommitted")
        ' Class I, section A and Female together leave only admission number 1.
        f.SectionComboBox.Text = "A" : f.GenderComboBox.Text = "Female"
        ' File.Delete does not throw when the file is missing. Deleting first makes PdfText read
        ' the file this print writes, not one left over from an earlier test.
        File.Delete(AppFile("Report.pdf"))
        Dim shown As DataTable = Nothing, total As String = Nothing
        ' The view form is modal, so its data, its total and its print are taken inside the
        ' handler while it is open.
        OnDialog(Of AdmissionReportViewForm)(Sub(v)
                                                 shown = v.StudentsData : total = v.TotalStudentsLabel.Text
                                                 v.PrintButton.PerformClick()
                                             End Sub, Sub() f.ShowButton.PerformClick())
        Assert.Equal(New String() {"Father Name", "Student Name"}, shown.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
        Assert.Equal("Ravi Rao", shown.Rows(0)(0))
        Assert.Equal("Total Students: 1", total)
        Assert.Contains("Ravi Rao", PdfText())
        Dim saved As DataTable = Report_ColsClass.GetReportColumns("Admissions").Tables(0)
        ' The selection is stored under "Admissions", and the two chosen columns come back in this
        ' order from the saved table.
        Assert.Equal(New String() {"StudentName", "FatherName"}, saved.Select("Selected=True").Select(Function(r) CStr(r("ColumnName"))))
    End Sub

    <Fact>
    Public Sub ClassStrengthByCategoryGenderAndReligionIsShownAndWritten()
        Dim f As ClassWiseStrengthForm = OpenFromMenu(Of ClassWiseStrengthForm)(School(), "Admissions", "Class Wise Strength")
        ' With nothing checked, Show refuses with this message.
        Assert.Equal(New String() {"No Class selected"}, Answering(Sub() f.ShowButton.PerformClick()))
        For i As Integer = 0 To f.ClassesCheckedListBox.Items.Count - 1
            ' Items with empty text stay unchecked; every named class is checked.
            f.ClassesCheckedListBox.SetItemChecked(i, CStr(f.ClassesCheckedListBox.Items(i)) <> "")
        Next
        f.ShowButton.PerformClick()
        Dim t As DataTable = CType(f.ClassesDataGridView.DataSource, DataTable)
        ' By caste category (the nationality value), class I-A holds one OC girl (number 1), one
        ' BC boy (number 2) and no OC boy.
        Dim ia As DataRow = t.Select("Class='I' and Section='A'")(0)
        Assert.Equal(1, ia("OC_Girls")) : Assert.Equal(1, ia("BC_Boys")) : Assert.Equal(0, ia("OC_Boys"))
        ' Total rows are marked by their Class text. The school total counts all four students.
        Assert.Equal(4, t.Select("Class='School Total: '")(0)("Total"))
        ' A class's total counts all its sections (I: A and B).
        Assert.Equal(3, t.Select("Class='I Total: '")(0)("Total"))
        f.GenderRadioButton.Checked = True
        f.ShowButton.PerformClick()
        t = CType(f.ClassesDataGridView.DataSource, DataTable)
        ' Two girls in all, numbers 1 and 3, and both are in class I.
        Assert.Equal(2, t.Select("Class='School Total: '")(0)("Girls"))
        Assert.Equal(2, t.Select("Class='I Total: '")(0)("Girls"))
        f.ReligionRadioButton.Checked = True
        f.ShowButton.PerformClick()
        t = CType(f.ClassesDataGridView.DataSource, DataTable)
        ' Three Hindu students across boys and girls: numbers 1, 3 and 4. Number 2 is Christian.
        Assert.Equal(3, t.Select("Class='School Total: '")(0)("Hindu_Boys") + t.Select("Class='School Total: '")(0)("Hindu_Girls"))
        Assert.Equal(2, t.Select("Class='I Total: '")(0)("Hindu_Girls"))
        f.CasteCategoryRadioButton.Checked = True
        File.Delete(AppFile("Strength.doc"))
        ' Strength.doc is written as RTF, so its raw text starts with the RTF header and holds the
        ' headings as plain words.
        f.PrintButton.PerformClick()
        Dim doc As String = File.ReadAllText(AppFile("Strength.doc"))
        Assert.StartsWith("{\rtf", doc)
        Assert.Contains("CLASS STRENGTH", doc) : Assert.Contains("BOYS", doc) : Assert.Contains("OC", doc)
    End Sub

    <Fact>
    Public Sub BirthdayListShowsStudentsBornOnTheDayAndMonth()
        Dim f As frmBirthdaylist = OpenFromMenu(Of frmBirthdaylist)(School(), "Admissions", "Birthday List")
        ' Only the day and month are matched against the date of birth, so numbers 1 and 3, born
        ' in an earlier year on that day, are listed.
        f.dtdueupto.Value = New Date(2026, 5, 14)
        f.ButShow.PerformClick()
        Assert.Equal(New String() {"1", "3"}, ListText(f.ListView3).OrderBy(Function(x) x))
        f.ButPrint.PerformClick()
        Assert.Contains("Chitra", File.ReadAllText(AppFile("Report.txt")))
        ' The next day matches no one, and the form shows a label message instead of an empty
        ' list.
        f.dtdueupto.Value = New Date(2026, 5, 15)
        f.ButShow.PerformClick()
        Assert.Equal("No Birth Day Celebrating Students Found For The Selected Date", f.MessageLabel.Text)
    End Sub

    <Fact>
    Public Sub StudyCertificateIsRecordedPrintedThenMarkedDuplicateAndListed()
        Dim f As Study = OpenFromMenu(Of Study)(School(), "Certificates", "Study Certificate")
        ' Printing with no student chosen gives this message.
        Assert.Equal(New String() {"Student Name is required."}, Answering(Sub() f.Butprint.PerformClick()))
        Picking("1", "I", Sub() f.PickButton.PerformClick())
        ' The name is first and last name with two spaces between them; the father comes from the
        ' parent row that Admit wrote.
        Assert.Equal("Asha  K", f.txtadminname.Text)
        Assert.Equal("Ravi Rao", f.txtparent.Text)
        f.Butprint.PerformClick()
        Assert.Contains("STUDY CERTIFICATE", PdfText())
        ' PdfText rereads Report.pdf each time, so each assertion checks the latest print. The
        ' first certificate for a student has no Duplicate mark and the second one does.
        Assert.DoesNotContain("Duplicate", PdfText())
        f.Butprint.PerformClick()
        Assert.Contains("Duplicate", PdfText())
        Dim issued As Integer = -1
        OnDialog(Of StudyIssuesForm)(Sub(s)
                                         s.AcademicYearComboBox.Text = "2026-27"
                                         Raise(s.AcademicYearComboBox, "OnSelectionChangeCommitted")
                                         issued = CType(s.DataGridView1.DataSource, DataTable).Rows.Count
                                         s.Close()
                                     End Sub, Sub() f.Button1.PerformClick())
        ' Both prints are recorded as issues for the year.
        Assert.Equal(2, issued)
    End Sub

    <Fact>
    Public Sub TransferCertificateIsIssuedToAnInactiveStudentOnceANumber()
        Dim menu As MainMenuForm = School()
        ' Number 4 is marked completed because the transfer certificate form only finds students
        ' who are no longer active.
        PromotionClass.InsertCompletedStudents(New List(Of StudentAdminClass_Properties) From {New StudentAdminClass_Properties With {.admin_no1 = "4", .status = "C"}})
        Sql("update adm_currentstudent set Admission_For='I' where admin_no1='4'").ExecuteNonQuery()
        Dim f As TC = OpenFromMenu(Of TC)(menu, "Certificates", "Transfer Certificate")
        ' The picker is filtered by the current class, II.
        Picking("4", "II", Sub() f.PickButton.PerformClick())
        Assert.Equal("Deepak  K", f.txtadminname.Text)
        Assert.Equal("Ajit Singh", f.txtparent.Text)
        Assert.Equal(New String() {"TC No is required."}, Answering(Sub() f.Butprint.PerformClick()))
        f.txtTCNo.Text = "T1"
        f.Butprint.PerformClick()
        Assert.DoesNotContain("Duplicate", PdfText())
        ' The class first admitted to is the admission class (I), not the present one (II).
        Assert.Matches("first admitted\)Tj[^(]*\(:\)Tj[^(]*\(I\)Tj", PdfText())
        f.txtTCNo.Text = "T2"
        f.Butprint.PerformClick()
        ' The content stream escapes the parentheses, so the literal text holds backslashes before
        ' them.
        Assert.Contains("TC CERTIFICATE \(Duplicate\)", PdfText())
        ' A TC number already used cannot be issued again.
        Assert.Equal(New String() {"TC No already exists"}, Answering(Sub() f.Butprint.PerformClick()))
        Dim issued As Integer = -1
        OnDialog(Of TCIssuesForm)(Sub(s)
                                      s.AcademicYearComboBox.Text = "2026-27"
                                      Raise(s.AcademicYearComboBox, "OnSelectionChangeCommitted")
                                      issued = CType(s.DataGridView1.DataSource, DataTable).Rows.Count
                                      s.Close()
                                  End Sub, Sub() f.ViewButton.PerformClick())
        ' The two certificates, T1 and T2, are both listed for the year.
        Assert.Equal(2, issued)
        ' An active student is not found.
        f.ButClear.PerformClick()
        f.txtadmin.Text = "1"
        Raise(f.txtadmin, "OnLeave")
        ' Admission number 1 is still active, so the lookup on leaving the box fails with this
        ' message.
        Assert.Equal("ADMISION NOT FOUND IN WITHDRAWL OR TRANSFERED LIST", f.MessageLabel.Text)
    End Sub

    <Fact>
    Public Sub ConductCertificateIsWrittenForTheStudent()
        Dim f As Conduct = OpenFromMenu(Of Conduct)(School(), "Certificates", "Conduct Certificate")
        f.txtadmin.Text = "9"
        ' Number 9 was never admitted.
        Raise(f.txtadmin, "OnLeave")
        Assert.Equal("Invalid Admission Number", f.MessageLabel.Text)
        f.txtadmin.Text = "2"
        Raise(f.txtadmin, "OnLeave")
        Assert.Equal("Kumar Swamy", f.txtparent.Text)
        ' txtnoyear is 1 for this student.
        Assert.Equal("1", f.txtnoyear.Text)
        f.txtconduct.Text = "excellent"
        ' Deleting first makes the read below see only the file that this print writes.
        File.Delete(AppFile("Bonafide.doc"))
        f.Butprint.PerformClick()
        Dim doc As String = File.ReadAllText(AppFile("Bonafide.doc"))
        Assert.Contains("CERTIFICATE OF MERIT", doc) : Assert.Contains("Anil  K", doc) : Assert.Contains("excellent", doc)
    End Sub

    <Fact>
    Public Sub WithdrawalIsRecordedListedChangedPrintedAndDeleted()
        Dim f As frmWithDrawal = OpenFromMenu(Of frmWithDrawal)(School(), "Certificates", "Withdrawals")
        ' The date range covers the issue date, so the saved withdrawal appears in ListView3.
        f.dtfr.Value = New Date(2026, 6, 1) : f.dtto.Value = New Date(2026, 6, 30)
        f.txtadmin.Text = "2"
        Raise(f.txtadmin, "OnLeave")
        Assert.Equal("I", f.txtclass.Text)
        ' Saving without a TC number stops with a label message.
        f.ButSave.PerformClick()
        Assert.Equal("TC.No Should Be Filled", f.MessageLabel.Text)
        f.txttcno.Text = "W1" : f.txtissuedt.Value = New Date(2026, 6, 10) : f.txtremarks.Text = "Moved"
        f.ButSave.PerformClick()
        Assert.Equal("W", Scalar("select status from Adm_CurrentStudent where admin_no1='2'"))
        ' Saving sets status W. The list's first column shows the issue date as dd/MM/yyyy.
        Assert.Equal(New String() {"10/06/2026"}, ListText(f.ListView3))
        f.ListView3.Items(0).Selected = True
        ' Modify loads the selected withdrawal back into the boxes, and ButEdit then writes the
        ' changed remarks to the same row.
        f.MODIFYToolStripMenuItem.PerformClick()
        Assert.Equal("W1", f.txttcno.Text)
        f.txtremarks.Text = "Left town"
        f.ButEdit.PerformClick()
        Assert.Equal("Left town", Scalar("select remarks from withdrawal where admin_no='2'"))
        f.Button1.PerformClick()
        f.ButPrint.PerformClick()
        ' The printed text file carries the edited remarks.
        Assert.Contains("Left town", File.ReadAllText(AppFile("Report.txt")))
        f.ListView3.Items(0).Selected = True
        ' Answering Yes to the confirmation deletes the row and returns the student to status A.
        Answering(Sub() f.DeleteToolStripMenuItem.PerformClick(), DialogResult.Yes)
        Assert.Equal("A", Scalar("select status from Adm_CurrentStudent where admin_no1='2'"))
        ' Convert.ToInt64 accepts whichever integer type the provider returns for count(*).
        Assert.Equal(0L, Convert.ToInt64(Scalar("select count(*) from withdrawal")))
    End Sub

    <Fact>
    Public Sub PickerListsActiveOrInactiveStudentsAndGivesThePick()
        School()
        PromotionClass.InsertCompletedStudents(New List(Of StudentAdminClass_Properties) From {New StudentAdminClass_Properties With {.admin_no1 = "2", .status = "C"}})
        ' StudentsSelected is given an item before the form is shown, and a pick fills that item.
        ' Show instead of ShowDialog lets the test drive the form directly.
        Dim p As New PickStudentsForm With {.StudentsSelected = New ListViewItem}
        p.Show()
        p.ClassComboBox.Text = "I"
        Raise(p.ClassComboBox, "OnSelectionChangeCommitted")
        ' With the default filters the list holds numbers 1 and 2. With InactiveStudents set, only
        ' the completed number 2 remains.
        Assert.Equal(New String() {"1", "2"}, ListText(p.StudentsListView))
        p.InactiveStudents = True
        Raise(p.ClassComboBox, "OnSelectionChangeCommitted")
        Assert.Equal(New String() {"2"}, ListText(p.StudentsListView))
        Assert.Equal("Total Students: 1", p.TotalStudentsLabel.Text)
        p.StudentsListView.Items(0).Selected = True
        Raise(p.StudentsListView, "OnDoubleClick")
        ' A double-click confirms the pick with DialogResult.OK.
        Assert.Equal(DialogResult.OK, p.DialogResult)
        Assert.Equal("2", p.StudentsSelected.Text)
        ' Sub-item 2 carries the internal number that GetAdminNoByAdmNo returns for the admission
        ' number.
        Assert.Equal(CStr(StudentAdminClass.GetAdminNoByAdmNo("2")), p.StudentsSelected.SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub StudentPerformanceShowsDuesAttendanceAndMarks()
        Dim menu As MainMenuForm = School()
        ' The old rows this form reads (feename is not written by FeeParticularsClass.Insert); admission no 1 is admin_no 1.
        Sql("insert into Adm_classfeemaster(grp, classfor, feeId, medium, instno, duedt, amt, academicyear, feename) values('Gen', 'I', 1, 'English', 1, ?, 1500, '2026-27', 'TUITION')", New Date(2026, 6, 1)).ExecuteNonQuery()
        ' One absence of type 'DAY' on a June date, and below one exam with 72 marks out of 100
        ' for the only exam_master row.
        Sql("insert into attendance(adminno, tdate, absent) values(1, ?, 'DAY')", New Date(2026, 6, 2)).ExecuteNonQuery()
        Sql("insert into exam_master(acyear, cls, sec, subject, examdt, maxmarks, examtype, medium, grp) values('2026-27', 'I', 'A', 'Maths', ?, 100, 'Unit 1', 'English', 'Gen')", New Date(2026, 7, 1)).ExecuteNonQuery()
        Sql("insert into exam_trans(examid, idno, marks) values(?, 1, 72)", Sql("select id from exam_master").ExecuteScalar()).ExecuteNonQuery()
        Dim f As frmStufeeTransView = OpenFromMenu(Of frmStufeeTransView)(menu, "Admissions", "Student Performance")
        Assert.Equal("2026-27", f.cmbacademicyr.Text)
        f.txtadmin.Text = "1"
        Raise(f.txtadmin, "OnLeave")
        Assert.Equal("I", f.txtyear.Text)
        f.CheckBox4.Checked = True
        ' Button4 fills the fee label, the monthly attendance list and the marks list for the
        ' student loaded on leaving the box.
        f.Button4.PerformClick()
        Assert.Equal("OUT STANDING DUE AS ON DATE: 1500", f.Label3.Text)
        Dim june As ListViewItem = f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "JUNE/26")
        ' Sub-item 3 of the June row is the count of days absent: 1 for the one full-day absence.
        Assert.Equal("1", june.SubItems(3).Text)
        Assert.Equal("72", f.ListView2.Items(0).SubItems(3).Text)
        Assert.Equal("Pass", f.ListView2.Items(0).SubItems(5).Text)
    End Sub

    <Fact>
    Public Sub SectionsAndRollNumbersPrintHeadsEachColumnWithItsName()
        Dim f As SectionRollNoAllotmentForm = OpenFromMenu(Of SectionRollNoAllotmentForm)(School(), "Admissions", "Sections and Roll Numbers")
        Find(Of ComboBox)(f, "ClassComboBox").Text = "I"
        Find(Of ComboBox)(f, "SectionComboBox").Text = "A"
        Raise(Find(Of ComboBox)(f, "SectionComboBox"), "OnSelectionChangeCommitted")
        f.StartingNoTextBox.Text = "7"
        ' From a start of 7 the two class I-A students get rolls 7 and 8.
        f.ApplyButton.PerformClick()
        f.PrintButton.PerformClick()
        ' The numbers allotted and not yet saved stay in the grid after the print.
        Assert.Equal({7, 8}, CType(f.StudentsDataGridView.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("rollNo"))).OrderBy(Function(n) n).ToArray())
        Dim lines() As String = File.ReadAllLines(AppFile("Report.txt"))
        Dim head As String = lines.First(Function(l) l.Contains("Roll No"))
        Dim asha As String = lines.First(Function(l) l.Contains("Asha"))
        ' Each column lines up under its heading: the character in Section's position on this
        ' student's line is the section letter, and the gender is not printed.
        Assert.Equal("A", asha.Substring(head.IndexOf("Section"), 1))
        Assert.DoesNotContain("Female", asha)
    End Sub

    <Fact>
    Public Sub ClassStrengthPrintsByReligionAndGenderAndLeavesTheGrid()
        Dim f As ClassWiseStrengthForm = OpenFromMenu(Of ClassWiseStrengthForm)(School(), "Admissions", "Class Wise Strength")
        For i As Integer = 0 To f.ClassesCheckedListBox.Items.Count - 1
            f.ClassesCheckedListBox.SetItemChecked(i, CStr(f.ClassesCheckedListBox.Items(i)) <> "")
        Next
        f.ReligionRadioButton.Checked = True
        File.Delete(AppFile("Strength.doc"))
        f.PrintButton.PerformClick()
        Assert.Contains("CHRISTIAN", File.ReadAllText(AppFile("Strength.doc")))
        ' Printing leaves the grid bound to a table whose first column is still SlNo.
        Assert.Equal("SlNo", CType(f.ClassesDataGridView.DataSource, DataTable).Columns(0).ColumnName)
        f.GenderRadioButton.Checked = True
        File.Delete(AppFile("Strength.doc"))
        f.PrintButton.PerformClick()
        Assert.Contains("GIRLS", File.ReadAllText(AppFile("Strength.doc")))
    End Sub

    <Fact>
    Public Sub StudyCertificateGivesTheAdmissionClassThenThePresentOne()
        Dim f As Study = OpenFromMenu(Of Study)(School(), "Certificates", "Study Certificate")
        ' The student's present class becomes II while the admission class stays I.
        Sql("update Adm_StudentClasses set yea='II' where admin_no1='1'").ExecuteNonQuery()
        f.txtadmin.Text = "1"
        Raise(f.txtadmin, "OnLeave")
        f.Butprint.PerformClick()
        Assert.Equal("I-II", Scalar("select JoinClass & '-' & PresentClass from Study"))
    End Sub

    <Fact>
    Public Sub CertificatesFindTheFatherOfATypedAdmissionNumber()
        Dim menu As MainMenuForm = School()
        Dim f As Study = OpenFromMenu(Of Study)(menu, "Certificates", "Study Certificate")
        Picking("1", "I", Sub() f.PickButton.PerformClick())
        ' Clearing after a pick must leave no earlier student's data behind before the typed
        ' number is looked up.
        f.ButClear.PerformClick()
        f.txtadmin.Text = "3"
        Raise(f.txtadmin, "OnLeave")
        Assert.Equal("Mohan Das", f.txtparent.Text)
        ' A father's name stored as null is shown as none.
        Sql("update ParentInfo set fat_Name=null where admin_no=(select admin_no from adm_currentstudent where admin_no1='2')").ExecuteNonQuery()
        f.ButClear.PerformClick()
        f.txtadmin.Text = "2"
        Raise(f.txtadmin, "OnLeave")
        Assert.Equal("Anil  K", f.txtadminname.Text)
        Assert.Equal("", f.txtparent.Text)
        PromotionClass.InsertCompletedStudents(New List(Of StudentAdminClass_Properties) From {New StudentAdminClass_Properties With {.admin_no1 = "4", .status = "C"}})
        ' The transfer certificate form does the same lookup for the completed number 4.
        Dim t As TC = OpenFromMenu(Of TC)(menu, "Certificates", "Transfer Certificate")
        t.txtadmin.Text = "4"
        Raise(t.txtadmin, "OnLeave")
        Assert.Equal("Ajit Singh", t.txtparent.Text)
    End Sub

    <Fact>
    Public Sub SettingsOfferTheComingAcademicYear()
        Dim f As frmschoolname = OpenFromMenu(Of frmschoolname)(StartAsAdmin(), "Setup", "Settings")
        ' The year after this one, a dash, then the last two digits of the year after that. Format
        ' "00" pads to two digits, so a year ending in 05 gives "05", not "5".
        Dim coming As String = Today.Year + 1 & "-" & Format((Today.Year + 2) Mod 100, "00")
        f.TabControl1.SelectedTab = f.TabPage4
        f.txtacdyr.Text = coming
        ' Button7 on the academic-year tab saves the year, and exactly one ACADEMIC row must hold
        ' it.
        f.Button7.PerformClick()
        Assert.Equal(1L, Convert.ToInt64(Scalar("select count(*) from ACADEMIC where ACADEMIC=?", coming)))
    End Sub

    <Fact>
    Public Sub StudentPerformanceShowsAbsencesAndMarksEnteredThroughTheProgram()
        Dim menu As MainMenuForm = School()
        Admit("101", "Kiran", "Male", "I", "A", New Date(2019, 3, 3), "Hindu", "OC", "Suresh")
        Dim entered As Boolean
        ' GetStudents returns the class I-A roll for the day and sets entered through the ByRef
        ' argument.
        Dim day As DataTable = AttendanceClass.GetStudents(New Date(2026, 6, 2), "I", "A", acadamicyear, "English", entered)
        ' "N" in the AM column marks a morning absence, which the performance view counts as half
        ' a day (0.5).
        day.Select("admin_no1='101'")(0)("AM") = "N"
        AttendanceClass.InsertGroupData(day)
        Dim marks As New DataTable
        marks.Columns.Add("admin_no") : marks.Columns.Add("marks")
        ' The marks table is keyed by the internal number, not the admission number.
        marks.Rows.Add(StudentAdminClass.GetAdminNoByAdmNo("101"), 64)
        MarksClass.InsertExam(New MarksClass_Properties With {.acyear = acadamicyear, .cls = "I", .sec = "A", .subject = "Maths", .medium = "English", .examdt = New Date(2026, 7, 1), .examtype = "Unit 1", .maxmarks = 100}, marks)
        Dim f As frmStufeeTransView = OpenFromMenu(Of frmStufeeTransView)(menu, "Admissions", "Student Performance")
        f.txtadmin.Text = "101"
        Raise(f.txtadmin, "OnLeave")
        f.CheckBox2.Checked = True : f.CheckBox3.Checked = True
        f.Button4.PerformClick()
        Assert.Equal("0.5", f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "JUNE/26").SubItems(3).Text)
        Assert.Equal("64", f.ListView2.Items(0).SubItems(3).Text)
        ' June's four Sundays are left out where the culture names the days in another language.
        InCulture("fr-FR", Sub()
                               f.Button4.PerformClick()
                               ' Sub-item 1 is the month's day count: June's 30 days less its four
                               ' Sundays gives 26.
                               Assert.Equal("26", f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "JUNE/26").SubItems(1).Text)
                           End Sub)
    End Sub

    <Fact>
    Public Sub ProfilesAndQueriesRunOnTheSchema()
        School()
        Dim t As DataTable = StudentAdminClass.GetProfiles(" Where a.academicyear='2026-27' and a.yea='I' Order By s.admin_no1")
        Assert.Equal(New String() {"1", "2", "3"}, t.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("AdminNo"))))
        Assert.Equal("Ravi Rao", t.Rows(0)("FatherName"))
        Assert.Equal(New Date(2019, 5, 14), t.Rows(0)("DOB"))
        ' Only numbers 1 and 3 are female.
        Assert.Equal(2, StudentAdminClass.GetStudentsByQuery("select admin_no1 from Adm_CurrentStudent where gender='Female'").Rows.Count)
    End Sub

End Class
