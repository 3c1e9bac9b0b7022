''' <summary>
''' Lets the user filter admissions by academic year, class, section and gender, and pick which
''' report fields to include in a grid bound to a column-definition table. On load, the form fills
''' the filter lists and loads the columns for the report named by ReportName. Show turns the
''' filters into a WHERE clause, saves the field selections, fetches the rows through
''' StudentAdminClass.GetAdmissions and opens AdmissionReportViewForm as a modal dialog. The section
''' filter is enabled only after a specific class is chosen.
''' </summary>
Public Class AdmissionReportsForm
    ''' <summary>
    ''' Table 0 is bound to the fields grid, and its Selected column decides which fields are
    ''' reported. It is saved back each time Show is clicked.
    ''' </summary>
    Private myReportColumns As DataSet
    Dim ReportName As String = "Admissions"

    Private Sub AdmissionReportsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OrderByComboBox.SelectedIndex = 0
        'Cls Add
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        'Sec
        Items_Add_Query("select SEC from SEC", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        'class addd

        ClassComboBox.Items.Add("All")
        ' "All" is added after the queried classes. With the text set to "All", no class filter is
        ' applied.
        ClassComboBox.Text = "All"
        SectionComboBox.Items.Add("All")
        ' Section stays disabled while the class is "All". ClassComboBox_SelectionChangeCommitted
        ' enables it again.
        SectionComboBox.Enabled = False
        SectionComboBox.Text = "All"
        'Acadamic year addd
        AcademicYearComboBox.Items.Add(acadamicyear)
        AcademicYearComboBox.Text = acadamicyear

        GenderComboBox.Text = "All"

        myReportColumns = Report_ColsClass.GetReportColumns(ReportName)
        ReportFieldsDataGridView.AutoGenerateColumns = False
        ReportFieldsDataGridView.DataSource = myReportColumns.Tables(0)
        modCommon.FillReadOnlyColumnColor(ReportFieldsDataGridView)
        ' Called directly so the grid layout matches the checkbox's starting state before the user
        ' changes it.
        ShowCheckBox_CheckedChanged(Nothing, Nothing)
 
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ' Counts the rows ticked as selected. With none ticked there is nothing to show, so no
        ' query runs.
        If myReportColumns.Tables(0).Select("Selected=True").Length = 0 Then
            MessageBox.Show("Report Fields should be selected")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ShowButton.Enabled = False 'to disable users to click on button
        ' Lets the wait cursor and the disabled button repaint before the query blocks the form.
        Application.DoEvents()

        Dim myTable As DataTable
        Dim myCriteria As String
        Dim myHead As String = "Academic Year: " & acadamicyear & ", Class: " & ClassComboBox.Text & ", " & "Gender: " & GenderComboBox.Text

        ' The academic year is always applied, and each other filter appends "and ..." unless it
        ' is "All". For example, class 5 with gender Male adds and a.yea='5' and Gender='Male'.
        myCriteria = " Where a.academicyear = '" & acadamicyear & "' "
        If ClassComboBox.Text = "All" Then
        Else
            myCriteria = myCriteria & "and a.yea='" & ClassComboBox.Text.Replace("'", "''") & "' "
        End If

        If SectionComboBox.Text <> "All" Then
            myCriteria = myCriteria & "and a.sec='" & SectionComboBox.Text.Replace("'", "''") & "' "
        End If
        If GenderComboBox.Text = "All" Then
        Else
            myCriteria = myCriteria & "and Gender='" & GenderComboBox.Text.Replace("'", "''") & "'"
        End If
        ' Commits a pending checkbox edit to the DataTable. Otherwise the last toggled field could
        ' be missed by the save and the query.
        ReportFieldsDataGridView.EndEdit()
        ReportFieldsDataGridView.BindingContext(ReportFieldsDataGridView.DataSource).EndCurrentEdit()
        Report_ColsClass.SaveReportColumns(myReportColumns)
        myTable = StudentAdminClass.GetAdmissions(myCriteria, myReportColumns.Tables(0), OrderByComboBox.Text)

        Me.Cursor = Cursors.Default
        ShowButton.Enabled = True
        Application.DoEvents()

        Dim AReportView As New AdmissionReportViewForm
        AReportView.StudentsData = myTable
        AReportView.AYear = acadamicyear
        AReportView.AClass = ClassComboBox.Text
        AReportView.Gender = GenderComboBox.Text
        ' Blocks until the viewer closes.
        AReportView.ShowDialog()
 
    End Sub

    Private Sub ShowCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCheckBox.CheckedChanged
        ' When column names are shown, the head column narrows from 300 to 150 so both columns
        ' fit.
        If ShowCheckBox.Checked Then
            ColumnName_Col.Visible = True
            ColumnHead_Col.Width = 150
        Else
            ColumnName_Col.Visible = False
            ColumnHead_Col.Width = 300
        End If
    End Sub

    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        ' Choosing "All" resets Section to "All", so Show never filters by section without a
        ' class.
        If ClassComboBox.Text = "All" Then
            SectionComboBox.Text = "All"
            SectionComboBox.Enabled = False
        Else
            SectionComboBox.Enabled = True
        End If
    End Sub

    Private Sub ReportFieldsDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ReportFieldsDataGridView.CellContentClick

    End Sub

    Private Sub ReportFieldsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ReportFieldsDataGridView.CellEndEdit
        ' When the checkbox in column 1 is unticked, cell 4 of that row is cleared to DBNull.
        If e.ColumnIndex = 1 Then
            If ReportFieldsDataGridView.CurrentRow.Cells(1).Value = False Then
                ReportFieldsDataGridView.CurrentRow.Cells(4).Value = DBNull.Value
                ReportFieldsDataGridView.Refresh()
            End If
        End If
    End Sub

End Class
