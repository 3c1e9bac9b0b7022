''' <summary>
''' Inserts one month's salary data for one employee type through Employee_SalaryClass.Insert, but
''' only after checking that attendance for that month and year is complete. A separate form shows
''' the results. Saving is offered only when P_PayrollEntry is "Yes".
''' </summary>
Public Class EmployeeSalaryForm

    Private Sub EmployeeSalaryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaymentMonthComboBox.DataSource = CommonClass.GetMonths()
        PaymentMonthComboBox.DisplayMember = "MonthName"
        PaymentMonthComboBox.ValueMember = "MonthNo"
        If P_PayrollEntry <> "Yes" Then SaveButton.Visible = False
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' A non-empty result from AttendanceExists means some days lack attendance. Its last two
        ' characters are cut off before it is shown, and nothing is inserted.
        Dim Opresult As String = Employee_AttendanceClass.AttendanceExists(CInt(PaymentMonthComboBox.SelectedValue), PaymentYearDateTimePicker.Value.Year)
        If Opresult <> String.Empty Then
            Opresult = Opresult.Substring(0, Opresult.Length - 2)
            MessageBox.Show(Opresult + " Days attendance data not exists", "Inform!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If EmpTypeComboBox.Text = String.Empty Then
            MessageBox.Show("Select employee type", "Inform!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The month comes from the combo's MonthNo value and the year from the year picker. Only
        ' the first letter of the type text is passed, e.g. "Teaching" gives "T".
        Dim result As Integer = Employee_SalaryClass.Insert(PaymentDateTimePicker.Value.Date, CInt(PaymentMonthComboBox.SelectedValue), PaymentYearDateTimePicker.Value.Year, EmpTypeComboBox.Text.Substring(0, 1))
        If result > 0 Then MessageBox.Show("Data Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        ' Using disposes the view form once its modal dialog closes.
        Using objproc As New EmployeeSalaryViewForm
            objproc.ShowDialog()
        End Using
    End Sub
End Class
