''' <summary>
''' Lets a user pick an employee, load that employee's attendance between two dates into a grid, and
''' print it. The Show and Print handlers each refetch the table into the shared field, so printing
''' does not depend on Show having run first. The Pick handler fills the text box's Text and Tag,
''' and both are read by the print header.
''' </summary>
Public Class EmployeeAttendanceByIdForm
    Private myAttendance As DataTable
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        myAttendance = Employee_AttendanceClass.GetAttendanceByEmployee(FromDateTimePicker.Value, ToDateTimePicker.Value, EmpIdTextBox.Text)
        ' With auto-generation off, the grid shows only the columns already defined on it.
        AttendanceDataGridView.AutoGenerateColumns = False
        AttendanceDataGridView.DataSource = myAttendance
    End Sub

    Private Sub PickButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickButton.Click
        Using frm As New PickEmployeesForm
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                EmpIdTextBox.Text = frm.SelectedEmployee.Text
                ' Text holds the value used as the query key, while Tag holds the second subitem
                ' and is used only in the print header.
                EmpIdTextBox.Tag = frm.SelectedEmployee.SubItems(1).Text
            End If
        End Using
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        myAttendance = Employee_AttendanceClass.GetAttendanceByEmployee(FromDateTimePicker.Value, ToDateTimePicker.Value, EmpIdTextBox.Text)
        ' A Nothing result ends printing without any message.
        If myAttendance Is Nothing Then Exit Sub
        ' The array is sized to the column count. The next five assignments need at least five
        ' columns, and any later columns keep width 0.
        Dim ColumnWidth(0 To myAttendance.Columns.Count - 1) As Integer
        ColumnWidth(0) = 12
        ColumnWidth(1) = 6
        ColumnWidth(2) = 6
        ColumnWidth(3) = 10
        ColumnWidth(4) = 10
        Dim header(0 To 1) As String
        header(0) = "Employee: " & EmpIdTextBox.Tag & "/" & EmpIdTextBox.Text
        header(1) = "From Date: " & FromDateTimePicker.Value.ToString("dd/MM/yyyy") & _
                    "     To Date: " & ToDateTimePicker.Value.ToString("dd/MM/yyyy")
        DataTablePrint.FilePrint(myAttendance, _
                                SchoolInfo.SchoolName, _
                                ColumnWidth, _
                                DataTablePrint.Align.Left, _
                                "Employee Attendance", _
                                header, _
                                60, _
                                2, _
                                2, _
                                1, _
                                1, _
                                "-"c, _
                                False, _
                                "")
    End Sub
End Class
