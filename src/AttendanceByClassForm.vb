''' <summary>
''' Lets the user pick a class, section and date for the current academic year, then either shows
''' that day's attendance in a grid with summary totals or prints it. The load handler fills the
''' pickers. Show and Print each fetch the table again from AttendanceClass.GetAttendanceByClass and
''' store it in the shared AttendanceData field. Printing goes to a fixed-width text report through
''' DataTablePrint.FilePrint when LaserPrint is False, and otherwise to an A4 PDF through
''' PDFReportClass.GenerateReport.
''' </summary>
Public Class AttendanceByClassForm

    ''' <summary>
    ''' Holds whichever table the last Show or Print click fetched; each click replaces it.
    ''' </summary>
    Private AttendanceData As DataTable

    Private Sub AttendanceByClassForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The year list holds only the single value of acadamicyear, so this form can only query
        ' that year.
        AcademicYearComboBox.Items.Add(acadamicyear)
        AcademicYearComboBox.Text = acadamicyear
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select SEC from SEC", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
    End Sub

    Private Sub ShowButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ' Only class and section are checked here; the year is always filled by the load handler
        ' and the date picker always has a value.
        If ClassComboBox.Text = String.Empty Then
            MessageBox.Show("Class is required")
            Exit Sub
        ElseIf SectionComboBox.Text = String.Empty Then
            MessageBox.Show("Section is required")
            Exit Sub
        End If
        ' The two calls differ only in the last argument, which passes the Absents check box
        ' state.
        If AbsentsCheckBox.Checked Then
            AttendanceData = AttendanceClass.GetAttendanceByClass(tDateTimePicker.Value, ClassComboBox.Text, SectionComboBox.Text, AcademicYearComboBox.Text, True)
        Else
            AttendanceData = AttendanceClass.GetAttendanceByClass(tDateTimePicker.Value, ClassComboBox.Text, SectionComboBox.Text, AcademicYearComboBox.Text, False)
        End If
        ' With auto-generation off, the grid shows only its designed columns, matched to table
        ' columns by their DataPropertyName.
        AttendanceDataGridView.AutoGenerateColumns = False
        AttendanceDataGridView.DataSource = AttendanceData
        FillReportColumnColor(AttendanceDataGridView)
        NoofWorkingDaysLabel.Text = "Total Students: " & AttendanceData.Rows.Count
        Dim PresentAM, PresentPM As Integer
        ' Each student has an AM and a PM mark, so the totals below average the two sessions. For
        ' example, with 28 present in the morning and 27 in the afternoon, the total is (28+27)/2
        ' = 27.5. Rows whose mark is neither 'Y' nor 'N' count toward neither total.
        PresentAM = AttendanceData.Select("AM='Y'").Length
        PresentPM = AttendanceData.Select("PM='Y'").Length
        Dim AbsentAM, AbsentPM As Integer
        AbsentAM = AttendanceData.Select("AM='N'").Length
        AbsentPM = AttendanceData.Select("PM='N'").Length
        ' FormatNumber keeps one decimal, and TriState.False turns off digit grouping.
        TotalPresentDaysLabel.Text = "Total Present: " & FormatNumber(((PresentAM + PresentPM) / 2), 1, , , TriState.False)
        TotalAbsentLabel.Text = "Total Absent: " & FormatNumber(((AbsentAM + AbsentPM) / 2), 1, , , TriState.False)
    End Sub

    Private Sub PrintButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintButton.Click

        ' Print fetches again rather than reusing the grid's table, so it follows the current
        ' selections even if Show was never clicked. It also skips the class and section checks.
        If AbsentsCheckBox.Checked Then
            AttendanceData = AttendanceClass.GetAttendanceByClass(tDateTimePicker.Value, ClassComboBox.Text, SectionComboBox.Text, AcademicYearComboBox.Text, True)
        Else
            AttendanceData = AttendanceClass.GetAttendanceByClass(tDateTimePicker.Value, ClassComboBox.Text, SectionComboBox.Text, AcademicYearComboBox.Text, False)
        End If

        If AttendanceData Is Nothing = False Then
            Dim _FooterText As String = ""

            Dim PresentAM, PresentPM As Integer
            PresentAM = AttendanceData.Select("AM='Y'").Length
            PresentPM = AttendanceData.Select("PM='Y'").Length
            Dim AbsentAM, AbsentPM As Integer
            AbsentAM = AttendanceData.Select("AM='N'").Length
            AbsentPM = AttendanceData.Select("PM='N'").Length

            ' When LaserPrint is False, the report is plain text with the totals packed into one
            ' footer line.
            If LaserPrint = False Then
                _FooterText = "Total Students: " & AttendanceData.Rows.Count
                _FooterText &= "     Total Present: " & FormatNumber(((PresentAM + PresentPM) / 2), 1, , , TriState.False)
                _FooterText &= "     Total Absent: " & FormatNumber(((AbsentAM + AbsentPM) / 2), 1, , , TriState.False)

                Dim _ColumnWidth() As Integer
                ' Widths are indexed by column ordinal; only the first five are set, and any later
                ' entries stay 0.
                ReDim _ColumnWidth(AttendanceData.Columns.Count - 1)
                AttendanceData.Columns(0).ColumnName = "AdminNo"
                _ColumnWidth(0) = 10
                _ColumnWidth(1) = 6
                _ColumnWidth(2) = 30
                _ColumnWidth(3) = 5
                _ColumnWidth(4) = 5
                Dim _ReportHeader(1) As String
                _ReportHeader(0) = "Academic Year: " & AcademicYearComboBox.Text & "     Date: " & tDateTimePicker.Value.ToString("dd/MM/yyyy")
                _ReportHeader(1) = "Class: " & ClassComboBox.Text & "/" & SectionComboBox.Text
                DataTablePrint.FilePrint(AttendanceData, SchoolInfo.SchoolName, _ColumnWidth, DataTablePrint.Align.Left, "Attendance By Class", _ReportHeader, 60, 2, 2, 1, 1, "-"c, False, _FooterText)
                AttendanceData.Columns(0).ColumnName = "admin_no1"
            Else
                ' Each header row pairs a label (ColumnName) with its value (ColumnHead), placed
                ' by RowNo and ColumnNo. Year and date sit on row 1 in columns 1 and 2, and
                ' class/section sits on row 2.
                Dim dtHead As New DataTable
                dtHead.Columns.Add("ColumnName", GetType(String))
                dtHead.Columns.Add("ColumnHead", GetType(String))
                dtHead.Columns.Add("ColumnNo", GetType(Integer))
                dtHead.Columns.Add("RowNo", GetType(Integer))
                dtHead.Columns.Add("ColSpan", GetType(String))
                Dim row As DataRow
                row = dtHead.NewRow
                row.Item("ColumnName") = "Academic Year"
                row.Item("ColumnHead") = AcademicYearComboBox.Text
                row.Item("ColumnNo") = 1
                row.Item("RowNo") = 1
                row.Item("ColSpan") = "No"
                dtHead.Rows.Add(row)
                row = dtHead.NewRow
                row.Item("ColumnName") = "Date"
                row.Item("ColumnHead") = tDateTimePicker.Value.ToString("dd/MM/yyyy")
                row.Item("ColumnNo") = 2
                row.Item("RowNo") = 1
                row.Item("ColSpan") = "No"
                dtHead.Rows.Add(row)
                'Header Information Here ColoumName is Heading and ColumnHead is its Value
                row = dtHead.NewRow
                row.Item("ColumnName") = "Class"
                row.Item("ColumnHead") = ClassComboBox.Text & "/" & SectionComboBox.Text
                row.Item("ColumnNo") = 1
                row.Item("RowNo") = 2
                row.Item("ColSpan") = "No"
                dtHead.Rows.Add(row)
                Dim ColumnsWidth() As Single = {16, 2, 26, 12, 10, 2, 32}
                Dim ColumnsPercentage(AttendanceData.Columns.Count - 1) As Single
                ' Each column gets an equal share of 100/(n+1), and StudentName then gets two
                ' extra shares. For example, with 5 columns each gets 16.67 and StudentName gets
                ' 50. The table must contain a StudentName column; otherwise
                ' Columns("StudentName") returns Nothing and reading Ordinal throws.
                Dim PercentWidth As Single = 100 / (AttendanceData.Columns.Count + 1)
                For I As Integer = 0 To AttendanceData.Columns.Count - 1
                    ColumnsPercentage(I) = PercentWidth
                Next
                ColumnsPercentage(AttendanceData.Columns("StudentName").Ordinal) += PercentWidth + PercentWidth


                ' The footer uses the same layout table shape as the header, but the whole text
                ' goes in ColumnName with an empty ColumnHead. It is stacked in column 1 on rows 1
                ' to 3.
                Dim dtFooter As New DataTable
                dtFooter.Columns.Add("ColumnName", GetType(String))
                dtFooter.Columns.Add("ColumnHead", GetType(String))
                dtFooter.Columns.Add("ColumnNo", GetType(Integer))
                dtFooter.Columns.Add("RowNo", GetType(Integer))
                dtFooter.Columns.Add("ColSpan", GetType(String))
                Dim row1 As DataRow
                row1 = dtFooter.NewRow
                row1.Item("ColumnName") = "Total Students: " & AttendanceData.Rows.Count
                row1.Item("ColumnHead") = ""
                row1.Item("ColumnNo") = 1
                row1.Item("RowNo") = 1
                row1.Item("ColSpan") = "No"
                dtFooter.Rows.Add(row1)
                row1 = dtFooter.NewRow
                row1.Item("ColumnName") = "Total Present: " & FormatNumber(((PresentAM + PresentPM) / 2), 1, , , TriState.False)
                row1.Item("ColumnHead") = ""
                row1.Item("ColumnNo") = 1
                row1.Item("RowNo") = 2
                row1.Item("ColSpan") = "No"
                dtFooter.Rows.Add(row1)
                row1 = dtFooter.NewRow
                row1.Item("ColumnName") = "Total Absent: " & FormatNumber(((AbsentAM + AbsentPM) / 2), 1, , , TriState.False)
                row1.Item("ColumnHead") = ""
                row1.Item("ColumnNo") = 1
                row1.Item("RowNo") = 3
                row1.Item("ColSpan") = "No"
                dtFooter.Rows.Add(row1)
                Dim AmtColumnsWidth() As Single = {90, 10}
                PDFReportClass.GenerateReport(AttendanceData, "Attendance By Class", ColumnsPercentage, ColumnsWidth, dtHead, AmtColumnsWidth, dtFooter, "A4")
            End If
        End If
    End Sub

End Class
