''' <summary>
''' Fills the academic year list from the ACADEMIC table on load, then shows the TC issues for
''' whichever year the user commits in the grid.
''' </summary>
Public Class TCIssuesForm

    Private Sub TCIssuesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select ACADEMIC from ACADEMIC", AcademicYearComboBox, 0, ControlNameAddEnum.ComboBox, 1)
    End Sub

    Private Sub AcademicYearComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles AcademicYearComboBox.SelectionChangeCommitted
        Dim dt As DataTable = TCInfoClass.TCIssuesByAcademicYear(AcademicYearComboBox.Text)
        ' Turned off so the grid keeps only its designer-defined columns rather than adding one
        ' for every column in the returned table.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        FillReportColumnColor(DataGridView1)
    End Sub
End Class
