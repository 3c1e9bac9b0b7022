''' <summary>
''' Lists the absent students for a chosen date, class and section, and lets the user tick rows,
''' hand the list to SMS or email forms, or print it. Load fills the class and section lists. View
''' turns those selections into quoted, comma-separated value lists, fetches the absents table, adds
''' two text columns, binds the table to the grid and ticks every row. The fetched table is kept in
''' myAbsents and shared with the SMS, email and print handlers. Print reruns View first, then
''' copies the table and trims it for either a plain-text printout or a PDF report.
''' </summary>
Public Class TodayAbsentsForm
    ''' <summary>
    ''' Set by ViewButton_Click and read by the SMS, email and print handlers.
    ''' </summary>
    Dim myAbsents As DataTable

    Private Sub TodayAbsentsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select SEC from SEC", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        ' "All" is appended after the query results, so it is the last entry in each list.
        ClassComboBox.Items.Add("All")
        SectionComboBox.Items.Add("All")
        ' Preselects the fourth absent type, whose text is passed to GetAbsents and printed in the
        ' report headers.
        AbsentsComboBox.SelectedIndex = 3
        If ProductType <> "Standard" Then
            EmailButton.Visible = True
            SMSButton.Visible = True
        End If
    End Sub

    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        ' Both lists need text. Otherwise focus moves to the class list and nothing is fetched,
        ' and PrintButton_Click repeats this same test after calling here.
        If ClassComboBox.Text = "" Or SectionComboBox.Text = "" Then
            ClassComboBox.Focus()
            Exit Sub
        End If


        Dim cls As String = ""
        If ClassComboBox.Text.ToUpper = "ALL" Then
            For Each Classname As String In ClassComboBox.Items
                cls &= "'" & Classname & "',"
            Next
            If cls.Length > 0 Then cls = cls.Substring(0, cls.Length - 1)
        Else
            ' A single choice gets the same quoting, so GetAbsents receives the same format either
            ' way.
            cls = "'" & ClassComboBox.Text & "'"
        End If

        Dim sec As String = ""
        If SectionComboBox.Text.ToUpper = "ALL" Then
            For Each Class_Sec_name As String In SectionComboBox.Items
                sec &= "'" & Class_Sec_name & "',"
            Next
            If sec.Length > 0 Then sec = sec.Substring(0, sec.Length - 1)
        Else
            sec = "'" & SectionComboBox.Text & "'"
        End If


        myAbsents = AttendanceClass.GetAbsents(tDateTimePicker.Value, cls, sec, acadamicyear, AbsentsComboBox.Text)


        ' These columns are added to each newly fetched table, and PrintButton_Click removes them
        ' again before output.
        Dim msg As New DataColumn
        Dim sts As New DataColumn
        msg.ColumnName = "Message"
        msg.DataType = System.Type.GetType("System.String")
        myAbsents.Columns.Add(msg)
        sts.ColumnName = "status"
        sts.DataType = System.Type.GetType("System.String")
        myAbsents.Columns.Add(sts)

        ' With auto-generation off, only the grid's designed columns appear. Class_Sec,
        ' StudentName and ChkOption are then looked up by name, so those columns must exist.
        StudentsDataGridView.AutoGenerateColumns = False
        StudentsDataGridView.DataSource = myAbsents
        FillReportColumnColor(StudentsDataGridView)
        ' Class_Sec is hidden only when one class and one section are chosen, and the name column
        ' then gets the freed width (330 instead of 250).
        If (ClassComboBox.Text.ToUpper <> "ALL") And (SectionComboBox.Text.ToUpper <> "ALL") Then
            StudentsDataGridView.Columns.Item("Class_Sec").Visible = False
            StudentsDataGridView.Columns.Item("StudentName").Width = 330
        Else
            StudentsDataGridView.Columns.Item("Class_Sec").Visible = True
            StudentsDataGridView.Columns.Item("StudentName").Width = 250
        End If

        ' Setting Checked raises CheckedChanged only if its value changes, so the loop below ticks
        ' the rows even when the box was already checked.
        ChkUnCheckBox.Checked = True
        ChkUnCheckBox.Text = "UnCheck All"
        For Each datagridrow As DataGridViewRow In StudentsDataGridView.Rows
            datagridrow.Cells.Item("ChkOption").Value = "Y"
        Next
        EmailButton.Enabled = True
        SMSButton.Enabled = True
    End Sub

    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        ' A class of "All" forces the section to "All" and locks it. Any other class also resets
        ' the section to "All" but leaves it editable.
        If ClassComboBox.Text = "All" Then
            SectionComboBox.Enabled = False
            SectionComboBox.Text = "All"
        Else
            SectionComboBox.Enabled = True
            SectionComboBox.Text = "All"
        End If
    End Sub

    Private Sub ChkUnCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkUnCheckBox.CheckedChanged
        ' Writes Y or N into the ChkOption cell of each grid row to match the box.
        If ChkUnCheckBox.Checked = True Then
            ChkUnCheckBox.Text = "UnCheck All"
            For Each datagridrow As DataGridViewRow In StudentsDataGridView.Rows
                datagridrow.Cells.Item("ChkOption").Value = "Y"
            Next

        Else
            ChkUnCheckBox.Text = "Check All"
            For Each datagridrow As DataGridViewRow In StudentsDataGridView.Rows
                datagridrow.Cells.Item("ChkOption").Value = "N"
            Next

        End If
    End Sub

    Private Sub SMSButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMSButton.Click
        ' The SMS form gets the same table object along with the absent type text.
        Dim smsform As New TodayAbsentsSMSForm
        smsform.myAbsents = myAbsents
        smsform.AbsentType = AbsentsComboBox.Text
        smsform.Show()
    End Sub

    Private Sub EmailButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailButton.Click
        Dim emailform As New TodayAbsentsEMailForm
        emailform.myAbsents = myAbsents
        emailform.Show()
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' Refetches with the current selections. The emptiness test is repeated because an early
        ' exit in View is not reported back here.
        Call ViewButton_Click(Nothing, Nothing)
        If ClassComboBox.Text = "" Or SectionComboBox.Text = "" Then Exit Sub
        ' Working on a copy keeps the removals and renames below out of the table bound to the
        ' grid.
        Dim rtable As DataTable = myAbsents.Copy

        ' Remove raises an exception if a named column is absent. After these removals, the
        ' columns renamed below are left for output.
        rtable.Columns.Remove("Mobile")
        rtable.Columns.Remove("ChkOption")
        rtable.Columns.Remove("tDate")
        rtable.Columns.Remove("Email")
        rtable.Columns.Remove("AM")
        rtable.Columns.Remove("PM")
        rtable.Columns.Remove("Message")
        rtable.Columns.Remove("status")
        rtable.Columns.Item("admin_no1").ColumnName = "AdminNo"
        rtable.Columns.Item("StudentName").ColumnName = "Student Name"
        rtable.Columns.Item("Class_Sec").ColumnName = "Class"

        If LaserPrint = False Then
            ' The array has one slot per remaining column, but only the first four are set, so
            ' those widths assume a fixed column order.
            Dim ColLen(rtable.Columns.Count - 1) As Integer

            ColLen(0) = 7
            ColLen(1) = 6
            ColLen(2) = 35
            ColLen(3) = 10

            Dim Header(2) As String
            Header(0) = "Absents list on " & tDateTimePicker.Value.Date & " " & AbsentsComboBox.Text
            Header(1) = "Class: " & ClassComboBox.Text & _
                        "     Section: " & SectionComboBox.Text
            Dim totalstr As String = "Total Absents: " & rtable.Rows.Count

            ' The school name and city form the title, with a 60-line page setting and "-" as the
            ' rule character, and Report.txt is the file then passed to PrintCom.
            DataTablePrint.FilePrint(rtable, SchoolInfo.SchoolName & ", " & SchoolInfo.City, ColLen, DataTablePrint.Align.Left, "Today Absents", Header, 60, 2, 2, 1, 1, "-"c, False, totalstr)
            PrintCom("Report.txt")
        Else

            ' Each header row pairs a label with its value, and both rows here are placed at row
            ' 1, column 1 without spanning.
            Dim ColumnHeaddt As New DataTable
            ColumnHeaddt.Columns.Add("ColumnName", GetType(String))
            ColumnHeaddt.Columns.Add("ColumnHead", GetType(String))
            ColumnHeaddt.Columns.Add("ColumnNo", GetType(Integer))
            ColumnHeaddt.Columns.Add("RowNo", GetType(Integer))
            ColumnHeaddt.Columns.Add("ColSpan", GetType(String))

            Dim dr As DataRow
            dr = ColumnHeaddt.NewRow
            dr("ColumnName") = "Absents list on "
            dr("ColumnHead") = tDateTimePicker.Value.Date & " " & AbsentsComboBox.Text
            dr("ColumnNo") = 1
            dr("RowNo") = 1
            dr("ColSpan") = "No"
            ColumnHeaddt.Rows.Add(dr)

            dr = ColumnHeaddt.NewRow
            dr("ColumnName") = "Class"
            dr("ColumnHead") = ClassComboBox.Text & " - " & SectionComboBox.Text
            dr("ColumnNo") = 1
            dr("RowNo") = 1
            dr("ColSpan") = "No"
            ColumnHeaddt.Rows.Add(dr)

            Dim ColWidth() As Single = {16, 2, 70, 12}

            Dim colWidthPercentage(rtable.Columns.Count - 1) As Single
            ' Each column gets one share of 100 divided by the column count plus one, and Student
            ' Name gets two extra shares. With four columns, a share is 20 and Student Name ends
            ' at 60.
            Dim percent As Single = 100 / (rtable.Columns.Count + 1)

            For columncount As Integer = 0 To rtable.Columns.Count - 1
                colWidthPercentage(columncount) = percent
            Next
            colWidthPercentage(rtable.Columns("Student Name").Ordinal) = colWidthPercentage(rtable.Columns("Student Name").Ordinal) + (percent + percent)

            ' The footer uses the same layout as the header table and carries the total row count
            ' as its one entry.
            Dim FooterTextTable As New DataTable
            FooterTextTable.Columns.Add("ColumnName", GetType(String))
            FooterTextTable.Columns.Add("ColumnHead", GetType(String))
            FooterTextTable.Columns.Add("ColumnNo", GetType(Integer))
            FooterTextTable.Columns.Add("RowNo", GetType(Integer))
            FooterTextTable.Columns.Add("ColSpan", GetType(String))
            dr = FooterTextTable.NewRow
            dr("ColumnName") = "Total Absents: " & rtable.Rows.Count
            dr("ColumnHead") = ""
            dr("ColumnNo") = 1
            dr("RowNo") = 1
            dr("ColSpan") = "No"
            FooterTextTable.Rows.Add(dr)

            ' These percentages and the fixed ColWidth values are passed alongside the per-column
            ' percentages, with the page size set to A4.
            Dim ColWidthPercentage1() As Single = {90, 10}
            PDFReportClass.GenerateReport(rtable, "Today Absents", colWidthPercentage, ColWidth, ColumnHeaddt, _
                           ColWidthPercentage1, FooterTextTable, "A4")
        End If
    End Sub
End Class
