''' <summary>
''' Lists employees of one type and returns a choice: picking a type refills the grid, and Edit
''' stores the current row's first cell in PK_EmpNo and closes the form, so callers read PK_EmpNo
''' afterwards.
''' </summary>
Public Class EmployeesSearchForm

    Public PK_EmpNo As String

    Private Sub EmployeesSearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TypeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeComboBox.SelectedIndexChanged
        ' Only the type text's first character is sent as the code.
        Dim DT As DataTable = EmployeeClass.GetEmployeesByType(TypeComboBox.Text.Substring(0, 1))
        EmployeesDataGridView.AutoGenerateColumns = False
        EmployeesDataGridView.DataSource = DT
    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        If EmployeesDataGridView.CurrentRow IsNot Nothing AndAlso EmployeesDataGridView.CurrentRow.Cells(0).Value IsNot Nothing Then
            PK_EmpNo = EmployeesDataGridView.CurrentRow.Cells(0).Value
            Me.Close()
        End If
    End Sub
End Class
