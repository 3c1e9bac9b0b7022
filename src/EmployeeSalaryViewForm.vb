''' <summary>
''' Shows salary rows for a chosen month, year and section in a grid, loaded when the Show button is
''' clicked; Load binds the month list first, so the button can read a month number from
''' SelectedValue.
''' </summary>
Public Class EmployeeSalaryViewForm

    Dim myCellStyle As New DataGridViewCellStyle

    Private Sub EmployeeSalaryViewForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaymentMonthComboBox.DataSource = CommonClass.GetMonths()
        PaymentMonthComboBox.DisplayMember = "MonthName"
        ' SelectedValue then carries MonthNo, which ShowButton_Click converts with CInt.
        PaymentMonthComboBox.ValueMember = "MonthNo"
        myCellStyle.BackColor = System.Drawing.Color.Blue
        myCellStyle.ForeColor = System.Drawing.Color.White

    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ' Set before binding, so only the grid's predefined columns appear.
        SalaryDataGridView.AutoGenerateColumns = False
        ' Only the section's first letter is passed: H, P, K or A. With no section picked, Text is
        ' empty and nothing is shown.
        If EmpTypeComboBox.Text.Length = 0 Then Exit Sub
        ' Only the picker's Year is used; its day and month are ignored.
        SalaryDataGridView.DataSource = Employee_SalaryClass.GetSalaryByMonth(CInt(PaymentMonthComboBox.SelectedValue), PaymentYearDateTimePicker.Value.Year, EmpTypeComboBox.Text.Substring(0, 1))
    End Sub

    Private Sub SalaryDataGridView_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles SalaryDataGridView.CellFormatting
    End Sub
End Class
