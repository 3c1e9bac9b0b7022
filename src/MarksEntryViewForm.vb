' Lets the user pick a medium, class and exam, then shows a grid with one Y/N checkbox column per
' subject and a Details button per row that opens MarksEntryForm for that row. Load fills the
' medium and class lists, and committing a class fills the exam list. View rebuilds the subject
' columns from the "Subjects" table and binds the "Marks" table. The Details handler reads the
' same three selections, so medium must be chosen before class for the exam list to match.
Imports System.Windows.Forms

Public Class MarksEntryViewForm

#Region "Event Handlers"

    Private Sub MarksEntryViewForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Items_Add_Query("select MEDIUM from MEDIUM", MediumComboBox, 0, ControlNameAddEnum.ComboBox, 1)   'adds medium to CBO
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
    End Sub

    Private Sub ClassComboBox_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        ' The exam list uses the medium selected at this moment and is rebuilt only when a class
        ' is committed, not when the medium changes.
        ExamComboBox.DataSource = ExamNamesClass.ExamNamesByClass(ClassComboBox.Text, MediumComboBox.Text)
        ExamComboBox.DisplayMember = "examName"
        ExamComboBox.ValueMember = "id"

        ' Clearing the selection makes View refuse to run until an exam is picked explicitly.
        ExamComboBox.SelectedIndex = -1
    End Sub

    Private Sub ViewButton_Click(sender As Object, e As EventArgs) Handles ViewButton.Click
        If MediumComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Medium should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If ClassComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Class should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If ExamComboBox.SelectedIndex < 0 Then
            MessageBox.Show("Exam should be selected", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dataset As DataSet = MarksClass.GetExamViewByClass(MediumComboBox.Text, ClassComboBox.Text, ExamComboBox.SelectedValue, IncPerCheckBox.Checked)

        ' Keeps only the first column, so repeated View clicks don't stack columns; with 1 + 5
        ' subjects + Details = 7 columns, index 1 is removed six times.
        If MarksViewDataGridView.ColumnCount > 1 Then
            Do While MarksViewDataGridView.ColumnCount > 1
                MarksViewDataGridView.Columns.Remove(MarksViewDataGridView.Columns(1))
            Loop
        End If

        Dim gc As Graphics = Me.CreateGraphics()
        For Each dr As DataRow In dataset.Tables("Subjects").Rows
            Dim c As New DataGridViewCheckBoxColumn
            c.Name = "S_" & dr("ID").ToString
            c.HeaderText = dr("ShortName")
            c.FalseValue = "N"
            c.TrueValue = "Y"
            ' "S_" plus the subject ID must match a column name in the Marks table for the cell to
            ' bind.
            c.DataPropertyName = "S_" & dr("ID")
            MarksViewDataGridView.Columns.Add(c)

            ' Width is the header text width plus 10 pixels, e.g. 32.4 rounds to 32, giving 42.
            Dim sizef As SizeF = gc.MeasureString(MarksViewDataGridView.Columns("S_" & dr("ID").ToString).HeaderText, Me.Font)
            MarksViewDataGridView.Columns("S_" & dr("ID").ToString).Width = Convert.ToInt32(sizef.Width) + 10
        Next
        gc.Dispose()

        Dim dgbc As New DataGridViewButtonColumn
        dgbc.Name = "Details"
        dgbc.HeaderText = "Details"
        dgbc.Width = 70
        dgbc.DataPropertyName = "Details"
        MarksViewDataGridView.Columns.Add(dgbc)

        ' Set before binding so only the columns built above are shown.
        MarksViewDataGridView.AutoGenerateColumns = False
        MarksViewDataGridView.DataSource = dataset.Tables("Marks")
    End Sub

    Private Sub MarksViewDataGridView_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles MarksViewDataGridView.CellContentClick
        ' A RowIndex of -1 is a header click and is ignored.
        If e.RowIndex >= 0 AndAlso MarksViewDataGridView.Columns("Details").Index = e.ColumnIndex Then
            Dim MarksEntryForm As New MarksEntryForm
            MarksEntryForm.myMedium = MediumComboBox.Text
            MarksEntryForm.myCls = ClassComboBox.Text
            MarksEntryForm.myExamId = ExamComboBox.SelectedValue
            MarksEntryForm.IncPerCheckBox.Checked = IncPerCheckBox.Checked
            ' The first column's value of the current row is passed as the section.
            MarksEntryForm.mySec = MarksViewDataGridView.CurrentRow.Cells(0).Value
            MarksEntryForm.ShowDialog()
        End If
    End Sub

#End Region


    
End Class
