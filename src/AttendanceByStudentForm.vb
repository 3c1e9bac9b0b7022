' Lets the user pick one student, either from a picker dialog or by typing an admission number,
' then loads that student's attendance between two dates and summarises working days, present days
' and absent days. Choosing a student stores the class in SelClass and the lookup key in
' AdminNoTextBox.Tag, and empties the grid, so Show or Print must be run again. Show and Print
' each fetch the data again through AttendanceClass.GetAttendanceByStudent and count AM and PM
' marks as half-days. Print writes either a plain-text layout through DataTablePrint or a PDF
' through PDFReportClass, depending on LaserPrint.
Imports System
Imports System.Data

Public Class AttendanceByStudentForm
    ''' <summary>
    ''' Class of the selected student; it is read only for the printed sub-headings.
    ''' </summary>
    Private SelClass As String
    ''' <summary>
    ''' Replaced on every Show or Print, so it always holds the most recent fetch.
    ''' </summary>
    Private AttendanceData As DataTable


    Private Sub PickButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickButton.Click
        Dim PS As New PickStudentsForm
        Dim it As New ListViewItem
        ' After OK the selection is read back from StudentsSelected, so the subitem indexes 1, 2
        ' and 4 below must match what the picker puts there.
        PS.StudentsSelected = it
        Dim dr As DialogResult = PS.ShowDialog()

        If dr = Windows.Forms.DialogResult.OK Then
            AdminNoTextBox.Text = PS.StudentsSelected.Text
            StudentNameTextBox.Text = PS.StudentsSelected.SubItems(1).Text
            AdminNoTextBox.Tag = PS.StudentsSelected.SubItems(2).Text
            SelClass = PS.StudentsSelected.SubItems(4).Text
            AttendanceDataGridView.AutoGenerateColumns = False
            ' Emptying the grid stops the previous student's rows from appearing under the new
            ' name.
            AttendanceDataGridView.DataSource = Nothing
        End If
    End Sub

    Private Sub AdminNoTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdminNoTextBox.Leave
        ' Skipping empty text lets the user tab past the box without getting the error message.
        If AdminNoTextBox.Text = "" Then
            Exit Sub
        End If
        Dim st As StudentAdminClass_Properties = StudentAdminClass.GetStudentNormalByAdmNo(AdminNoTextBox.Text)
        If st IsNot Nothing Then
            StudentNameTextBox.Text = st.first_name
            SelClass = st.yea
            AdminNoTextBox.Tag = st.admin_no
        Else
            MessageBox.Show("Invalid Admission Number")
            ' Only the text is cleared here; Show then stops at its empty-text check.
            AdminNoTextBox.Text = ""
        End If
        ' The grid is emptied whether or not the lookup succeeded.
        AttendanceDataGridView.AutoGenerateColumns = False
        AttendanceDataGridView.DataSource = Nothing
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ' The check is on the visible text, but the query below uses the key held in Tag.
        If AdminNoTextBox.Text = String.Empty Then
            MessageBox.Show("Admission No is required")
            Exit Sub
        End If

        If AbsentsCheckBox.Checked Then
            ' The checkbox state is passed as the last argument to the query.
            AttendanceData = AttendanceClass.GetAttendanceByStudent(FromDateTimePicker.Value, ToDateTimePicker.Value, AdminNoTextBox.Tag, True)
        Else
            AttendanceData = AttendanceClass.GetAttendanceByStudent(FromDateTimePicker.Value, ToDateTimePicker.Value, AdminNoTextBox.Tag, False)
        End If

        AttendanceDataGridView.AutoGenerateColumns = False
        AttendanceDataGridView.DataSource = AttendanceData
        modCommon.FillReportColumnColor(Me.AttendanceDataGridView)

        ' Each returned row counts as one working day.
        NoofWorkingDaysLabel.Text = "No of Working Days: " & AttendanceData.Rows.Count

        ' Select counts matching rows; a mark that is neither 'Y' nor 'N' falls into neither
        ' total.
        Dim AMDaysP As Integer = AttendanceData.Select("AM='Y'").Length
        Dim PMDaysP As Integer = AttendanceData.Select("PM='Y'").Length
        Dim AMDaysA As Integer = AttendanceData.Select("AM='N'").Length
        Dim PMDaysA As Integer = AttendanceData.Select("PM='N'").Length

        ' Each half-day mark is worth 0.5. For 10 rows with AM='Y' on 8 and PM='Y' on 7, the
        ' result is (8+7)/2 = 7.5. The value is shown to one decimal place without digit grouping.
        TotalPresentDaysLabel.Text = "Total Present: " & FormatNumber(Convert.ToDouble((AMDaysP + PMDaysP) / 2), 1, TriState.UseDefault, TriState.UseDefault, TriState.False)
        TotalAbsentLabel.Text = "Total Absent: " & FormatNumber(Convert.ToDouble((AMDaysA + PMDaysA) / 2), 1, TriState.UseDefault, TriState.UseDefault, TriState.False)

    End Sub

    Private Sub AttendanceByStudentForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The shared acadamicyear value is added as the only item and then selected.
        Me.AcademicYearComboBox.Items.Add(acadamicyear)
        Me.AcademicYearComboBox.Text = acadamicyear

    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' Unlike Show, Print does not check that a student has been chosen before it queries.
        If AbsentsCheckBox.Checked Then
            AttendanceData = AttendanceClass.GetAttendanceByStudent(FromDateTimePicker.Value, ToDateTimePicker.Value, AdminNoTextBox.Tag, True)
        Else
            AttendanceData = AttendanceClass.GetAttendanceByStudent(FromDateTimePicker.Value, ToDateTimePicker.Value, AdminNoTextBox.Tag, False)
        End If

        If Not (AttendanceData Is Nothing) Then
            Dim RptHead As String = ""

            Dim AMDaysP As Integer = AttendanceData.Select("AM='Y'").Length
            Dim PMDaysP As Integer = AttendanceData.Select("PM='Y'").Length
            Dim AMDaysA As Integer = AttendanceData.Select("AM='N'").Length
            Dim PMDaysA As Integer = AttendanceData.Select("PM='N'").Length

            If LaserPrint = False Then
                RptHead = "No of Working Days: " & AttendanceData.Rows.Count

                RptHead = RptHead & "     Total Present: " & FormatNumber(Convert.ToDouble((AMDaysP + PMDaysP) / 2), 1, TriState.UseDefault, TriState.UseDefault, TriState.False)
                RptHead = RptHead & "     Total Absent: " & FormatNumber(Convert.ToDouble((AMDaysA + PMDaysA) / 2), 1, TriState.UseDefault, TriState.UseDefault, TriState.False)

                ' Only the first four widths are set, and any further columns keep width 0; fewer
                ' than four columns would make these assignments fail.
                Dim Colsize(AttendanceData.Columns.Count - 1) As Integer

                Colsize(0) = 12
                Colsize(1) = 10
                Colsize(2) = 10
                Colsize(3) = 20
                Dim RptSubHead(0) As String
                RptSubHead(0) = "Student Name: " & StudentNameTextBox.Text & " - " & AdminNoTextBox.Text & "     Class: " & SelClass

                DataTablePrint.FilePrint(AttendanceData, SchoolInfo.SchoolName, Colsize, _
                                                 DataTablePrint.Align.Left, "Student Attendance", RptSubHead, 60, 2, 2, 1, 1, "-"c, False, RptHead)
            Else

                ' Each row places a label and value pair at a ColumnNo/RowNo cell above the data.
                ' ColSpan "Yes" marks the student-name line.
                Dim CustHeaders As DataTable
                Dim col As Single

                CustHeaders = New DataTable
                CustHeaders.Columns.Add("ColumnName", GetType(String))
                CustHeaders.Columns.Add("ColumnHead", GetType(String))
                CustHeaders.Columns.Add("ColumnNo", GetType(Integer))
                CustHeaders.Columns.Add("RowNo", GetType(Integer))
                CustHeaders.Columns.Add("ColSpan", GetType(String))

                Dim CustheaderRow As DataRow = CustHeaders.NewRow
                CustheaderRow("ColumnName") = "Student Name"
                CustheaderRow("ColumnHead") = StudentNameTextBox.Text & " - " & AdminNoTextBox.Text
                CustheaderRow("ColumnNo") = 1
                CustheaderRow("RowNo") = 1
                CustheaderRow("ColSpan") = "Yes"
                CustHeaders.Rows.Add(CustheaderRow)

                CustheaderRow = CustHeaders.NewRow
                CustheaderRow("ColumnName") = "Class"
                CustheaderRow("ColumnHead") = SelClass
                CustheaderRow("ColumnNo") = 1
                CustheaderRow("RowNo") = 2
                CustheaderRow("ColSpan") = "No"
                CustHeaders.Rows.Add(CustheaderRow)
                Dim ColHeadessize() As Single = {15, 2, 75, 8}
                ' ColHeaders refers to this same four-element array. The later reassignment of
                ' ColHeadessize creates a new array and leaves ColHeaders unchanged.
                Dim ColHeaders() As Single = ColHeadessize
                Dim ColDatasize((AttendanceData.Columns.Count - 1)) As Single

                ' The width is 100 divided by one less than the column count, and it is given to
                ' every column; with 5 columns each of the five gets 25.
                col = CSng(100 / (AttendanceData.Columns.Count - 1))

                For n = 0 To AttendanceData.Columns.Count - 1
                    ColDatasize(n) = col
                Next

                ' Uses the same schema as CustHeaders, holding the three summary lines stacked in
                ' column 1 at rows 1 to 3.
                Dim lastRow As New DataTable
                lastRow.Columns.Add("ColumnName", GetType(String))
                lastRow.Columns.Add("ColumnHead", GetType(String))
                lastRow.Columns.Add("ColumnNo", GetType(Integer))
                lastRow.Columns.Add("RowNo", GetType(Integer))
                lastRow.Columns.Add("ColSpan", GetType(String))

                Dim lastRowrow As DataRow = lastRow.NewRow
                lastRowrow("ColumnName") = "No of Working Days: " & AttendanceData.Rows.Count
                lastRowrow("ColumnHead") = ""
                lastRowrow("ColumnNo") = 1
                lastRowrow("RowNo") = 1
                lastRowrow("ColSpan") = "No"
                lastRow.Rows.Add(lastRowrow)

                lastRowrow = lastRow.NewRow
                lastRowrow("ColumnName") = "Total Present: " & FormatNumber(Convert.ToDouble((AMDaysP + PMDaysP) / 2), 1, TriState.UseDefault, TriState.UseDefault, TriState.False)
                lastRowrow("ColumnHead") = ""
                lastRowrow("ColumnNo") = 1
                lastRowrow("RowNo") = 2
                lastRowrow("ColSpan") = "No"
                lastRow.Rows.Add(lastRowrow)

                lastRowrow = lastRow.NewRow
                lastRowrow("ColumnName") = "Total Absent: " & FormatNumber(Convert.ToDouble((AMDaysA + PMDaysA) / 2), 1, TriState.UseDefault, TriState.UseDefault, TriState.False)
                lastRowrow("ColumnHead") = ""
                lastRowrow("ColumnNo") = 1
                lastRowrow("RowNo") = 3
                lastRowrow("ColSpan") = "No"
                lastRow.Rows.Add(lastRowrow)

                ' These two widths are passed as lastcolsize for the summary block.
                ColHeadessize = {90, 10}
                Dim lastcolsize() As Single = ColHeadessize
                ' The PDF path receives the data, the title, both header tables and their widths,
                ' and the A4 page size.
                PDFReportClass.GenerateReport(AttendanceData, "Student Attendance", ColDatasize, ColHeaders, CustHeaders, lastcolsize, lastRow, "A4")
            End If
        End If
    End Sub


End Class
