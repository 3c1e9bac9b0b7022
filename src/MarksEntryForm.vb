' Records exam marks and attendance for one of three views, chosen by radio button: one subject
' for a class section, one student's subjects, or every subject for a class section in one wide
' grid. Each view runs through FillStudents, which checks the selections, offers to save pending
' edits, loads a DataSet from MarksClass and binds it. It also stores the keys and the mode that
' later saves and deletes reuse. Cell edit handlers cap marks at the exam maximum, keep the paired
' attendance cell in step and refresh the summary labels. The DataSet's change tracking decides
' whether a save is offered.
Imports System.Data.SqlClient
Public Class MarksEntryForm
    ''' <summary>
    ''' Taken from the selected exam's maxmarks column, or 0 when that column is null. Every marks
    ''' cell is checked against it when an edit ends, so with 0 any positive mark is reverted.
    ''' </summary>
    Dim MaxMarks As Double
    ''' <summary>
    ''' Holds the marks cell's value from the moment an edit began, or 0 if the cell was null. An
    ''' edit that goes over MaxMarks is put back to this value.
    ''' </summary>
    Public Marks_Previous As Double

    ''' <summary>
    ''' Starts as an empty DataSet, so HasChanges is false until something is loaded. It is replaced
    ''' on every load, and after AcceptChanges only the user's edits count as changes.
    ''' </summary>
    Dim myMarksData As New DataSet
    ''' <summary>
    ''' Together with _SubjectId, _AdminNo and _Type, these keys describe the last load. Saving and
    ''' deleting use them, not the current combo values, so pending edits are written under the
    ''' selection they were made in.
    ''' </summary>
    Dim _ExamId As Integer
    Dim _SubjectId As Integer
    Dim _AdminNo As Integer
    ''' <summary>
    ''' Holds the mode of the last load (Subject, Student or Clas), which picks the MarksClass
    ''' insert method.
    ''' </summary>
    Dim _Type As Saving
    ''' <summary>
    ''' Set by the caller before the form loads. A non-zero exam id makes Load open class mode with
    ''' this medium, class, section and exam already chosen.
    ''' </summary>
    Public myExamId As Integer
    Public myMedium As String
    Public myCls As String
    Public mySec As String


    Private Sub MarksEntryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each lookup list is filled from its own table before any selection is restored.
        Items_Add_Query("select MEDIUM from MEDIUM", MediumComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select SEC from SEC", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)

        AcademicYearComboBox.Items.Add(acadamicyear)
        AcademicYearComboBox.Text = acadamicyear

        ' Calling the handler directly sets up the class-mode layout, because no CheckedChanged
        ' has been raised at this point.
        ClassRadioButton_CheckedChanged(Nothing, Nothing)
        ' SelectionChangeCommitted is raised only for user changes, so after setting each value in
        ' code its handler is called by hand. The class handler has to run before the section and
        ' exam are set, because it binds the exam list that SelectedValue looks in.
        If myExamId <> 0 Then
            ClassRadioButton.Checked = True
            ClassRadioButton_CheckedChanged(Nothing, Nothing)
            MediumComboBox.Text = myMedium
            ClassComboBox.Text = myCls
            CMBCLASS_SelectionChangeCommitted(Nothing, Nothing)
            SectionComboBox.Text = mySec
            ExamComboBox.SelectedValue = myExamId
            ' Reads the exam's maximum marks and then loads the grid.
            ExamComboBox_SelectionChangeCommitted(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Rebinds the exam and subject lists for the chosen class and medium. Each list ends with no
    ''' selection, so FillStudents stops at its checks until the user picks an exam and, in subject
    ''' mode, a subject.
    ''' </summary>
    Private Sub CMBCLASS_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        If ClassComboBox.SelectedIndex >= 0 Then
            ExamComboBox.DataSource = ExamNamesClass.ExamNamesByClass(ClassComboBox.Text, MediumComboBox.Text)
            ExamComboBox.DisplayMember = "examName"
            ExamComboBox.ValueMember = "id"
            ExamComboBox.SelectedIndex = -1

            SubjectComboBox.DataSource = SubjectListClass.GetSubjectsByClass(MediumComboBox.Text, ClassComboBox.Text)
            SubjectComboBox.DisplayMember = "SUBJECT"
            SubjectComboBox.ValueMember = "ID"
            SubjectComboBox.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Loads only once a subject is actually selected.
    ''' </summary>
    Private Sub cmbsubject_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectComboBox.SelectionChangeCommitted
        If SubjectComboBox.SelectedIndex >= 0 Then
            FillStudents()
        End If

    End Sub

    ''' <summary>
    ''' Subject mode: the filters are editable, the single-subject grid and summary are shown, and
    ''' the grid is reloaded for the current selection.
    ''' </summary>
    Private Sub SubjectWiseRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectWiseRadioButton.CheckedChanged
        MediumComboBox.Enabled = True
        ClassComboBox.Enabled = True
        SectionComboBox.Enabled = True
        SubjectComboBox.Enabled = True

        StudentPanel.Visible = False
        StudentsDataGridView.Visible = False
        StudentsSubjDataGridView.Visible = True
        StudentsClassDataGridView.Visible = False

        HideLabel.Visible = True
        HideComboBox.Visible = True
        HideComboBox.SelectedIndex = -1
        SummaryPanel.Visible = True
        IncPerCheckBox.Visible = False
        MessageLabel.Visible = True
        MessageLabel.Text = ""
        FillStudents()

    End Sub

    ''' <summary>
    ''' The dialog is handed an empty ListViewItem, which it replaces with the chosen student when
    ''' it returns OK. Sub-items 1, 2, 4, 5 and 7 supply the name, the admission key, the class, the
    ''' section and the medium.
    ''' </summary>
    Private Sub PickButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickButton.Click
        Dim mypickstudform As New PickStudentsForm
        Dim item1 As New ListViewItem
        mypickstudform.StudentsSelected = item1
        If mypickstudform.ShowDialog = Windows.Forms.DialogResult.OK Then
            AdminNoTextBox.Text = mypickstudform.StudentsSelected.Text
            StudentNameTextBox.Text = mypickstudform.StudentsSelected.SubItems(1).Text
            ' The Tag holds the admission key passed to queries, while Text holds the number the
            ' user sees and that the empty check looks at.
            AdminNoTextBox.Tag = mypickstudform.StudentsSelected.SubItems(2).Text
            ClassComboBox.Text = mypickstudform.StudentsSelected.SubItems(4).Text
            SectionComboBox.Text = mypickstudform.StudentsSelected.SubItems(5).Text
            MediumComboBox.Text = mypickstudform.StudentsSelected.SubItems(7).Text
            ' Called directly because setting the class text in code does not raise
            ' SelectionChangeCommitted. This rebinds the exam and subject lists for the picked
            ' class.
            CMBCLASS_SelectionChangeCommitted(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Looks up a typed admission number when focus leaves the box. A match fills the name and the
    ''' Tag. No match clears the text, which keeps student-mode loads and deletes from going on.
    ''' </summary>
    Private Sub AdminNoTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdminNoTextBox.Leave
        If AdminNoTextBox.Text = "" Then
            Exit Sub
        End If
        Dim myStudent As StudentAdminClass_Properties
        myStudent = StudentAdminClass.GetStudentNormalByAdmNo(AdminNoTextBox.Text)
        If Not myStudent Is Nothing Then
            StudentNameTextBox.Text = myStudent.first_name
            AdminNoTextBox.Tag = myStudent.admin_no
        Else
            MessageBox.Show("Invalid Admission Number")
            AdminNoTextBox.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Student mode: the filters are locked because the class, section and medium come from the
    ''' picked student, and the per-student grid and its total are shown.
    ''' </summary>
    Private Sub StudentRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudentRadioButton.CheckedChanged
        MediumComboBox.Enabled = False
        ClassComboBox.Enabled = False
        SectionComboBox.Enabled = False
        SubjectComboBox.Enabled = False

        StudentPanel.Visible = True
        StudentsDataGridView.Visible = True
        StudentsSubjDataGridView.Visible = False
        StudentsClassDataGridView.Visible = False

        HideLabel.Visible = False
        HideComboBox.Visible = False
        SummaryPanel.Visible = False
        IncPerCheckBox.Visible = True
        MessageLabel.Visible = False

        FillStudents()

    End Sub

    ''' <summary>
    ''' Class mode: the subject filter is disabled because every subject gets its own column. The
    ''' hint tells users to leave a marks cell blank for an absent student.
    ''' </summary>
    Private Sub ClassRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassRadioButton.CheckedChanged
        MediumComboBox.Enabled = True
        ClassComboBox.Enabled = True
        SectionComboBox.Enabled = True
        SubjectComboBox.Enabled = False

        StudentPanel.Visible = False
        HideLabel.Visible = True
        HideComboBox.Visible = True
        SummaryPanel.Visible = True
        IncPerCheckBox.Visible = True
        StudentsDataGridView.Visible = False
        StudentsSubjDataGridView.Visible = False
        StudentsClassDataGridView.Visible = True
        MessageLabel.Visible = True
        MessageLabel.Text = "Leave blank in the respective column for the absentives."


        FillStudents()
    End Sub

    ''' <summary>
    ''' Each mode first stops quietly if a needed selection is missing. If the old data has edits,
    ''' the user is asked whether to save them under the old _Type and keys, before those keys are
    ''' replaced below. Then the view is loaded and bound, and its summary is refreshed.
    ''' </summary>
    Private Sub FillStudents()

        If SubjectWiseRadioButton.Checked Then
            If MediumComboBox.SelectedIndex < 0 Then Exit Sub
            If ClassComboBox.SelectedIndex < 0 Then Exit Sub
            If SectionComboBox.SelectedIndex < 0 Then Exit Sub
            If SubjectComboBox.SelectedIndex < 0 Then Exit Sub
            If ExamComboBox.SelectedIndex < 0 Then Exit Sub
            ' Answering No drops the pending edits, because myMarksData is replaced right after.
            If myMarksData.HasChanges Then
                If MessageBox.Show("Are you sure you want to Save Changes", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    Saving(_Type)
                End If
            End If

            ' SelectedValue passes the subject and exam ids from the ValueMember bindings, while
            ' medium, class and section are passed as display text.
            myMarksData = MarksClass.GetExamStudentsBySubject(MediumComboBox.Text, ClassComboBox.Text, SectionComboBox.Text, SubjectComboBox.SelectedValue, ExamComboBox.SelectedValue)
            StudentsSubjDataGridView.AutoGenerateColumns = False
            StudentsSubjDataGridView.DataSource = myMarksData.Tables("Students")
            ' Marks every loaded row unchanged, so HasChanges later reflects only what the user
            ' edits.
            myMarksData.AcceptChanges()

            _ExamId = Convert.ToInt32(ExamComboBox.SelectedValue)
            _SubjectId = Convert.ToInt32(SubjectComboBox.SelectedValue)
            _Type = STUDENTMANAGEMENTSYSTEM.Saving.Subject

            ' Applies the current hide choice again, so it carries over to the newly bound grid.
            HideComboBox_SelectionChangeCommitted(Nothing, Nothing)

            StudentsSummary()

        ElseIf StudentRadioButton.Checked Then
            If MediumComboBox.SelectedIndex < 0 Then Exit Sub
            If ClassComboBox.SelectedIndex < 0 Then Exit Sub
            If ExamComboBox.SelectedIndex < 0 Then Exit Sub
            If AdminNoTextBox.Text = String.Empty Then Exit Sub
            If myMarksData.HasChanges Then
                If MessageBox.Show("Are you sure you want to Save Changes", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    Saving(_Type)
                End If
            End If
            ' The student is found by the Tag key, not the visible text. The check box value is
            ' passed through to the query.
            myMarksData = MarksClass.GetExamByStudents(MediumComboBox.Text, ClassComboBox.Text, ExamComboBox.SelectedValue, AdminNoTextBox.Tag, IncPerCheckBox.Checked)
            StudentsDataGridView.AutoGenerateColumns = False
            StudentsDataGridView.DataSource = myMarksData.Tables("Students")
            myMarksData.AcceptChanges()

            _ExamId = Convert.ToInt32(ExamComboBox.SelectedValue)
            ' The Tag is converted here, so it must hold a number by the time a load gets this
            ' far.
            _AdminNo = Convert.ToInt32(AdminNoTextBox.Tag)
            _Type = STUDENTMANAGEMENTSYSTEM.Saving.Student

            Student_TotalMarks()

        ElseIf ClassRadioButton.Checked Then
            If MediumComboBox.SelectedIndex < 0 Then Exit Sub
            If ClassComboBox.SelectedIndex < 0 Then Exit Sub
            If SectionComboBox.SelectedIndex < 0 Then Exit Sub
            If ExamComboBox.SelectedIndex < 0 Then Exit Sub
            If myMarksData.HasChanges Then
                If MessageBox.Show("Are you sure you want to Save Changes", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    Saving(_Type)
                End If
            End If

            ' The result must hold a Subjects table with ID and ShortName, and a Students table
            ' with columns named S_<ID>, S_<ID>attn and Total for the columns built below.
            myMarksData = MarksClass.GetExamStudentsByClass(MediumComboBox.Text, ClassComboBox.Text, SectionComboBox.Text, ExamComboBox.SelectedValue, IncPerCheckBox.Checked)

            ' Removes every column from index 4 on, which leaves only the four designer columns.
            ' The GoTo starts the loop again after each removal, and it ends once the count is
            ' back to 4. For example, four fixed columns plus two subjects (two columns each) plus
            ' Total gives 9, so five removals.
            If StudentsClassDataGridView.ColumnCount > 4 Then
GOTO_PART:
                For counter As Integer = 4 To StudentsClassDataGridView.ColumnCount - 1
                    StudentsClassDataGridView.Columns.Remove(StudentsClassDataGridView.Columns(4))
                    GoTo GOTO_PART
                Next
            End If
            ' The graphics object is used only to measure header text, and it is disposed after
            ' the loop.
            Dim objGraphics As Graphics = Me.CreateGraphics
            Dim Call_SizeOfControl As SizeF
            For Each rowsub As DataRow In myMarksData.Tables("Subjects").Rows
                ' Each subject adds a marks column and then its attendance column. Marks columns
                ' land at even indexes 4, 6, 8 and so on, and attendance columns at the odd
                ' indexes right after them. The edit and summary code counts on that layout.
                StudentsClassDataGridView.Columns.Add("S_" & rowsub.Item("ID"), rowsub.Item("ShortName"))
                StudentsClassDataGridView.Columns("S_" & rowsub.Item("ID").ToString).Width = 70
                StudentsClassDataGridView.Columns("S_" & rowsub.Item("ID").ToString).DataPropertyName = "S_" & rowsub.Item("ID")
                StudentsClassDataGridView.Columns("S_" & rowsub.Item("ID").ToString).Tag = MaxMarks
                Dim combo As New DataGridViewComboBoxColumn
                combo.Name = "S_" & rowsub.Item("ID").ToString() & "attn"
                combo.HeaderText = "Attn"
                combo.Width = 50
                combo.Items.AddRange("P", "A")
                combo.DataPropertyName = "S_" & rowsub.Item("ID") & "attn"
                StudentsClassDataGridView.Columns.Add(combo)

                ' The width of 70 is replaced by the header text width plus 10 pixels.
                Call_SizeOfControl = objGraphics.MeasureString(StudentsClassDataGridView.Columns("S_" & rowsub.Item("ID").ToString).HeaderText, Me.Font)
                StudentsClassDataGridView.Columns("S_" & rowsub.Item("ID").ToString).Width = Convert.ToInt32(Call_SizeOfControl.Width) + 10
                ' Attendance columns stay bound but hidden. Marks edits still write P to them, and
                ' the summary still reads them.
                StudentsClassDataGridView.Columns("S_" & rowsub.Item("ID").ToString & "attn").Visible = False
            Next
            objGraphics.Dispose()
            ' Total is added last, so it is always the final column. The edit handler writes each
            ' row's sum there.
            StudentsClassDataGridView.Columns.Add("Total", "Total")
            StudentsClassDataGridView.Columns("Total").Width = 50
            StudentsClassDataGridView.Columns("Total").DataPropertyName = "Total"
            StudentsClassDataGridView.Columns("Total").ReadOnly = True
            StudentsClassDataGridView.AutoGenerateColumns = False
            ' Binding after the columns are built means the data fills the S_ columns by
            ' DataPropertyName.
            StudentsClassDataGridView.DataSource = myMarksData.Tables("Students")

            myMarksData.AcceptChanges()

            _ExamId = Convert.ToInt32(ExamComboBox.SelectedValue)
            ' Class mode saves the whole DataSet, not just the Students table.
            _Type = STUDENTMANAGEMENTSYSTEM.Saving.Clas

            HideComboBox_SelectionChangeCommitted(Nothing, Nothing)
            StudentsClassSummary()
        End If


    End Sub

    ''' <summary>
    ''' Changing medium or section reloads with the current selections. FillStudents' checks stop it
    ''' if something is still missing.
    ''' </summary>
    Private Sub MediumComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted
        FillStudents()
    End Sub

    Private Sub SectionComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SectionComboBox.SelectionChangeCommitted
        FillStudents()
    End Sub

    ''' <summary>
    ''' Assumes an item is selected, because SelectedItem is cast to a DataRowView and read at once.
    ''' </summary>
    Private Sub ExamComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExamComboBox.SelectionChangeCommitted
        Dim rh As DataRowView = ExamComboBox.SelectedItem
        If Not IsDBNull(rh.Row("maxmarks")) Then
            MaxMarks = rh.Row("maxmarks")
        Else
            MaxMarks = 0
        End If
        FillStudents()
    End Sub

    ''' <summary>
    ''' Column 4 is the marks column in the subject grid. Its starting value is kept so the
    ''' end-of-edit check can restore it.
    ''' </summary>
    Private Sub StudentsSubjDataGridView_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles StudentsSubjDataGridView.CellBeginEdit
        If e.ColumnIndex = 4 Then
            If Not IsDBNull(StudentsSubjDataGridView.Rows(e.RowIndex).Cells(4).Value) Then
                Marks_Previous = Convert.ToDouble(StudentsSubjDataGridView.Rows(e.RowIndex).Cells(4).Value)
            Else
                Marks_Previous = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Over-maximum marks are restored to Marks_Previous, and any non-null mark sets attendance
    ''' (column 5) to P. Choosing A clears the mark to null. For example, with MaxMarks 50 and a
    ''' previous 40, typing 55 puts back 40 and marks P.
    ''' </summary>
    Private Sub StudentsSubjDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StudentsSubjDataGridView.CellEndEdit
        If e.ColumnIndex = 4 Then
            If Not IsDBNull(StudentsSubjDataGridView.Rows(e.RowIndex).Cells(4).Value) Then
                If Convert.ToDouble(StudentsSubjDataGridView.Rows(e.RowIndex).Cells(4).Value) > MaxMarks Then
                    StudentsSubjDataGridView.Rows(e.RowIndex).Cells(4).Value = Marks_Previous
                End If
                StudentsSubjDataGridView.Rows(e.RowIndex).Cells(5).Value = "P"
            End If
        ElseIf e.ColumnIndex = 5 Then
            If Not IsDBNull(StudentsSubjDataGridView.Rows(e.RowIndex).Cells(5).Value) Then
                ' Other attendance values leave the mark as it is.
                If StudentsSubjDataGridView.Rows(e.RowIndex).Cells(5).Value = "A" Then
                    StudentsSubjDataGridView.Rows(e.RowIndex).Cells(4).Value = DBNull.Value
                End If
            End If
        End If
        StudentsSummary()
    End Sub

    ''' <summary>
    ''' Counts the Atten_1 cells in the subject grid. Null cells and values other than P or A count
    ''' as neither present nor absent, so the two counts can add up to less than the total row
    ''' count.
    ''' </summary>
    Private Sub StudentsSummary()
        Dim noofpresent As Integer = 0
        Dim noofabsent As Integer = 0
        For Each row As DataGridViewRow In StudentsSubjDataGridView.Rows
            If Not IsDBNull(row.Cells("Atten_1").Value) Then
                If row.Cells("Atten_1").Value.ToString = "P" Then
                    noofpresent += 1
                ElseIf row.Cells("Atten_1").Value.ToString = "A" Then
                    noofabsent += 1
                End If

            End If
        Next
        TotalNoofStudentsLabel.Text = "No of Students: " & StudentsSubjDataGridView.Rows.Count
        PresentLabel.Text = "Present: " & noofpresent
        AbsentLabel.Text = "Absent: " & noofabsent

    End Sub


    ''' <summary>
    ''' Sends pending edits through the insert method for the last load's mode and keys. Changes are
    ''' accepted only when the call returns a positive result, so a failed or empty save leaves the
    ''' edits pending.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim result As Integer

        ' The mode is taken from _Type here, as in Saving.
        If myMarksData.HasChanges = True Then
            If _Type = STUDENTMANAGEMENTSYSTEM.Saving.Subject Then
                result = MarksClass.InsertExamBySubject(_ExamId, _SubjectId, myMarksData.Tables("Students"))
            ElseIf _Type = STUDENTMANAGEMENTSYSTEM.Saving.Student Then
                result = MarksClass.InsertExamByStudent(_ExamId, _AdminNo, myMarksData.Tables("Students"))
            ElseIf _Type = STUDENTMANAGEMENTSYSTEM.Saving.Clas Then
                result = MarksClass.InsertExamByClass(_ExamId, myMarksData)

            End If
            If result > 0 Then
                myMarksData.AcceptChanges()
                MessageBox.Show("Data saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' Shown whenever nothing has changed since the last load or save.
            MessageBox.Show("Marks not entered", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


    ''' <summary>
    ''' Does the same work as the Save button but takes the mode as an argument. FillStudents calls
    ''' it with the old _Type before loading new data.
    ''' </summary>
    Private Sub Saving(ByVal Type As Saving)
        Dim result As Integer

        If myMarksData.HasChanges = True Then

            If Type = STUDENTMANAGEMENTSYSTEM.Saving.Subject Then
                result = MarksClass.InsertExamBySubject(_ExamId, _SubjectId, myMarksData.Tables("Students"))
            ElseIf Type = STUDENTMANAGEMENTSYSTEM.Saving.Student Then
                result = MarksClass.InsertExamByStudent(_ExamId, _AdminNo, myMarksData.Tables("Students"))
            ElseIf Type = STUDENTMANAGEMENTSYSTEM.Saving.Clas Then
                result = MarksClass.InsertExamByClass(_ExamId, myMarksData)

            End If
            If result > 0 Then
                myMarksData.AcceptChanges()
                MessageBox.Show("Data saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("Marks not entered", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' In the student grid, column 3 holds marks and column 4 holds attendance.
    ''' </summary>
    Private Sub StudentsDataGridView_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles StudentsDataGridView.CellBeginEdit
        If e.ColumnIndex = 3 Then
            If Not IsDBNull(StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value) Then
                Marks_Previous = Convert.ToDouble(StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value)
            Else
                Marks_Previous = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rules as the subject grid, one column lower: an over-maximum mark is restored, any mark
    ''' sets P, and A clears the mark. The total is then recounted.
    ''' </summary>
    Private Sub StudentsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StudentsDataGridView.CellEndEdit
        If e.ColumnIndex = 3 Then
            If Not IsDBNull(StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value) Then
                If Convert.ToDouble(StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value) > MaxMarks Then
                    StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value = Marks_Previous
                End If
                StudentsDataGridView.Rows(e.RowIndex).Cells(4).Value = "P"
            End If
        ElseIf e.ColumnIndex = 4 Then
            If Not IsDBNull(StudentsDataGridView.Rows(e.RowIndex).Cells(4).Value) Then
                If StudentsDataGridView.Rows(e.RowIndex).Cells(4).Value = "A" Then
                    StudentsDataGridView.Rows(e.RowIndex).Cells(3).Value = DBNull.Value
                End If
            End If
        End If
        Student_TotalMarks()
    End Sub


    ''' <summary>
    ''' Adds up the MarksCol cells of the student grid and skips nulls, so absent subjects add
    ''' nothing.
    ''' </summary>
    Private Sub Student_TotalMarks()
        Dim totm As Double = 0
        For Each row As DataGridViewRow In StudentsDataGridView.Rows
            If Not IsDBNull(row.Cells("MarksCol").Value) Then
                totm += Convert.ToDouble(row.Cells("MarksCol").Value)
            End If
        Next
        TotalMarksLabel.Text = "Total Marks: " & totm
    End Sub

    ''' <summary>
    ''' Any column from 4 on that is not a combo column is a marks column, so its starting value is
    ''' kept for the maximum check.
    ''' </summary>
    Private Sub StudentsClassDataGridView_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles StudentsClassDataGridView.CellBeginEdit
        If e.ColumnIndex >= 4 Then
            If Not TypeOf StudentsClassDataGridView.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn Then
                If Not IsDBNull(StudentsClassDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    Marks_Previous = Convert.ToDouble(StudentsClassDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                Else
                    Marks_Previous = 0
                End If
            End If

        End If
    End Sub

    Private Sub StudentsClassDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StudentsClassDataGridView.CellEndEdit
        If e.ColumnIndex >= 4 Then
            ' Marks columns carry the exam maximum in their Tag, and attendance combo columns
            ' carry no Tag. The column type is what tells a marks cell from an attendance cell.
            If Not TypeOf StudentsClassDataGridView.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn Then
                If Not IsDBNull(StudentsClassDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                    If Convert.ToDouble(StudentsClassDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) > MaxMarks Then
                        StudentsClassDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Marks_Previous

                    End If
                    ' The attendance column always comes right after its marks column, so index +
                    ' 1 reaches it.
                    StudentsClassDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex + 1).Value = "P"
                End If
                Dim _total As Double = 0

                ' Steps over the even marks columns from 4 up to the one before Total. For two
                ' subjects in 9 columns this reads 4 and 6. Val turns each cell into a number and
                ' nulls are skipped. The sum is taken over the grid's current row.
                For counter As Integer = 4 To StudentsClassDataGridView.Columns.Count - 2 Step 2

                    If Not IsDBNull(StudentsClassDataGridView.CurrentRow.Cells(counter).Value) Then
                        _total += Val(StudentsClassDataGridView.CurrentRow.Cells(counter).Value)
                    End If
                Next
                ' The last column is Total, as built in FillStudents.
                StudentsClassDataGridView.CurrentRow.Cells(StudentsClassDataGridView.Columns.Count - 1).Value = _total

            ElseIf TypeOf StudentsClassDataGridView.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn Then
                If Not IsDBNull(StudentsClassDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then

                    If StudentsClassDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "A" Then
                        StudentsClassDataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex - 1).Value = DBNull.Value
                    End If
                End If

            End If
        End If
        StudentsClassSummary()
    End Sub

    ''' <summary>
    ''' A student counts as present only when every attendance column reads P. The first null or A
    ''' marks the student absent. For example, P, P, A counts as absent, and P, null counts as
    ''' absent. Values other than P or A leave the flag unchanged. With no subject columns, every
    ''' student counts as present.
    ''' </summary>
    Private Sub StudentsClassSummary()
        Dim Mistake As Boolean
        Dim noofpresent As Integer = 0, noofabsent As Integer = 0

        For Each row As DataGridViewRow In StudentsClassDataGridView.Rows
            Mistake = False
            ' Starts at 5 and steps by 2, so it reads only the odd attendance columns and stops
            ' before the even Total column.
            For counter As Integer = 5 To StudentsClassDataGridView.Columns.Count - 1 Step 2
                If Not IsDBNull(row.Cells(counter).Value) Then
                    If row.Cells(counter).Value.ToString() = "P" Then
                        Mistake = False
                    ElseIf row.Cells(counter).Value.ToString() = "A" Then
                        Mistake = True
                        Exit For
                    End If
                Else
                    Mistake = True
                    Exit For
                End If
            Next
            If Mistake = True Then
                noofabsent += 1
            Else
                noofpresent += 1
            End If
        Next
        TotalNoofStudentsLabel.Text = "No of Students: " & StudentsClassDataGridView.Rows.Count
        PresentLabel.Text = "Present: " & noofpresent
        AbsentLabel.Text = "Absent: " & noofabsent
    End Sub

    ''' <summary>
    ''' Shows or hides the admission number column in the grid of the current mode. Student mode has
    ''' no such column here, so it is left alone.
    ''' </summary>
    Private Sub HideAdminNoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideAdminNoCheckBox.CheckedChanged
        If SubjectWiseRadioButton.Checked Then
            If HideAdminNoCheckBox.Checked Then
                StudentsSubjDataGridView.Columns("admin_no1").Visible = False
            Else
                StudentsSubjDataGridView.Columns("admin_no1").Visible = True
            End If
        ElseIf ClassRadioButton.Checked Then
            If HideAdminNoCheckBox.Checked Then

                StudentsClassDataGridView.Columns("AdminNo_2").Visible = False
            Else
                StudentsClassDataGridView.Columns("AdminNo_2").Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as above, for the roll number column.
    ''' </summary>
    Private Sub HideRollNoCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideRollNoCheckBox.CheckedChanged
        If SubjectWiseRadioButton.Checked Then
            If HideRollNoCheckBox.Checked Then
                StudentsSubjDataGridView.Columns("RollNo_1").Visible = False
            Else
                StudentsSubjDataGridView.Columns("RollNo_1").Visible = True
            End If
        ElseIf ClassRadioButton.Checked Then
            If HideRollNoCheckBox.Checked Then

                StudentsClassDataGridView.Columns("RollNo_2").Visible = False
            Else
                StudentsClassDataGridView.Columns("RollNo_2").Visible = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Offers to save pending edits before closing. The close goes ahead whatever the answer or the
    ''' save result.
    ''' </summary>
    Private Sub MarksEntryForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If myMarksData.HasChanges Then
            If MessageBox.Show("Are you sure you want to Save Changes", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                SaveButton_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each mode repeats FillStudents' selection checks and asks for confirmation. The delete uses
    ''' the keys from the last load. Class mode also passes the class and section currently shown.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Dim result As Integer
        If SubjectWiseRadioButton.Checked Then
            If MediumComboBox.SelectedIndex < 0 Then Exit Sub
            If ClassComboBox.SelectedIndex < 0 Then Exit Sub
            If SectionComboBox.SelectedIndex < 0 Then Exit Sub
            If SubjectComboBox.SelectedIndex < 0 Then Exit Sub
            If ExamComboBox.SelectedIndex < 0 Then Exit Sub
            If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                result = MarksClass.DeleteExamBySubject(_ExamId, _SubjectId)
            End If
        ElseIf StudentRadioButton.Checked Then
            If MediumComboBox.SelectedIndex < 0 Then Exit Sub
            If ClassComboBox.SelectedIndex < 0 Then Exit Sub
            If ExamComboBox.SelectedIndex < 0 Then Exit Sub
            If AdminNoTextBox.Text = String.Empty Then Exit Sub
            If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                result = MarksClass.DeleteExamByStudent(_ExamId, _AdminNo)
            End If
        ElseIf ClassRadioButton.Checked Then
            If MediumComboBox.SelectedIndex < 0 Then Exit Sub
            If ClassComboBox.SelectedIndex < 0 Then Exit Sub
            If SectionComboBox.SelectedIndex < 0 Then Exit Sub
            If ExamComboBox.SelectedIndex < 0 Then Exit Sub
            If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                result = MarksClass.DeleteExamByClass(_ExamId, ClassComboBox.Text, SectionComboBox.Text)
            End If
        End If
        ' result stays 0 if the user answers No, so nothing below runs.
        If result > 0 Then
            ' Accepting first stops the reload from offering to save edits to rows that were just
            ' deleted.
            myMarksData.AcceptChanges()
            MessageBox.Show("Data deleted", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            FillStudents()
        End If
    End Sub

    ''' <summary>
    ''' Makes both identifier columns visible first, then hides whatever the selection names, so a
    ''' new choice fully replaces the old one. It does nothing in student mode.
    ''' </summary>
    Private Sub HideComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles HideComboBox.SelectionChangeCommitted
        If SubjectWiseRadioButton.Checked Then
            StudentsSubjDataGridView.Columns("admin_no1").Visible = True
            StudentsSubjDataGridView.Columns("RollNo_1").Visible = True

            If HideComboBox.Text = "Admin No" Then
                StudentsSubjDataGridView.Columns("admin_no1").Visible = False
            End If
            If HideComboBox.Text = "Roll No" Then
                StudentsSubjDataGridView.Columns("RollNo_1").Visible = False
            End If
            If HideComboBox.Text = "Both" Then
                StudentsSubjDataGridView.Columns("admin_no1").Visible = False
                StudentsSubjDataGridView.Columns("RollNo_1").Visible = False
            End If
        ElseIf ClassRadioButton.Checked Then
            StudentsClassDataGridView.Columns("AdminNo_2").Visible = True

            StudentsClassDataGridView.Columns("RollNo_2").Visible = True
            If HideComboBox.Text = "Admin No" Then

                StudentsClassDataGridView.Columns("AdminNo_2").Visible = False
            End If
            If HideComboBox.Text = "Roll No" Then

                StudentsClassDataGridView.Columns("RollNo_2").Visible = False
            End If
            If HideComboBox.Text = "Both" Then

                StudentsClassDataGridView.Columns("AdminNo_2").Visible = False
                StudentsClassDataGridView.Columns("RollNo_2").Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sorts the current mode's grid ascending by the chosen column. Any other text, or student
    ''' mode, leaves the order as it is.
    ''' </summary>
    Private Sub SortComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortComboBox.SelectionChangeCommitted
        If SubjectWiseRadioButton.Checked Then
            If SortComboBox.Text = "Admin No" Then
                StudentsSubjDataGridView.Sort(StudentsSubjDataGridView.Columns("admin_no1"), System.ComponentModel.ListSortDirection.Ascending)
            ElseIf SortComboBox.Text = "Roll No" Then
                StudentsSubjDataGridView.Sort(StudentsSubjDataGridView.Columns("RollNo_1"), System.ComponentModel.ListSortDirection.Ascending)
            ElseIf SortComboBox.Text = "Student Name" Then
                StudentsSubjDataGridView.Sort(StudentsSubjDataGridView.Columns("StudentName"), System.ComponentModel.ListSortDirection.Ascending)
            End If
        ElseIf ClassRadioButton.Checked Then
            If SortComboBox.Text = "Admin No" Then
                StudentsClassDataGridView.Sort(StudentsClassDataGridView.Columns("AdminNo_2"), System.ComponentModel.ListSortDirection.Ascending)
            ElseIf SortComboBox.Text = "Roll No" Then
                StudentsClassDataGridView.Sort(StudentsClassDataGridView.Columns("RollNo_2"), System.ComponentModel.ListSortDirection.Ascending)
            ElseIf SortComboBox.Text = "Student Name" Then
                ' The student name column in the class grid keeps its designer name
                ' DataGridViewTextBoxColumn7.
                StudentsClassDataGridView.Sort(StudentsClassDataGridView.Columns("DataGridViewTextBoxColumn7"), System.ComponentModel.ListSortDirection.Ascending)
            End If
        End If
    End Sub

End Class
