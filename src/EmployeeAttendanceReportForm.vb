''' <summary>
''' Loads attendance rows for the chosen date range and section, then either binds them to the grid
''' or prints them. Both buttons re-run the same query and overwrite myEmployees, so printing uses
''' freshly fetched rows rather than what the grid currently shows.
''' </summary>
Public Class EmployeeAttendanceReportForm
#Region "Variables"
    ''' <summary>
    ''' Holds the most recently queried table; each button click replaces it.
    ''' </summary>
    Private myEmployees As DataTable
#End Region
#Region "Methods"
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ' The section's first letter ("H", "P", "K" or "A") is passed; with nothing selected, Text
        ' is empty and nothing is queried.
        If String.IsNullOrEmpty(EmpTypeComboBox.Text) Then Exit Sub
        myEmployees = Employee_AttendanceClass.GetAttendanceByDateWise(FromDateTimePicker.Value, ToDateTimePicker.Value, EmpTypeComboBox.Text.Substring(0, 1))
        EmployeesDataGridView.AutoGenerateColumns = False
        EmployeesDataGridView.DataSource = myEmployees
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' Same guard and query as the Show button, so an empty section selection prints nothing.
        If String.IsNullOrEmpty(EmpTypeComboBox.Text) Then Exit Sub
        myEmployees = Employee_AttendanceClass.GetAttendanceByDateWise(FromDateTimePicker.Value, ToDateTimePicker.Value, EmpTypeComboBox.Text.Substring(0, 1))

        If (Not myEmployees Is Nothing) Then

            ' Only the first five widths are set below; any further column keeps width 0.
            Dim tColumnSizes(myEmployees.Columns.Count - 1) As Integer
            tColumnSizes(0) = 10
            tColumnSizes(1) = 25
            tColumnSizes(2) = 15
            tColumnSizes(3) = 10
            tColumnSizes(4) = 10

            ' Two header lines: the full section text, then both range ends formatted dd/MM/yyyy.
            Dim headers As String() = New String(1) {("Type: " & EmpTypeComboBox.Text), ("From Date: " & FromDateTimePicker.Value.ToString("dd/MM/yyyy") & "     To Date: " & ToDateTimePicker.Value.ToString("dd/MM/yyyy"))}
            DataTablePrint.FilePrint(myEmployees, SchoolInfo.SchoolName, tColumnSizes, DataTablePrint.Align.Left, "Employee Attendance", headers, 60, 2, 2, 1, 1, "-"c, False, "")
        End If

    End Sub
#End Region
End Class
