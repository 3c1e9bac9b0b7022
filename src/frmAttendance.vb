' Records daily attendance for one class, section and medium, and lets staff save it or delete it.
' Load fills the filter lists, limits the date picker to the last 180 days and lists the
' class/section pairs already saved for the picked date. Choosing a medium, class or section calls
' Butview_Click, which rejects Sundays and holidays through CheckDate. It then fetches the
' students into myAttendanceData, binds them to the grid and applies the current sort. Save and
' Delete act on that table and on the date stored in myLoadedDate, and keep the attreg register of
' saved classes in step with the attendance data.
Imports System.Data.OleDb
Public Class frmAttendance
    Dim TOT As Double = 0

    Dim myListItems As ListViewItem
    ''' <summary>
    ''' Table bound to the grid, and the one saved or checked by Save and Delete; it stays Nothing
    ''' until a class is loaded.
    ''' </summary>
    Dim myAttendanceData As DataTable
    ''' <summary>
    ''' The date the grid was loaded for; Save and Delete use it instead of the picker, so moving
    ''' the picker afterwards does not change which day is written.
    ''' </summary>
    Dim myLoadedDate As Date


    Private Sub frmFeeTrans_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select SEC from SEC", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select medium from medium", MediumComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)

        AcademicYearComboBox.Items.Add(acadamicyear)
        AcademicYearComboBox.Text = acadamicyear

        ' The picker allows today back to 180 days ago, so a date outside that window cannot be
        ' chosen.
        tDateTimePicker.MaxDate = Date.Now
        tDateTimePicker.MinDate = Date.Now.AddDays(-180)
        FillSavedClassesList()
        ' Sets the default sort choice; Butview_Click applies this sort again each time it binds
        ' new data.
        SortComboBox.SelectedIndex = 2

    End Sub


    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub Butview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butview.Click
        ' All three filters must be set. Because the combo handlers call this method, picking only
        ' one of them just moves focus until the rest are chosen.
        If ClassComboBox.Text = "" Or SectionComboBox.Text = "" Or MediumComboBox.Text = "" Then
            MediumComboBox.Focus()
            Exit Sub
        End If

        If CheckDate() = True Then Exit Sub


        Dim Entered As Boolean
        ' The code reads Entered after this call to decide whether attendance is already stored
        ' for this date and class.
        myAttendanceData = AttendanceClass.GetStudents(tDateTimePicker.Value.Date, ClassComboBox.Text, SectionComboBox.Text, AcademicYearComboBox.Text, MediumComboBox.Text, Entered)
        myLoadedDate = tDateTimePicker.Value.Date

        If Entered = True Then
            ' Answering No unbinds the grid and exits before sorting, so existing data is only
            ' shown, with Delete enabled, when the user agrees.
            If MessageBox.Show("Attendance already exists. Do you want to Show", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                StudentsDataGridView.AutoGenerateColumns = False
                StudentsDataGridView.DataSource = myAttendanceData
                DeleteButton.Visible = True
                FillReadOnlyColumnColor(StudentsDataGridView)
            Else
                StudentsDataGridView.AutoGenerateColumns = False
                StudentsDataGridView.DataSource = Nothing
                DeleteButton.Visible = False
                FillReadOnlyColumnColor(StudentsDataGridView)
                Exit Sub
            End If

        Else
            StudentsDataGridView.AutoGenerateColumns = False
            StudentsDataGridView.DataSource = myAttendanceData
            DeleteButton.Visible = False
            FillReadOnlyColumnColor(StudentsDataGridView)
        End If
        ' Applies the chosen sort to the new binding; the empty sender and arguments are not used
        ' by the handler.
        SortComboBox_SelectionChangeCommitted(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Returns True when the picked date must be rejected. In that case it resets the picker to
    ''' today, which raises ValueChanged and refreshes the saved-classes list.
    ''' </summary>
    Private Function CheckDate() As Boolean

        If tDateTimePicker.Value.DayOfWeek = DayOfWeek.Sunday Then
            MessageBox.Show("Sunday is not valid", "Inform!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tDateTimePicker.Value = Date.Now.Date
            Return True
        End If
        Dim myHDataView As DataTable
        Dim myDR() As DataRow
        myHDataView = Employee_HolidaysClass.Employee_Holidays.Tables(0)
        ' Filters the first holiday table for a row whose tDate matches the picked date written as
        ' text. Any match counts as a holiday.
        myDR = myHDataView.Select("tDate='" & tDateTimePicker.Value.Date & "'", "")
        If myDR.Length > 0 Then
            MessageBox.Show(tDateTimePicker.Value.ToString("dd/MMM/yyyy") & " is holiday")
            tDateTimePicker.Value = Date.Now.Date
            Return True
        End If
        Return False

    End Function

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        ' Saving is blocked unless the P_AttnEntry setting is exactly "Yes".
        If P_AttnEntry <> "Yes" Then
            MessageBox.Show("You can not save trail version.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Repeats the date check because the picker may have moved to a Sunday or holiday after
        ' the grid was loaded.
        If CheckDate() = True Then Exit Sub
        If StudentsDataGridView.RowCount = 0 Then
            MsgBox("Please Select Class and Section", MsgBoxStyle.Critical, "Digital School")
            Exit Sub
        End If

        ' Attendance rows are stored first; the attreg row is added only after that. The register
        ' is what FillSavedClassesList reads, so a class shows as saved only once this insert
        ' runs.
        If myAttendanceData.Rows.Count > 0 Then
            AttendanceClass.InsertGroupData(myAttendanceData)

            myCmd = New OleDb.OleDbCommand("insert into attreg(tdate,cls,sec) values(?,?,?)", myCon)
            ' The loaded date goes in as a string, and FillSavedClassesList and Delete later match
            ' it with datevalue.
            myCmd.Parameters.AddWithValue("@tdate", CStr(myLoadedDate))
            myCmd.Parameters.AddWithValue("@cls", ClassComboBox.Text)
            myCmd.Parameters.AddWithValue("@sec", SectionComboBox.Text)

            myCmd.ExecuteNonQuery()
            MessageBox.Show("Data Saved", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            FillSavedClassesList()
        Else
            MessageBox.Show("No Data Found", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub
    Private Sub FillSavedClassesList()
        ' Groups attreg by cls and sec, so a class saved more than once for a day appears once.
        ' The list columns are class first, then section, which listview1_Click relies on.
        Items_Add_Query("select cls,sec from attreg where tdate=datevalue(""" & tDateTimePicker.Value.Date & """) group by cls,sec", listview1, 0, ControlNameAddEnum.ListView, 1)

    End Sub
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If P_AttnDelete <> "Yes" Then
            MessageBox.Show("You can not delete trail version.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If myAttendanceData.Rows.Count > 0 Then
            If MessageBox.Show("Do you want Delete the Attendance for the Date:" & myLoadedDate.ToString("dd/MMM/yyyy"), "Confirm!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' The attreg row is removed, and the grid cleared, only when
                ' AttendanceClass.Delete reports more than zero rows; otherwise the register and
                ' the screen stay as they were.
                If AttendanceClass.Delete(myLoadedDate, ClassComboBox.Text, SectionComboBox.Text, AcademicYearComboBox.Text) > 0 Then
                    myCmd = New OleDb.OleDbCommand("delete from attreg where tdate=datevalue(?) and cls=? and sec=?", myCon)
                    myCmd.Parameters.AddWithValue("@tdate", CStr(myLoadedDate))
                    myCmd.Parameters.AddWithValue("@cls", ClassComboBox.Text)
                    myCmd.Parameters.AddWithValue("@sec", SectionComboBox.Text)

                    myCmd.ExecuteNonQuery()
                    MessageBox.Show("Data Deleted")
                    FillSavedClassesList()

                    StudentsDataGridView.AutoGenerateColumns = False
                    StudentsDataGridView.DataSource = Nothing
                    DeleteButton.Visible = False

                End If
            End If
        End If
    End Sub

    Private Sub StudentsDataGridView_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StudentsDataGridView.CellEndEdit

    End Sub

    Private Sub MediumComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted
        Butview_Click(Nothing, Nothing)
    End Sub

    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        Butview_Click(Nothing, Nothing)
    End Sub

    Private Sub SectionComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SectionComboBox.SelectionChangeCommitted
        Butview_Click(Nothing, Nothing)
    End Sub

    Private Sub tDateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDateTimePicker.ValueChanged
        FillSavedClassesList()
    End Sub

    Private Sub listview1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listview1.Click
        ' The selected item's Text is taken as the class and SubItems(1) as the section, in the
        ' column order of the FillSavedClassesList query.
        If IsDBNull(listview1.SelectedItems.Item(0).Text) Then

        ElseIf IsDBNull(listview1.SelectedItems.Item(0).SubItems(1).Text) Then
            Exit Sub
        Else
            Dim Entered As Boolean
            ' Loads the saved class directly, without CheckDate or the "already exists" prompt.
            ' Delete is shown because the class came from the saved list.
            myAttendanceData = AttendanceClass.GetStudents(tDateTimePicker.Value.Date, listview1.SelectedItems.Item(0).Text, listview1.SelectedItems.Item(0).SubItems(1).Text, AcademicYearComboBox.Text, MediumComboBox.Text, Entered)
            myLoadedDate = tDateTimePicker.Value.Date
            StudentsDataGridView.AutoGenerateColumns = False
            StudentsDataGridView.DataSource = myAttendanceData
            DeleteButton.Visible = True
            ' Puts the loaded class and section into the filter boxes so that Save and Delete act
            ' on them. Setting Text here does not raise SelectionChangeCommitted.
            ClassComboBox.Text = listview1.SelectedItems.Item(0).Text
            SectionComboBox.Text = listview1.SelectedItems.Item(0).SubItems(1).Text
            FillReadOnlyColumnColor(StudentsDataGridView)

        End If
    End Sub

    Private Sub HideComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles HideComboBox.SelectionChangeCommitted
        ' Both columns are shown first so that a previous choice is undone. Any text other than
        ' the three options listed here leaves both columns visible.
        StudentsDataGridView.Columns("admin_no1").Visible = True
        StudentsDataGridView.Columns("rollNo").Visible = True
        If HideComboBox.Text = "Admin No" Then

            StudentsDataGridView.Columns("admin_no1").Visible = False

        End If
        If HideComboBox.Text = "Roll No" Then

            StudentsDataGridView.Columns("rollNo").Visible = False

        End If
        If HideComboBox.Text = "Both" Then
            StudentsDataGridView.Columns("admin_no1").Visible = False
            StudentsDataGridView.Columns("rollNo").Visible = False
        End If
    End Sub



    Private Sub SortComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortComboBox.SelectionChangeCommitted
        ' The sort runs on the grid's bound columns. Text that matches none of the three options
        ' leaves the current order unchanged.
        If SortComboBox.Text = "Admin No" Then
            StudentsDataGridView.Sort(StudentsDataGridView.Columns("admin_no1"), ComponentModel.ListSortDirection.Ascending)
        ElseIf SortComboBox.Text = "Student Name" Then
            StudentsDataGridView.Sort(StudentsDataGridView.Columns("StudentName"), ComponentModel.ListSortDirection.Ascending)
        ElseIf SortComboBox.Text = "Roll No" Then
            StudentsDataGridView.Sort(StudentsDataGridView.Columns("rollNo"), ComponentModel.ListSortDirection.Ascending)
        End If
        ' The read-only colouring is applied again after sorting.
        FillReadOnlyColumnColor(StudentsDataGridView)
    End Sub

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        ' Only the grid and the class and section choices are cleared; medium, academic year and
        ' the date stay as they were.
        StudentsDataGridView.DataSource = Nothing
        DeleteButton.Visible = False
        SectionComboBox.SelectedIndex = -1
        ClassComboBox.SelectedIndex = -1
    End Sub

End Class
