''' <summary>
''' Lists and prints pending fees for every class over a chosen month range and academic year.
''' FillGrid gathers the class names, widens the pickers to whole months and binds the table from
''' Fee_TransactionClass.GetPendingFeeByClasses to the grid, keeping it in myFeeData. Printing
''' refills the grid, edits that shared table, writes Report.txt and sends it to a printer.
''' </summary>
Public Class ConsolidatedFeeForm
    Private myFeeData As DataTable
    Private Sub ConsolidatedFeeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AcademicYearComboBox.Items.Add(acadamicyear)
        Me.AcademicYearComboBox.Text = acadamicyear
    End Sub
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        FillGrid()
    End Sub
    Private Sub FillGrid()
        ' A ComboBox that is never shown is used only to collect the class names that
        ' Items_Add_Query loads from the cls table.
        Dim [myClass] As New ComboBox
        Items_Add_Query("select cls from cls", [myClass], 0, ControlNameAddEnum.ComboBox, 1)
        ' With no classes the bounds become (-1), which gives an empty array rather than an error.
        Dim myClasses([myClass].Items.Count - 1) As String
        Dim c As Integer = 0
        For Each s As String In [myClass].Items
            myClasses(c) = s
            c = c + 1
        Next
        Dim FromMonth As DateTime = New DateTime(Me.FromMonthPicker.Value.Year, Me.FromMonthPicker.Value.Month, 1)
        Dim ToMonth As DateTime = New DateTime(Me.ToMonthPicker.Value.Year, Me.ToMonthPicker.Value.Month, 1)
        ' The end date is moved to the last day of the chosen month: month 4 gives day 1 of month
        ' 5, then day 30 of month 4.
        ToMonth = ToMonth.AddMonths(1)
        ToMonth = ToMonth.AddDays(-1)
        myFeeData = Fee_TransactionClass.GetPendingFeeByClasses(myClasses, FromMonth, ToMonth, Me.AcademicYearComboBox.Text)

        FeesDataGridView.AutoGenerateColumns = False
        FeesDataGridView.DataSource = myFeeData

    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        FillGrid()
        If Not myFeeData Is Nothing Then
            ' The array is sized by column count, but the first five entries are set, so the table
            ' needs at least five columns.
            Dim colwidth(myFeeData.Columns.Count - 1) As Integer
            colwidth(0) = 15
            colwidth(1) = 15
            colwidth(2) = 16
            colwidth(3) = 15
            colwidth(4) = 15

            ' This expects exactly one row with FeeType 'Totals:' and removes it from the table
            ' the grid also shows.
            myFeeData.Select("FeeType='Totals:'")(0).Delete()
            DataTablePrint.Col_Total(2)
            DataTablePrint.Col_Total(3)
            DataTablePrint.Col_Total(4)


            Dim footer(1) As String
            footer(0) = "Academic Year: " & Me.AcademicYearComboBox.Text
            footer(1) = "From Month: " & FromMonthPicker.Value.Month & "-" & FromMonthPicker.Value.Year & _
            "     To Month: " & ToMonthPicker.Value.Month & "-" & ToMonthPicker.Value.Year
            DataTablePrint.FilePrint(myFeeData, SchoolInfo.SchoolName, colwidth, DataTablePrint.Align.Left, "Consilidated Fee Dues", footer, 60, 2, 2, 1, 1, "-"c, False, "")
            If LaserPrint Then
                PrintComLaser("Report.txt")
            Else
                PrintCom("Report.txt")
            End If

            ' Refilling restores the totals row deleted above, so the grid shows complete data
            ' again.
            Call FillGrid()
        End If
    End Sub


End Class
