' Lets the user pick a medium, class, exam, sections, subjects and a sort order, then fetches a
' ranking DataSet from MarksClass.Rankng_Report. Load fills the medium, class and section lists.
' Choosing a class fills the exam and subject lists, and both buttons need those lists before they
' pass validation. Generate validates the choices, builds the quoted section list, order column
' and subject ID list, then rebuilds the grid columns and shows summary counts. With Print set, it
' also reshapes the Students table into a fixed-width text report. The print button builds the
' same arguments and hands the DataSet and the exam's maximum marks to StudentProgress_Report.
Imports STUDENTMANAGEMENTSYSTEM.Mod_Main

Public Class MarksProgressCardForm

    ''' <summary>
    ''' Rebuilds the exam and subject choices from the selected class and the medium text currently
    ''' shown. Both lists are replaced on every committed class change.
    ''' </summary>
    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        If ClassComboBox.SelectedIndex >= 0 Then
            ExamComboBox.DataSource = ExamNamesClass.ExamNamesByClass(ClassComboBox.Text, MediumComboBox.Text)
            ExamComboBox.DisplayMember = "examName"
            ExamComboBox.ValueMember = "id"
            ' Clearing the selection forces the user to pick an exam, because Generate and the
            ' print button reject a negative ExamComboBox index.
            ExamComboBox.SelectedIndex = -1

            Dim dt As DataTable = SubjectListClass.GetSubjectsByClass(MediumComboBox.Text, ClassComboBox.Text)
            SubjectsListView.Items.Clear()
            Dim it As ListViewItem
            For Each dr As DataRow In dt.Rows
                ' The subject name is the item text and its ID goes in subitem 1, which is where
                ' Generate reads subject IDs back from.
                it = SubjectsListView.Items.Add(dr.Item("SUBJECT"))
                it.SubItems.Add(dr.Item("ID"))
                ' Every subject of the class starts checked, so the report covers all subjects
                ' unless some are unchecked.
                it.Checked = True
            Next
        End If
    End Sub

    Private Sub MarksProgressCardForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select MEDIUM from MEDIUM", Me.MediumComboBox, 0, Mod_Main.ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", Me.ClassComboBox, 0, Mod_Main.ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select SEC from SEC", Me.SectionsListBox, 0, Mod_Main.ControlNameAddEnum.CheckedListBox, 1)

        ' Preselects the second sort entry so that Order is not left empty on a first run.
        OrderByComboBox.SelectedIndex = 1
    End Sub


    ''' <summary>
    ''' Checks run in a fixed order and only the first missing choice is reported, so nothing is
    ''' fetched until all five are present.
    ''' </summary>
    Private Sub Generate(ByVal Print As Boolean)
        If MediumComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Medium is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf ClassComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Class is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf ExamComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Exam is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf SectionsListBox.CheckedItems.Count = 0 Then
            MessageBox.Show("Section is required.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf SubjectsListView.CheckedItems.Count = 0 Then
            MessageBox.Show("Subjects required.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Builds a quoted, comma-separated section list. For example, checked sections A and B
            ' give "'A','B'," and trimming leaves "'A','B'".
            Dim Sections As String = ""
            For Each s As String In SectionsListBox.CheckedItems
                Sections = Sections & "'" & s & "',"
            Next
            If Sections.Length > 0 Then Sections = Sections.Substring(0, Sections.Length - 1)

            ' Maps the displayed sort text to the expression passed to Rankng_Report. Text
            ' matching no branch leaves Order empty.
            Dim Order As String = ""
            If OrderByComboBox.Text = "Rank" Then
                Order = "Rank"
            ElseIf OrderByComboBox.Text = "Admin No" Then
                Order = "s.admin_no1"
            ElseIf OrderByComboBox.Text = "Roll No" Then
                Order = "sc.rollNo"
            ElseIf OrderByComboBox.Text = "Student Name" Then
                Order = "StudentName"
            End If

            ' Joins the IDs of the checked subjects. For example, IDs 3 and 7 give "3,7," and
            ' trimming leaves "3,7".
            Dim suby As String = ""
            For Each it As ListViewItem In SubjectsListView.CheckedItems
                suby = suby & it.SubItems(1).Text & ","
            Next
            If suby.Length > 0 Then suby = suby.Substring(0, suby.Length - 1)

            Dim st As DataSet = MarksClass.Rankng_Report(MediumComboBox.Text, ClassComboBox.Text, Sections, ExamComboBox.SelectedValue, Order, IncPerCheckBox.Checked, suby, True)

            ' The class average divides the sum of non-null Per values by the count of those same
            ' rows. For example, Per values 80, 60 and null give 140 / 2 = 70. With no non-null
            ' rows the Sum is DBNull, so the division by zero is never reached.
            Dim s1 As Object = st.Tables("Students").Compute("Sum(Per)", "Per is not null")
            Dim c As Integer = st.Tables("Students").Select("Per is not null").Length
            If Not IsDBNull(s1) Then
                ClassAverageLabel.Text = "Class Average: " & Val(s1) / c
            End If
            ' Keeps the first four designer columns and drops the rest from an earlier run. Index
            ' 4 is removed each pass because the later columns shift down. The loop bound is fixed
            ' at loop start, so it runs ColumnCount minus 4 times.
            If StudentsDataGridView.ColumnCount > 4 Then
                For i As Integer = 4 To StudentsDataGridView.ColumnCount - 1
                    StudentsDataGridView.Columns.Remove(StudentsDataGridView.Columns.Item(4))
                Next i
            End If
            StudentsDataGridView.Columns.Add("Sec", "Sec")
            StudentsDataGridView.Columns.Item("Sec").DataPropertyName = "Sec"
            StudentsDataGridView.Columns("Sec").Width = 50
            ' With a single section every row shares it, so the column is hidden.
            If SectionsListBox.CheckedItems.Count = 1 Then
                StudentsDataGridView.Columns("Sec").Visible = False
            End If

            ' Each subject column is named "S_" plus the subject ID to match the Students table
            ' field. Its width is the header text measured in the form font plus 10 pixels.
            Using gr As Graphics = CreateGraphics()
                For Each dr As DataRow In st.Tables("Subjects").Rows
                    StudentsDataGridView.Columns.Add("S_" & dr("ID"), dr("SUBJECT"))
                    StudentsDataGridView.Columns.Item("S_" & dr("ID").ToString).DataPropertyName = "S_" & dr("ID")
                    Dim size As SizeF = gr.MeasureString(StudentsDataGridView.Columns.Item("S_" & dr("ID").ToString).HeaderText, Me.Font)
                    StudentsDataGridView.Columns.Item("S_" & dr("ID").ToString).Width = Convert.ToInt32(size.Width) + 10
                Next
            End Using
            StudentsDataGridView.Columns.Add("Total", "Total")
            StudentsDataGridView.Columns("Total").Width = 50
            StudentsDataGridView.Columns.Item("Total").DataPropertyName = "Total"

            StudentsDataGridView.Columns.Add("Per", "Per")
            StudentsDataGridView.Columns("Per").Width = 40
            StudentsDataGridView.Columns.Item("Per").DataPropertyName = "Per"

            StudentsDataGridView.Columns.Add("Grade", "Grade")
            StudentsDataGridView.Columns("Grade").Width = 50
            StudentsDataGridView.Columns.Item("Grade").DataPropertyName = "Grade"
            StudentsDataGridView.Columns.Add("Rank", "Rank")
            StudentsDataGridView.Columns("Rank").Width = 40
            StudentsDataGridView.Columns.Item("Rank").DataPropertyName = "Rank"

            ' With auto-generation off, only the columns defined here and in the designer appear
            ' when the table is bound below.
            StudentsDataGridView.AutoGenerateColumns = False

            Dim _temp As DataSet
            ' The grid is bound to a copy, so the Print branch can rename and remove columns of st
            ' without disturbing the displayed grid.
            _temp = st.Copy
            StudentsDataGridView.DataSource = _temp.Tables("Students")

            ' The counts are read from the first row of the Summary table, so that table must
            ' contain at least one row.
            TotalNoofStudentsLabel.Text = "No of Students: " & _temp.Tables("Summary").Rows(0).Item("NoofStudents")
            PassLabel.Text = "Passed: " & _temp.Tables("Summary").Rows(0).Item("Passed")
            FailLabel.Text = "Failed: " & _temp.Tables("Summary").Rows(0).Item("Failed")
            AbsentLabel.Text = "Absents: " & _temp.Tables("Summary").Rows(0).Item("Absents")
            If Print Then
                ' The Print branch reshapes the Students table for the text report: it drops
                ' internal columns and gives the rest readable names.
                st.Tables("Students").Columns.Remove("admin_no")
                If SectionsListBox.CheckedItems.Count = 1 Then
                    st.Tables("Students").Columns.Remove("sec")
                End If
                st.Tables("Students").Columns.Item("admin_no1").ColumnName = "AdminNo"
                st.Tables("Students").Columns.Item("StudentName").ColumnName = "Student Name"
                st.Tables("Students").Columns.Item("Per").ColumnName = "Per(%)"
                ' Columns from position 3 up to five before the end take their Caption as their
                ' name. This runs before RollNo and AdminNo are hidden, so the positions count
                ' those columns as present.
                For i As Integer = 3 To st.Tables("Students").Columns.Count - 5
                    st.Tables("Students").Columns.Item(i).ColumnName = st.Tables("Students").Columns.Item(i).Caption
                Next

                If HideRollNoCheckBox.Checked Then
                    st.Tables("Students").Columns.Remove("RollNo")
                End If
                If HideAdminNoCheckBox.Checked Then
                    st.Tables("Students").Columns.Remove("AdminNo")
                End If
                ' The leading widths assume the report starts with admin number (7), student name
                ' (25) and roll number (6). Each branch drops the slot of a hidden column, and
                ' every remaining column is as wide as its name.
                Dim Widths(st.Tables("Students").Columns.Count - 1) As Integer
                Dim Header(2) As String

                If (HideRollNoCheckBox.Checked And HideAdminNoCheckBox.Checked) Then
                    Widths(0) = 25
                    For i As Integer = 1 To st.Tables("Students").Columns.Count - 1
                        Widths(i) = st.Tables("Students").Columns.Item(i).ColumnName.Length
                    Next
                ElseIf HideRollNoCheckBox.Checked Then
                    Widths(0) = 7
                    Widths(1) = 25
                    For i As Integer = 2 To st.Tables("Students").Columns.Count - 1
                        Widths(i) = st.Tables("Students").Columns.Item(i).ColumnName.Length
                    Next
                ElseIf HideAdminNoCheckBox.Checked Then
                    Widths(0) = 25
                    Widths(1) = 6
                    For i As Integer = 2 To st.Tables("Students").Columns.Count - 1
                        Widths(i) = st.Tables("Students").Columns.Item(i).ColumnName.Length
                    Next
                Else
                    Widths(0) = 7
                    Widths(1) = 25
                    Widths(2) = 6
                    For i As Integer = 3 To st.Tables("Students").Columns.Count - 1
                        Widths(i) = st.Tables("Students").Columns.Item(i).ColumnName.Length
                    Next
                End If
                ' Strips the quotes for the printed header, so "'A','B'" becomes "A,B".
                Sections = Sections.Replace("'", "")
                Header(0) = "Medium: " & MediumComboBox.Text & "     Academic Year: " & acadamicyear


                Header(1) = "Class: " & ClassComboBox.Text & "     Sections: " & Sections
                Header(2) = "Exam Name: " & ExamComboBox.Text

                Dim LastText As String = vbCrLf
                LastText = LastText & "No of Students: " & st.Tables("Summary").Rows(0).Item("NoofStudents") & vbCrLf
                LastText = LastText & "Pass: " & st.Tables("Summary").Rows(0).Item("Passed") & vbCrLf
                LastText = LastText & "Fail: " & st.Tables("Summary").Rows(0).Item("Failed") & vbCrLf
                LastText = LastText & "Absents: " & st.Tables("Summary").Rows(0).Item("Absents")

                ' The LaserPrint setting chooses which routine prints the generated "Report.txt".
                DataTablePrint.FilePrint(st.Tables("Students"), SchoolInfo.SchoolName, Widths, STUDENTMANAGEMENTSYSTEM.DataTablePrint.Align.Left, "Student Marks", Header, 60, 2, 2, 1, 1, "-"c, False, LastText)
                If LaserPrint Then
                    Call PrintComLaser("Report.txt")
                Else
                    Call PrintCom("Report.txt")
                End If
            End If
        End If
    End Sub


    Private Sub PrintProgressCardsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Repeats the validation and argument building of Generate, then passes the fetched DataSet to
    ''' the progress report instead of the grid.
    ''' </summary>
    Private Sub PrintButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        If MediumComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Medium is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf ClassComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Class is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf ExamComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Exam is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf SectionsListBox.CheckedItems.Count = 0 Then
            MessageBox.Show("Section is required.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf SubjectsListView.CheckedItems.Count = 0 Then
            MessageBox.Show("Subjects required.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim Sections As String = ""
            For Each s As String In SectionsListBox.CheckedItems
                Sections = Sections & "'" & s & "',"
            Next
            If Sections.Length > 0 Then Sections = Sections.Substring(0, Sections.Length - 1)

            Dim Order As String = ""
            If OrderByComboBox.Text = "Rank" Then
                Order = "Rank"
            ElseIf OrderByComboBox.Text = "Admin No" Then
                Order = "s.admin_no1"
            ElseIf OrderByComboBox.Text = "Roll No" Then
                Order = "sc.rollNo"
            ElseIf OrderByComboBox.Text = "Student Name" Then
                Order = "StudentName"
            End If

            Dim suby As String = ""
            For Each it As ListViewItem In SubjectsListView.CheckedItems
                suby = suby & it.SubItems(1).Text & ","
            Next
            If suby.Length > 0 Then suby = suby.Substring(0, suby.Length - 1)

            Dim Mytable As Data.DataSet
            Mytable = MarksClass.Rankng_Report(MediumComboBox.Text, ClassComboBox.Text, Sections, ExamComboBox.SelectedValue, Order, IncPerCheckBox.Checked, suby, True)

            ' The exam list rows come from ExamNamesByClass, so the selected item is a DataRowView
            ' carrying a maxmarks field. A DBNull value there becomes a maximum of 0.
            Dim drv As DataRowView = CType(ExamComboBox.SelectedItem, DataRowView)
            Dim maxtot As Double
            If Not IsDBNull(drv.Row.Item("maxmarks")) Then
                maxtot = drv.Row.Item("maxmarks")
            Else
                maxtot = 0
            End If

            ' The exam is passed by its display name, whereas Rankng_Report above received the
            ' exam's ID through SelectedValue.
            MarksClass.StudentProgress_Report(MediumComboBox.Text, ClassComboBox.Text, ExamComboBox.Text, Mytable, maxtot)
        End If
    End Sub

    ''' <summary>
    ''' Viewing fills the grid and labels only, because Generate is called without printing.
    ''' </summary>
    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        Generate(False)
    End Sub

End Class
