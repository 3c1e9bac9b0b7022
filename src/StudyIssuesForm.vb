''' <summary>
''' Fills the academic-year combo box from the ACADEMIC table when the form loads. When the user
''' commits a year, the form binds that year's study records to the grid and then colours its report
''' columns.
''' </summary>
Public Class StudyIssuesForm

    Private Sub TCIssuesForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Items_Add_Query("select ACADEMIC from ACADEMIC", Me.AcademicYearComboBox, 0, ControlNameAddEnum.ComboBox, 1)
    End Sub


    

    Private Sub AcademicYearComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles AcademicYearComboBox.SelectionChangeCommitted
        Dim str As DataTable
        str = StudyInfoClass.StudyByAcademicYear(AcademicYearComboBox.Text)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = str
        FillReportColumnColor(DataGridView1)
    End Sub
End Class
