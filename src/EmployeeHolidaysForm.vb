''' <summary>
''' Lets the user edit the employee holiday table in a grid, save it through Employee_HolidaysClass,
''' and print it. The grid, the save and the print all work on that class's first table.
''' </summary>
Public Class EmployeeHolidaysForm

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Commits pending grid and binding edits first, so the last typed cell reaches the table
        ' before SaveUnits runs.
        HolidaysDataGridView.EndEdit()
        HolidaysDataGridView.BindingContext(HolidaysDataGridView.DataSource).EndCurrentEdit()
        ' The form stays open when SaveUnits reports zero or fewer saved rows.
        If (Employee_HolidaysClass.SaveUnits() > 0) Then Me.Close()
    End Sub

    Private Sub EmployeeHolidaysForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AcademicYearComboBox.Text = acadamicyear
        HolidaysDataGridView.AutoGenerateColumns = False
        HolidaysDataGridView.DataSource = Employee_HolidaysClass.Employee_Holidays.Tables(0)
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' Works on a copy, so removing the Id column leaves the bound grid's table intact.
        Dim tb As DataTable = Employee_HolidaysClass.Employee_Holidays.Tables(0).Copy()
        Dim headers() As String
        If tb IsNot Nothing Then
            Dim width(tb.Columns.Count - 1) As Integer
            tb.Columns.Remove("Id")
            ' Widths 12 and 30 apply to the first two columns left after Id is removed.
            width(0) = 12
            width(1) = 30
            Call DataTablePrint.FilePrint(tb, SchoolInfo.SchoolName, width, DataTablePrint.Align.Left, "Holidays", headers, 60, 2, 2, 1, 1, "-"c, False, "")
        End If
    End Sub
End Class
