' Shows and prints the students who were sent an absence SMS for a chosen date, class and report
' type. On load, the class list is filled from the database and "All" is added as the default.
' View checks both selections, fetches the rows into myData and binds them to the grid. Print runs
' View again, then prints a reshaped copy of myData.
Imports STUDENTMANAGEMENTSYSTEM.MobileSMSClass

Public Class AbsentsSMSSentListForm

    ''' <summary>
    ''' Holds the last table fetched by View; it stays Nothing until a View gets past both checks.
    ''' </summary>
    Dim myData As DataTable

    Private Sub AbsentsSMSSentListForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        ClassComboBox.Items.Add("All")
        ClassComboBox.Text = "All"
    End Sub

    Private Sub ViewButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        If ReportTypeComboBox.SelectedIndex = -1 Then
            MessageBox.Show("Report Type is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ReportTypeComboBox.Focus()
            Exit Sub
        End If

        If ClassComboBox.SelectedIndex = -1 Then
            MessageBox.Show("Class is required", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ClassComboBox.Focus()
            Exit Sub
        End If

        myData = AbsentsSentList(tDateTimePicker.Value, ClassComboBox.Text, ReportTypeComboBox.Text)
        ' Only the grid columns defined on the form are shown, so extra table columns stay hidden.
        SentListDataGridView.AutoGenerateColumns = False
        SentListDataGridView.DataSource = myData
        FillReportColumnColor(SentListDataGridView)

    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' Refetches with the current selections; if a check fails, myData keeps whatever it held
        ' before.
        ViewButton_Click(Nothing, Nothing)
        If myData Is Nothing Then Exit Sub
        ' Works on a copy so that removing and renaming columns leaves the grid's bound table
        ' untouched.
        Dim tmpPrintDataTable As DataTable = myData.Copy
        tmpPrintDataTable.Columns.Remove("ReportName")
        tmpPrintDataTable.Columns.Remove("Message")
        tmpPrintDataTable.Columns.Remove("tDate")
        tmpPrintDataTable.Columns("admin_no1").ColumnName = "AdminNo"
        tmpPrintDataTable.Columns("StudentName").ColumnName = "Student Name"

        ' Widths match the remaining columns by position after the three removals.
        Dim PrintSize(tmpPrintDataTable.Columns.Count - 1) As Integer
        PrintSize(0) = 7
        PrintSize(1) = 35
        PrintSize(2) = 10
        PrintSize(3) = 10


        Dim PrintHeader(2) As String
        PrintHeader(0) = "Date " & tDateTimePicker.Value.Date
        PrintHeader(1) = "Report Name: " & ReportTypeComboBox.Text & "     Class: " & ClassComboBox.Text
        Dim PrintFooter As String = "Total: " & tmpPrintDataTable.Rows.Count


        DataTablePrint.FilePrint(tmpPrintDataTable, SchoolInfo.SchoolName & ", " & SchoolInfo.City, PrintSize, DataTablePrint.Align.Left, "SMS Sent List", PrintHeader, 60, 2, 2, 1, 1, "-"c, False, PrintFooter)
        ' LaserPrint picks which routine prints Report.txt.
        If LaserPrint Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("Report.txt")
        End If
    End Sub

End Class
