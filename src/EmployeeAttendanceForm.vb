''' <summary>
''' A form that loads employee attendance for a chosen recent date and type, lets the user mark
''' morning and afternoon presence and leave types in a grid, then saves or deletes that day's
''' records. Load binds both leave-type combo columns, limits the date picker to the last 180 days
''' and hides Save and Delete according to permission flags. Show first validates the date with
''' CheckDate, then fills myAttendanceData and records myShownDate. Save and Delete act on that
''' stored table and date, so Show must run before either does anything useful. Grid edits keep each
''' half-day's presence flag and leave type consistent.
''' </summary>
Public Class EmployeeAttendanceForm
    ''' <summary>
    ''' Table bound to the grid and set only by Show; Save passes it whole, so edits made in the
    ''' grid reach the save through this table.
    ''' </summary>
    Private myAttendanceData As DataTable
    ''' <summary>
    ''' The date that was actually loaded, kept apart from the picker so that changing the picker
    ''' afterwards does not redirect Save or Delete to another day.
    ''' </summary>
    Private myShownDate As Date

    Private Sub EmployeeAttendanceForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each leave column gets its own call to GetLeaves; the Title is displayed while the Id is
        ' the stored value.
        AM_LeaveType.DataSource = LeaveTypes.GetLeaves
        AM_LeaveType.DisplayMember = "Title"
        AM_LeaveType.ValueMember = "Id"

        PM_LeaveType.DataSource = LeaveTypes.GetLeaves
        PM_LeaveType.DisplayMember = "Title"
        PM_LeaveType.ValueMember = "Id"

        ' Dates later than now or more than 180 days back cannot be picked.
        tDateTimePicker.MaxDate = DateTime.Now
        tDateTimePicker.MinDate = (DateTime.Now).AddDays(-180)


        ' A permission flag hides its button unless it equals exactly "Yes".
        If P_PayrollEntry <> "Yes" Then SaveButton.Visible = False
        If P_PayrollDelete <> "Yes" Then DeleteButton.Visible = False
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ' CheckDate returns True for a rejected date and has already warned the user and reset the
        ' picker, so nothing is loaded.
        If CheckDate() Then Exit Sub
        If TypeComboBox.Text.Length = 0 Then Exit Sub
        Dim DayClosed As Boolean
        ' Only the first character of the type text is passed. DayClosed starts False and is read
        ' below.
        myAttendanceData = Employee_AttendanceClass.GetEmployees(tDateTimePicker.Value.Date, TypeComboBox.Text.Substring(0, 1), DayClosed)
        myShownDate = tDateTimePicker.Value

        EmployeesDataGridView.AutoGenerateColumns = False
        EmployeesDataGridView.DataSource = myAttendanceData

        ' Delete is offered only when the loaded day is closed and the user also has delete
        ' permission.
        If DayClosed Then
            DeleteButton.Visible = (P_PayrollDelete = "Yes")
        Else
            DeleteButton.Visible = False
        End If
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' This guard covers both cases: Show has not run yet, so the table is Nothing, or the
        ' loaded day has no employee rows.
        If myAttendanceData IsNot Nothing AndAlso myAttendanceData.Rows.Count > 0 Then
            Dim newMainClassForSave As New Employee_Attendance_MainClass_Properties
            ' The header is always a normal day with empty remarks, dated from myShownDate rather
            ' than the current picker value.
            newMainClassForSave.DayType = "N"
            newMainClassForSave.tDate = myShownDate
            newMainClassForSave.Remarks = ""
            Employee_AttendanceClass.InsertGroupData(myAttendanceData, newMainClassForSave)
            MessageBox.Show("Data Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("No Data Found", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub tDateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDateTimePicker.ValueChanged

    End Sub

    ''' <summary>
    ''' A True result means reject. The Sunday check runs before the holiday lookup.
    ''' </summary>
    Private Function CheckDate() As Boolean
        If tDateTimePicker.Value.DayOfWeek = DayOfWeek.Sunday Then
            MessageBox.Show("Sunday is not valid", "Inform!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tDateTimePicker.Value = DateTime.Now.Date
            Return True
        End If

        'Check For holiday;
        Dim mySubTable As DataTable
        mySubTable = Employee_HolidaysClass.Employee_Holidays.Tables(0)
        ' The picker's date is put into the filter in its default string form inside quotes; any
        ' matching row marks the day as a holiday.
        Dim mySerachRows() As DataRow = mySubTable.Select("tDate='" & tDateTimePicker.Value.Date & "'", "")

        If mySerachRows.Length > 0 Then
            MessageBox.Show(tDateTimePicker.Value.ToString("dd/MMM/yyyy") & " is holiday")
            tDateTimePicker.Value = DateTime.Now.Date
            Return True
        End If

        Return False
    End Function


    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        ' The delete goes by the shown date alone, not by the grid rows; a result above zero is
        ' taken as success, otherwise no message appears.
        If myAttendanceData.Rows.Count > 0 Then
            If MessageBox.Show("Are you sure you want to delete", "Confirm!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                If Employee_AttendanceClass.Delete(myShownDate.Date) > 0 Then
                    MessageBox.Show("Data Deleted")
                End If
            End If
        End If
    End Sub


    Private Sub EmployeesDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles EmployeesDataGridView.CellEndEdit
        ' Runs only after edits to columns 3 to 6; below, columns 5 and 6 are handled as the AM
        ' and PM leave-type columns.
        If e.ColumnIndex = 3 Or e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            'AM
            If Not IsDBNull(EmployeesDataGridView.CurrentRow.Cells("AM").Value) Then
                If EmployeesDataGridView.CurrentRow.Cells("AM").Value = "Y" Then
                    EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value = "No"
                End If
            End If
            If Not IsDBNull(EmployeesDataGridView.CurrentRow.Cells("PM").Value) Then
                If EmployeesDataGridView.CurrentRow.Cells("PM").Value = "Y" Then
                    EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value = "No"
                End If
            End If

            ' An "N" (absent) flag with no leave type, or with "No", becomes "LOP"; any other
            ' chosen leave type is kept.
            If Not IsDBNull(EmployeesDataGridView.CurrentRow.Cells("AM").Value) Then
                If EmployeesDataGridView.CurrentRow.Cells("AM").Value = "N" Then
                    If IsDBNull(EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value) Then
                        EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value = "LOP"
                    ElseIf EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value = "No" Then
                        EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value = "LOP"
                    End If
                End If
            End If

            If Not IsDBNull(EmployeesDataGridView.CurrentRow.Cells("PM").Value) Then
                If EmployeesDataGridView.CurrentRow.Cells("PM").Value = "N" Then
                    If IsDBNull(EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value) Then
                        EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value = "LOP"
                    ElseIf EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value = "No" Then
                        EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value = "LOP"
                    End If
                End If
            End If


            ' Example: the AM flag is "N" and the user picks a leave type other than "No" or
            ' "LOP". The balance is fetched, and if it is zero or less a message is shown and the
            ' type falls back to "LOP".
            If e.ColumnIndex = 5 Then
                ' Picking "No" while the AM flag is "N" is turned back into "LOP".
                If EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value = "No" Then
                    If Not IsDBNull(EmployeesDataGridView.CurrentRow.Cells("AM").Value) Then
                        If EmployeesDataGridView.CurrentRow.Cells("AM").Value = "N" Then
                            EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value = "LOP"
                        End If
                    End If
                ElseIf EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value = "LOP" Then
                    'Proceed
                Else
                    Dim AM_Leaves As Double = Employee_AttendanceClass.GetEmployeeLeavesByType(EmployeesDataGridView.CurrentRow.Cells("EmpId").Value, EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value)
                    If AM_Leaves <= 0 Then
                        MessageBox.Show("No " & EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value & "s found")
                        EmployeesDataGridView.CurrentRow.Cells("AM_LeaveType").Value = "LOP"
                    End If
                End If
            ElseIf e.ColumnIndex = 6 Then
                If EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value = "No" Then
                    If Not IsDBNull(EmployeesDataGridView.CurrentRow.Cells("PM").Value) Then
                        If EmployeesDataGridView.CurrentRow.Cells("PM").Value = "N" Then
                            EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value = "LOP"
                        End If
                    End If
                ElseIf EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value = "LOP" Then
                    'Proceed
                Else
                    Dim PM_Leaves As Double = Employee_AttendanceClass.GetEmployeeLeavesByType(EmployeesDataGridView.CurrentRow.Cells("EmpId").Value, EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value)
                    If PM_Leaves <= 0 Then
                        MessageBox.Show("No " & EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value & "s found")
                        EmployeesDataGridView.CurrentRow.Cells("PM_LeaveType").Value = "LOP"
                    End If
                End If
            End If
        End If
    End Sub
End Class
