''' <summary>
''' Lets staff load a class's students for an academic year, give each a section or a roll number in
''' a bound grid, and then save or print the result. Every load goes through ShowButton_Click, which
''' replaces the shared myStudents table. The grid, the save, the print, the duplicate check and the
''' numbering all read and write that table. In section mode the whole class is loaded with the roll
''' number column hidden; in roll number mode one section is loaded and the chosen sort is applied
''' to the grid. Edits stay in myStudents until SaveButton_Click passes it to
''' StudentAdminClass.SaveStudents.
''' </summary>
Public Class SectionRollNoAllotmentForm
    ''' <summary>
    ''' The class list bound to the grid. It is Nothing until a class is loaded, and every reload
    ''' replaces it, which drops unsaved edits.
    ''' </summary>
    Dim myStudents As DataTable

    Private Sub SectionRollNoAllotmentForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select SEC from SEC", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select ACADEMIC from ACADEMIC", AcademicYearComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Me.SectionComboBox.Items.Add("All")
        ' The sec control is bound to its own section list, with SEC as both the shown text and
        ' the stored value.
        Me.sec.DataSource = SectionClass.GetSections()
        Me.sec.DisplayMember = "SEC"
        Me.sec.ValueMember = "SEC"
        AcademicYearComboBox.Text = acadamicyear
        ' Setting the index in code does not raise SelectionChangeCommitted, so no grid sort
        ' happens at load.
        SortComboBox.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Reached through the class, section and mode handlers below. It returns quietly while no
    ''' class is chosen.
    ''' </summary>
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ClassComboBox.Text = String.Empty Then Return
        If SectionRadioButton.Checked Then
            myStudents = StudentAdminClass.GetStudentsByAcademicYear(AcademicYearComboBox.Text, ClassComboBox.Text, "")
            StudentsDataGridView.Columns("rollNo").Visible = False
        Else
            ' Roll number mode needs a single section. Without one the grid is emptied, but
            ' myStudents keeps its previous table for save and print.
            If SectionComboBox.Text = String.Empty Then
                StudentsDataGridView.DataSource = Nothing
                Return
            End If
            myStudents = StudentAdminClass.GetStudentsByAcademicYear(AcademicYearComboBox.Text, ClassComboBox.Text, SectionComboBox.Text)
            StudentsDataGridView.Columns("rollNo").Visible = True
        End If

        ' Only the columns defined on the grid are shown, so extra fields in the table do not add
        ' grid columns.
        StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = myStudents
        ' The sort handler is called directly so the chosen order shows right after a reload.
        If RollNoRadioButton.Checked Then
            SortComboBox_SelectionChangeCommitted(Nothing, Nothing)
        End If
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Saving is refused unless P_AdmnEntry is exactly "Yes".
        If P_AdmnEntry <> "Yes" Then MessageBox.Show("You can not save trail version.", "", MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub
        ' The message only appears when SaveStudents returns a count above zero.
        If StudentAdminClass.SaveStudents(myStudents, AcademicYearComboBox.Text) > 0 Then
            MessageBox.Show("Data Saved")
        End If
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        If Not myStudents Is Nothing Then
            ' The print layout is made on a copy, so the grid keeps myStudents with its unsaved
            ' sections and roll numbers. It drops three columns and renames by position.
            Dim PrintStudents As DataTable = myStudents.Copy()
            PrintStudents.Columns.Remove("Gender")
            PrintStudents.Columns.Remove("grp")
            PrintStudents.Columns.Remove("yea")

            ' Positions 2 and 3 depend on the table's column order after the three removals; a
            ' different order would put these labels on the wrong columns.
            PrintStudents.Columns(2).ColumnName = "Section"
            PrintStudents.Columns(3).ColumnName = "Roll No"

            '-- Prepare column width structure...
            Dim ColWidth(PrintStudents.Columns.Count - 1) As Integer
            ' Only the first four widths are set, and any further columns keep 0.
            ColWidth(0) = 10
            ColWidth(1) = 30
            ColWidth(2) = 10
            ColWidth(3) = 10

            '-- Define title line for each page (Optional)...
            Dim title() As String = {"Academic Year: " & Me.AcademicYearComboBox.Text, "Class: " & Me.ClassComboBox.Text & "/" & Me.SectionComboBox.Text}
            '-- Print DataTable...
            DataTablePrint.FilePrint(PrintStudents, SchoolInfo.SchoolName, ColWidth, DataTablePrint.Align.Left, "Student Section & RollNos", title, 60, 2, 2, 1, 1, "-"c, False, "")
        End If
    End Sub

    Private Sub StudentsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StudentsDataGridView.CellEndEdit
        ' Index 4 is taken as the grid's roll number column, so edits to any other column are not
        ' checked.
        If e.ColumnIndex <> 4 Then Exit Sub
        If IsDBNull(StudentsDataGridView.Rows(e.RowIndex).Cells("rollNo").Value) Then Exit Sub
        ' Val turns text that does not start with digits into 0, so such entries skip the check.
        If Val(StudentsDataGridView.Rows(e.RowIndex).Cells("rollNo").Value) = 0 Then Exit Sub

        ' The filter is built from the raw cell text, so only numeric entries make a valid
        ' expression; any other row already holding this number counts as a clash.
        Dim dr() As DataRow = myStudents.Select("rollNo=" & StudentsDataGridView.Rows(e.RowIndex).Cells("rollNo").Value & "")
        ' The edited row is matched by reference and left out. For example, if another row holds 5
        ' and this row is set to 5, dr holds that other row, the message shows, and this cell is
        ' reset to DBNull.
        Dim EditedRow As DataRow = CType(StudentsDataGridView.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
        If dr.Any(Function(r) r IsNot EditedRow) Then
            MessageBox.Show("Roll No already exists")
            StudentsDataGridView.Rows(e.RowIndex).Cells("rollNo").Value = DBNull.Value
        End If
    End Sub

    Private Sub SectionRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SectionRadioButton.CheckedChanged
        ' Runs both when this button is checked and when it loses the check, sets the panel the
        ' same way each time, and then reloads.
        RollNoPanel.Enabled = False
        ShowButton_Click(Nothing, Nothing)
    End Sub

    Private Sub RollNoRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RollNoRadioButton.CheckedChanged
        RollNoPanel.Enabled = True
        ShowButton_Click(Nothing, Nothing)
    End Sub

    Private Sub ClassComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectedIndexChanged
        ShowButton_Click(Nothing, Nothing)
    End Sub

    Private Sub SectionComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SectionComboBox.SelectionChangeCommitted
        ShowButton_Click(Nothing, Nothing)
    End Sub

    Private Sub ApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        If StartingNoTextBox.Text = String.Empty Then MessageBox.Show("Starting Roll No is required") : Exit Sub
        If Not Integer.TryParse(StartingNoTextBox.Text, Nothing) Then MessageBox.Show("Starting Roll No must be a number") : Exit Sub
        If myStudents Is Nothing Then Exit Sub
        Dim myRows() As DataRow
        ' Rows are ordered here by DataTable.Select, independent of the grid's sort. Any text
        ' other than the two names sorts by gender.
        If Me.SortComboBox.Text = "Admin No" Then
            myRows = myStudents.Select("", "admin_no1")
        ElseIf Me.SortComboBox.Text = "Student Name" Then
            myRows = myStudents.Select("", "StudentName")
        Else
            myRows = myStudents.Select("", "gender")
        End If

        ' Numbers run on from the start value and overwrite any earlier ones. For example, start
        ' 101 with three rows gives 101, 102 and 103. No duplicate check runs here.
        Dim NextRollNo As Integer = Convert.ToInt32(StartingNoTextBox.Text)
        For Each dr As DataRow In myRows
            dr("rollNo") = NextRollNo
            NextRollNo += 1
        Next
    End Sub

    ''' <summary>
    ''' Sorting the bound grid reorders only the view, not myStudents, which is why ApplyButton does
    ''' its own ordering.
    ''' </summary>
    Private Sub SortComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortComboBox.SelectionChangeCommitted
        If SortComboBox.Text = "Admin No" Then
            StudentsDataGridView.Sort(StudentsDataGridView.Columns("admin_no1"), System.ComponentModel.ListSortDirection.Ascending)
        ElseIf SortComboBox.Text = "Student Name" Then
            StudentsDataGridView.Sort(StudentsDataGridView.Columns("StudentName"), System.ComponentModel.ListSortDirection.Ascending)
        Else
            StudentsDataGridView.Sort(StudentsDataGridView.Columns("gender"), System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub
End Class
