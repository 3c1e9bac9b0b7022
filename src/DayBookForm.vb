' Loads the day book for the picked date, then either shows it in the grid with an added totals
' row or prints it through DataTablePrint. Each button reloads the table, and printing gets its
' totals from DataTablePrint instead of a row.
Imports STUDENTMANAGEMENTSYSTEM.DataTablePrint

Public Class DayBookForm
    Dim myDayBookData As DataTable
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        myDayBookData = VouchersClass.DayBook(tDateTimePicker.Value.Date)

        Dim totalRow As DataRow = myDayBookData.NewRow()
        totalRow("Narration") = "Totals:"
        ' An empty filter sums every row; on a day with no vouchers Compute returns DBNull, so the
        ' totals cells stay blank.
        totalRow("Debit") = myDayBookData.Compute("sum(Debit)", "")
        totalRow("Credit") = myDayBookData.Compute("sum(Credit)", "")
        ' The row is added only after both sums are computed, so it does not count itself.
        myDayBookData.Rows.Add(totalRow)
        DayBookDataGridView.AutoGenerateColumns = False
        DayBookDataGridView.DataSource = myDayBookData


    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        myDayBookData = VouchersClass.DayBook(tDateTimePicker.Value.Date)

        If myDayBookData IsNot Nothing Then
            ' The array is sized from the column count, so the six widths set below need at least
            ' six columns.
            Dim cWidth(myDayBookData.Columns.Count - 1) As Integer
            cWidth(0) = 20
            cWidth(1) = 25
            cWidth(2) = 10
            cWidth(3) = 10
            cWidth(4) = 10
            cWidth(5) = 10

            DataTablePrint.Col_Decimal(4, 2)
            DataTablePrint.Col_Decimal(5, 2)
            DataTablePrint.Col_Total(4)
            DataTablePrint.Col_Total(5)

            Dim memoTitles As String() = {"Date: " & tDateTimePicker.Value.ToString("dd/MM/yyyy")}
            DataTablePrint.FilePrint(myDayBookData, SchoolInfo.SchoolName, cWidth, DataTablePrint.Align.Left, "Day Book", memoTitles, 60, 2, 2, 1, 1, "-"c, False, "")
        End If
    End Sub
End Class
