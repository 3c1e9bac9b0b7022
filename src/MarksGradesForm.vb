''' <summary>
''' Lets the user pick a medium, class, exam, subjects and sections, fetches a grade report and
''' shows it in a grid, and can also print it. Load fills the medium and class lists and checks
''' every non-blank section. Committing a class fills the exam and subject lists from the current
''' medium text, so the medium should be chosen first. View and Print both run Generate, which
''' checks the choices, builds the subject and section filters, rebuilds the grade columns and binds
''' a copy of the report's Classes table. Print then renames the report's own columns and sends
''' Report.txt to the printer.
''' </summary>
Public Class MarksGradesForm
    ''' <summary>
    ''' Scratch reference shared by the list-filling handlers; it only holds the last item added.
    ''' </summary>
    Dim myItem As ListViewItem

    Private Sub MarksGradesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select MEDIUM from MEDIUM", MediumComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)

        Dim dtSections As DataTable = SectionClass.GetSections
        For Each drSec As DataRow In dtSections.Rows
            ' Blank section names are skipped, so they never reach the quoted section filter.
            If drSec.Item("Sec") <> "" Then
                myItem = SectionsListView.Items.Add(drSec.Item("Sec"))
                myItem.Checked = True
            End If
        Next
    End Sub

    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        If ClassComboBox.SelectedIndex >= 0 Then
            ' The exam list is not reloaded if the medium changes later.
            ExamComboBox.DataSource = ExamNamesClass.ExamNamesByClass(ClassComboBox.Text, MediumComboBox.Text)
            ExamComboBox.DisplayMember = "examName"
            ExamComboBox.ValueMember = "id"
            ' No exam is preselected, so Generate makes the user pick one.
            ExamComboBox.SelectedIndex = -1

            Dim dtSubjects As DataTable = SubjectListClass.GetSubjectsByClass(MediumComboBox.Text, ClassComboBox.Text)
            SubjectsListView.Items.Clear()
            For Each drSub As DataRow In dtSubjects.Rows
                myItem = SubjectsListView.Items.Add(drSub.Item("SUBJECT"))
                ' Generate sends this ID in sub-item 1 as the subject filter, not the displayed
                ' name.
                myItem.SubItems.Add(drSub.Item("ID"))
                myItem.Checked = True
            Next
        End If
    End Sub

    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        Generate(False)
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Generate(True)
    End Sub

    Private Sub Generate(ByVal Print As Boolean)
        If MediumComboBox.SelectedIndex < 0 Then MessageBox.Show("Medium is required", "", MessageBoxButtons.OK, MessageBoxIcon.Hand) : Return
        If ClassComboBox.SelectedIndex < 0 Then MessageBox.Show("Class is required", "", MessageBoxButtons.OK, MessageBoxIcon.Hand) : Return
        If ExamComboBox.SelectedIndex < 0 Then MessageBox.Show("Exam is required", "", MessageBoxButtons.OK, MessageBoxIcon.Hand) : Return
        ' Sections are not checked here; with none checked, Secs stays empty and is passed as is.
        If SubjectsListView.CheckedItems.Count = 0 Then MessageBox.Show("Subjects required.", "", MessageBoxButtons.OK, MessageBoxIcon.Hand) : Return

        Dim Secs As String = "", Subs As String = ""

        For Each singleItem As ListViewItem In SubjectsListView.CheckedItems
            ' For example, checked IDs 3 and 7 give "3,7,", and the next step trims this to "3,7".
            Subs &= singleItem.SubItems(1).Text & ","
        Next
        If Subs.Length > 0 Then Subs = Subs.Substring(0, Subs.Length - 1)

        For Each singleItem As ListViewItem In SectionsListView.CheckedItems
            ' Each name is quoted, so sections A and B give "'A','B'".
            Secs &= "'" & singleItem.Text & "',"
        Next
        If Secs.Length > 0 Then Secs = Secs.Substring(0, Secs.Length - 1)

        Dim dsReport As DataSet = MarksClass.ClassSectionsGrades_Report(MediumComboBox.Text, ClassComboBox.Text, CInt(ExamComboBox.SelectedValue), IncPerCheckBox.Checked, Subs, Secs)

        If MarksGradeDataGridView.ColumnCount > 2 Then
RemoveColumns:
            ' Columns 0 and 1 come from the designer and stay. Each pass removes column 2 and
            ' jumps back to rebuild the range, so it ends when two columns remain.
            For i As Integer = 2 To MarksGradeDataGridView.ColumnCount - 1
                MarksGradeDataGridView.Columns.Remove(MarksGradeDataGridView.Columns(2))
                GoTo RemoveColumns
            Next
        End If

        Dim gfx As Graphics = Me.CreateGraphics

        For Each dr As DataRow In dsReport.Tables("MarksGrade").Rows
            MarksGradeDataGridView.Columns.Add("G_" & dr.Item("id"), dr("gra"))
            MarksGradeDataGridView.Columns("G_" & dr.Item("id").ToString).DataPropertyName = "G_" & dr.Item("id")
            Dim headerSize As SizeF = gfx.MeasureString(MarksGradeDataGridView.Columns("G_" & dr.Item("id").ToString).HeaderText, Me.Font)
            ' Width is the header text measured in the form font, plus 10 pixels of padding.
            MarksGradeDataGridView.Columns("G_" & dr.Item("id").ToString).Width = Convert.ToInt32(headerSize.Width) + 10
        Next

        gfx.Dispose()

        MarksGradeDataGridView.Columns.Add("Total", "Total")
        MarksGradeDataGridView.Columns("Total").Width = 50
        MarksGradeDataGridView.Columns("Total").DataPropertyName = "Total"

        MarksGradeDataGridView.AutoGenerateColumns = False
        ' The grid is bound to a copy, so renaming the columns for printing below does not touch
        ' the grid's DataPropertyName bindings.
        Dim ds As DataSet = dsReport.Copy
        MarksGradeDataGridView.DataSource = ds.Tables("Classes")

        If Print Then
            ' Printed headers use "Section" and, from index 2 on, each column's caption.
            dsReport.Tables("Classes").Columns("Sec").ColumnName = "Section"
            For i As Integer = 2 To dsReport.Tables("Classes").Columns.Count - 1
                dsReport.Tables("Classes").Columns(i).ColumnName = dsReport.Tables("Classes").Columns(i).Caption
            Next
            Dim ColWidths(dsReport.Tables("Classes").Columns.Count - 1) As Integer
            Dim RowHeading(1) As String

            ColWidths(0) = 7
            ColWidths(1) = 10
            For i As Integer = 2 To dsReport.Tables("Classes").Columns.Count - 1
                ' Each width is the header length, so a caption "Total" gives 5.
                ColWidths(i) = dsReport.Tables("Classes").Columns(i).ColumnName.Length
            Next

            RowHeading(0) = "Medium: " & MediumComboBox.Text & "     Academic Year: " & acadamicyear
            RowHeading(1) = "Class: " & ClassComboBox.Text

            Dim Change As String = vbCrLf

            Call DataTablePrint.FilePrint(dsReport.Tables("Classes"), SchoolInfo.SchoolName & ", " & SchoolInfo.City, ColWidths, DataTablePrint.Align.Left, "Student Marks", RowHeading, 60, 2, 2, 1, 1, "-"c, False, Change)

            ' The LaserPrint setting chooses which routine sends Report.txt to the printer.
            If modCommon.LaserPrint Then
                PrintComLaser("Report.txt")
            Else
                PrintCom("Report.txt")
            End If
        End If
    End Sub

End Class
