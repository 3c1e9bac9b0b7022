''' <summary>
''' Payroll and transport, run from the main menu on data entered through the program: two
''' employees over a week of last month with a leave and a holiday, that month's salary, two routes
''' with stops and a student on one.
''' </summary>
Public Class PayrollTransportTests

    ''' <summary>The first Monday of last month; Monday to Saturday of that week lie in the month.</summary>
    Private Shared Function WeekStart() As Date
        ' Goes back to day 1 of the previous month; for example, any day in March gives 1
        ' February.
        Dim d As Date = New Date(Today.Year, Today.Month, 1).AddMonths(-1)
        ' At most six steps forward, so the Monday falls on day 1 to 7 and its Saturday on day 6
        ' to 12, always inside that month.
        While d.DayOfWeek <> DayOfWeek.Monday
            d = d.AddDays(1)
        End While
        Return d
    End Function

    Private Shared Function Query(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        ' Loading the reader copies every row into the table, so callers can assert on rows after
        ' the reader is done.
        dt.Load(TestSupport.Sql(sql).ExecuteReader())
        Return dt
    End Function

    ''' <summary>Runs open (which shows a T with ShowDialog) and, once the dialog is up, act on it.</summary>
    Private Shared Sub OnDialog(Of T As Form)(ByVal open As Action, ByVal act As Action(Of T))
        ' An exception thrown inside the tick handler would be raised in the modal message loop,
        ' so it is kept here and rethrown once open has returned.
        Dim failure As Exception = Nothing
        ' A Windows Forms Timer ticks on the UI thread, including while ShowDialog runs its modal
        ' loop, so the handler can reach the dialog.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Until a visible T exists the tick does nothing and waits for
                                   ' the next one, 50 ms later.
                                   Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   If f Is Nothing Then Return
                                   ' The timer stops before act runs, so act runs once even if it
                                   ' pumps messages or opens further dialogs.
                                   timer.Stop()
                                   Try
                                       act(f)
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   ' Closing the dialog when act left it open lets ShowDialog
                                   ' return; otherwise open would never finish.
                                   If f.Visible Then f.Close()
                               End Sub
        timer.Start()
        Try
            open()
        Finally
            ' Finally stops and disposes the timer even when open throws, so no tick reaches a
            ' later test.
            timer.Stop()
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw failure
    End Sub

    ''' <summary>A control the form's designer declares Private (the transport forms).</summary>
    Private Shared Function F(Of T)(ByVal owner As Object, ByVal name As String) As T
        ' Reads a non-public instance property by name. A misspelt name makes GetProperty return
        ' Nothing, and GetValue then fails with NullReferenceException.
        Return CType(owner.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(owner), T)
    End Function

    Private Shared Sub FillEmployee(ByVal f As EmployeeEntryForm, ByVal id As String, ByVal firstName As String, ByVal basic As String, ByVal hra As String, ByVal profTax As String)
        f.EmpNoTextBox.Text = id : f.SurNameTextBox.Text = "Rao" : f.NameTextBox.Text = firstName
        ' Marital status index 1 is the value later read back as "Unmarried".
        f.GenderComboBox.SelectedIndex = 0 : f.MaritalStatusComboBox.SelectedIndex = 1
        f.QualificationTextBox.Text = "B.Ed" : f.DesignationTextBox.Text = "Teacher" : f.AgeTextBox.Text = "35"
        f.DOBDateTimePicker.Value = New Date(1991, 3, 4) : f.DOJDateTimePicker.Value = New Date(2020, 6, 1)
        f.TypeComboBox.SelectedIndex = 0
        ' Earnings are basic plus HRA and deductions are professional tax; empty boxes count as
        ' nothing, as E2's 9000 earnings show.
        f.BasicTextBox.Text = basic : f.HRATextBox.Text = hra : f.ProfTaxTextBox.Text = profTax : f.CLTextBox.Text = "2"
    End Sub

    ''' <summary>Search, then Edit on the first employee listed under the first type.</summary>
    Private Shared Sub FindFirstEmployee(ByVal f As EmployeeEntryForm)
        OnDialog(Of EmployeesSearchForm)(Sub() f.SearchButton.PerformClick(),
                                          Sub(s)
                                              ' Editing the selected row loads that employee into
                                              ' the entry form and closes the search dialog.
                                              s.TypeComboBox.SelectedIndex = 0
                                              s.EmployeesDataGridView.CurrentCell = s.EmployeesDataGridView.Rows(0).Cells(0)
                                              s.editToolStripMenuItem.PerformClick()
                                          End Sub)
    End Sub

    ''' <summary>E1 (12000 earnings, 200 deductions, an increment of 500) and E2 (9000), both High School.</summary>
    Private Shared Function StartWithTwoEmployees() As MainMenuForm
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim f As EmployeeEntryForm = OpenFromMenu(Of EmployeeEntryForm)(menu, "Payroll", "Employees")
        FillEmployee(f, "E1", "Anil", "10000", "2000", "200")
        ' Increment rows are (id, employee, date, amount); the first two are left for the save to
        ' fill.
        CType(f.IncrementsDataGridView.DataSource, DataTable).Rows.Add(Nothing, Nothing, New Date(2025, 6, 1), 500)
        f.SaveButton.PerformClick()
        ' The same form is reused because a save empties it for the next employee.
        FillEmployee(f, "E2", "Bina", "9000", "", "")
        f.SaveButton.PerformClick()
        f.Close()
        Return menu
    End Function

    Private Shared Sub SaveDay(ByVal f As EmployeeAttendanceForm, ByVal d As Date, Optional ByVal change As Action(Of GridFix.EntryGrid) = Nothing)
        ' The date is set before Show, since Show loads the grid for that date.
        f.tDateTimePicker.Value = d
        f.ShowButton.PerformClick()
        If change IsNot Nothing Then change(f.EmployeesDataGridView)
        ' Each day's save must report exactly one message, "Data Saved".
        Assert.Equal({"Data Saved"}, Answering(Sub() f.SaveButton.PerformClick()))
    End Sub

    ''' <summary>Sets a cell as a user's edit does, ending with the grid's CellEndEdit.</summary>
    Private Shared Sub EditCell(ByVal grid As GridFix.EntryGrid, ByVal row As Integer, ByVal column As String, ByVal value As Object)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        ' Setting Value in code raises no CellEndEdit, so the grid's end-edit logic (such as
        ' filling the leave type) is run by reflection below.
        grid.CurrentCell.Value = value
        GetType(GridFix.EntryGrid).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, row)})
    End Sub

    ''' <summary>E2 away the whole day: both halves absent, loss of pay.</summary>
    Private Shared ReadOnly AbsentE2 As Action(Of GridFix.EntryGrid) = Sub(g)
                                                                     ' Marking both halves "N" records a whole day absent
                                                                     ' with no leave picked.
                                                                     EditCell(g, RowOf(g, "E2"), "AM", "N")
                                                                     EditCell(g, RowOf(g, "E2"), "PM", "N")
                                                                 End Sub

    Private Shared Function RowOf(ByVal grid As GridFix.EntryGrid, ByVal empId As String) As Integer
        ' First throws InvalidOperationException when the employee has no row in the grid.
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("EmpId").Value) = empId).Index
    End Function

    <Fact>
    Public Sub EmployeeMasterSavesFindsModifiesAndDeletesAnEmployee()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim f As EmployeeEntryForm = OpenFromMenu(Of EmployeeEntryForm)(menu, "Payroll", "Employees")
        FillEmployee(f, "E1", "Anil", "10000", "2000", "200")
        ' 10000 basic plus 2000 HRA gives 12000 earnings; 200 tax gives net pay 12000 - 200 =
        ' 11800.
        Assert.Equal("12000", f.EarningsTotalTextBox.Text)
        Assert.Equal("200", f.DeductionsTotalTextBox.Text)
        Assert.Equal("11800", f.PayPerMonthTextBox.Text)
        CType(f.PrevExpDetailsDataGridView.DataSource, DataTable).Rows.Add(Nothing, Nothing, New Date(2015, 6, 1), New Date(2020, 5, 31), "Town School", "Teacher", 8000, "Per Month")
        CType(f.IncrementsDataGridView.DataSource, DataTable).Rows.Add(Nothing, Nothing, New Date(2025, 6, 1), 500)
        f.SaveButton.PerformClick()
        ' The cleared employee number shows that the save reset the form.
        Assert.Equal("", f.EmpNoTextBox.Text)
        ' A second employee saved from the same form keeps the first one's experience apart.
        FillEmployee(f, "E2", "Bina", "9000", "", "")
        f.SaveButton.PerformClick()
        ' The experience row stays with E1, so the second save did not take over or duplicate it.
        Assert.Equal("E1", Query("Select EmpId from Employees_Experience").Rows(0)(0))
        Assert.Equal(11800.0, Query("Select PayPerMonth from Employees Where EmpId='E1'").Rows(0)(0))

        FindFirstEmployee(f)
        Assert.Equal("Anil", f.NameTextBox.Text)
        Assert.Equal("Unmarried", f.MaritalStatusComboBox.Text)
        Assert.Equal("10000", f.BasicTextBox.Text)
        Assert.Equal("Town School", f.PrevExpDetailsDataGridView.Rows(0).Cells("SchoolName").Value)
        Assert.Equal(500.0, f.IncrementsDataGridView.Rows(0).Cells("Amount").Value)
        ' Loading an existing employee switches Save into modify mode, shown by its caption.
        Assert.Equal("&Modify", f.SaveButton.Text)

        f.HRATextBox.Text = "2500"
        f.SaveButton.PerformClick()
        ' The new HRA gives 10000 + 2500 - 200 = 12300.
        Assert.Equal(12300.0, Query("Select PayPerMonth from Employees Where EmpId='E1'").Rows(0)(0))

        FindFirstEmployee(f)
        ' In modify mode the Clear button deletes, after a Yes to the confirmation.
        Assert.Equal({"Are you sure you want to delete"}, Answering(Sub() f.ClearButton.PerformClick(), DialogResult.Yes))
        Assert.Equal(0, Query("Select * from Employees Where EmpId='E1'").Rows.Count)
        ' Deleting the employee also empties the experience and increment tables.
        Assert.Equal(0, Query("Select * from Employees_Experience").Rows.Count)
        Assert.Equal(0, Query("Select * from Salary_Increment").Rows.Count)
    End Sub

    <Fact>
    Public Sub AttendanceDayIsSavedShownAgainAndDeleted()
        Dim menu As MainMenuForm = StartWithTwoEmployees()
        Dim f As EmployeeAttendanceForm = OpenFromMenu(Of EmployeeAttendanceForm)(menu, "Payroll", "Employee Attendance")
        f.TypeComboBox.SelectedIndex = 3
        Dim tuesday As Date = WeekStart().AddDays(1)
        SaveDay(f, tuesday, Sub(g)
                                ' Absent in the morning: the leave becomes LOP, then the user picks CL.
                                EditCell(g, RowOf(g, "E2"), "AM", "N")
                                ' A half marked absent gets LOP as its leave type until another
                                ' type is chosen.
                                Assert.Equal("LOP", g.Rows(RowOf(g, "E2")).Cells("AM_LeaveType").Value)
                                EditCell(g, RowOf(g, "E2"), "AM_LeaveType", "CL")
                            End Sub)
        ' Show is clicked again to read back the saved day rather than the edited grid.
        f.ShowButton.PerformClick()
        Dim g2 As GridFix.EntryGrid = f.EmployeesDataGridView
        Assert.Equal(2, g2.Rows.Count)
        Assert.Equal("N", g2.Rows(RowOf(g2, "E2")).Cells("AM").Value)
        Assert.Equal("CL", g2.Rows(RowOf(g2, "E2")).Cells("AM_LeaveType").Value)
        Assert.Equal("Y", g2.Rows(RowOf(g2, "E1")).Cells("PM").Value)
        ' Delete is offered only once the shown day already has saved attendance.
        Assert.True(f.DeleteButton.Visible)
        ' E2 was given 2 days of CL; the half day taken leaves 1.5.
        Assert.Equal(1.5, Employee_AttendanceClass.GetEmployeeLeavesByType("E2", "CL"))
        Assert.Equal({"Are you sure you want to delete", "Data Deleted"}, Answering(Sub() f.DeleteButton.PerformClick(), DialogResult.Yes))
        ' Deletion removes the day from both the detail and the main attendance tables.
        Assert.Equal(0, Query("Select * from Employee_Attendance").Rows.Count)
        Assert.Equal(0, Query("Select * from Employee_Attendance_Main").Rows.Count)
    End Sub

    <Fact>
    Public Sub HolidaysAreSavedAndRefusedForAttendance()
        Dim menu As MainMenuForm = StartWithTwoEmployees()
        Dim h As EmployeeHolidaysForm = OpenFromMenu(Of EmployeeHolidaysForm)(menu, "Payroll", "Employee Holidays")
        Dim holiday As Date = WeekStart().AddDays(2)
        Dim row As DataRow = CType(h.HolidaysDataGridView.DataSource, DataTable).NewRow()
        ' Occation is the column's name as stored; misspelling it would make the row assignment
        ' throw.
        row("tDate") = holiday : row("Occation") = "Festival"
        CType(h.HolidaysDataGridView.DataSource, DataTable).Rows.Add(row)
        h.SaveButton.PerformClick()
        ' A successful save closes the holidays form.
        Assert.True(h.IsDisposed)
        ' The holiday is stored under the academic year the session runs in, "2026-27".
        Assert.Equal("2026-27", Query("Select academicyear from Employee_Holidays").Rows(0)(0))
        Dim f As EmployeeAttendanceForm = OpenFromMenu(Of EmployeeAttendanceForm)(menu, "Payroll", "Employee Attendance")
        f.TypeComboBox.SelectedIndex = 3
        f.tDateTimePicker.Value = holiday
        ' The refusal names the date in dd/MMM/yyyy form, and the grid is never bound.
        Assert.Equal({holiday.ToString("dd/MMM/yyyy") & " is holiday"}, Answering(Sub() f.ShowButton.PerformClick()))
        Assert.Null(f.EmployeesDataGridView.DataSource)
    End Sub

    <Fact>
    Public Sub HolidaysAreSavedAfterTheListIsPrinted()
        Dim h As EmployeeHolidaysForm = OpenFromMenu(Of EmployeeHolidaysForm)(StartAsAdmin(), "Payroll", "Employee Holidays")
        ' The first column is left for the save to fill; the other two are date and occasion.
        CType(h.HolidaysDataGridView.DataSource, DataTable).Rows.Add(Nothing, WeekStart(), "Festival")
        h.SaveButton.PerformClick()
        ' The next login reads the saved holiday; it is changed and one more added after a print.
        h = OpenFromMenu(Of EmployeeHolidaysForm)(Login("admin", "admin"), "Payroll", "Employee Holidays")
        h.PrintButton.PerformClick()
        Dim table As DataTable = CType(h.HolidaysDataGridView.DataSource, DataTable)
        table.Rows(0)("Occation") = "Harvest Festival"
        table.Rows.Add(Nothing, WeekStart().AddDays(1), "Founders Day")
        h.SaveButton.PerformClick()
        ' Ordered by date, Monday's edited row comes before Tuesday's new one. Exactly two rows
        ' means the edit updated the row instead of adding one.
        Assert.Equal({"Harvest Festival", "Founders Day"}, Query("Select Occation from Employee_Holidays order by tDate").AsEnumerable().Select(Function(r) r(0)).ToArray())
    End Sub

    <Fact>
    Public Sub NextEmployeeSavedHasNoPhotoOfThePrevious()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim f As EmployeeEntryForm = OpenFromMenu(Of EmployeeEntryForm)(menu, "Payroll", "Employees")
        FillEmployee(f, "E1", "Anil", "10000", "2000", "200")
        ' A 4 by 4 bitmap is enough to make E1's stored photo non-empty.
        f.picPhoto.Image = New Drawing.Bitmap(4, 4)
        f.SaveButton.PerformClick()
        FillEmployee(f, "E2", "Bina", "9000", "", "")
        f.SaveButton.PerformClick()
        Dim photos As DataTable = Query("Select EmpId, Photo from Employees order by EmpId")
        Assert.NotEmpty(CType(photos.Rows(0)("Photo"), Byte()))
        ' E2 is saved from the same form straight after E1, and its photo must be an empty byte
        ' array, not E1's picture.
        Assert.Empty(CType(photos.Rows(1)("Photo"), Byte()))
        ' The stored photo is shown again when the employee is found.
        FindFirstEmployee(f)
        ' The stored photo is read back on finding E1, so its 4 by 4 size survives the round trip.
        Assert.Equal(New Drawing.Size(4, 4), f.picPhoto.Image.Size)
    End Sub

    <Fact>
    Public Sub AttendanceByEmployeeAndReportCountTheWeek()
        Dim menu As MainMenuForm = StartWithTwoEmployees()
        Dim f As EmployeeAttendanceForm = OpenFromMenu(Of EmployeeAttendanceForm)(menu, "Payroll", "Employee Attendance")
        f.TypeComboBox.SelectedIndex = 3
        Dim monday As Date = WeekStart()
        For i As Integer = 0 To 5
            ' Wednesday is skipped, so it has no attendance; Thursday (i = 3) marks E2 absent.
            If i = 2 Then Continue For
            SaveDay(f, monday.AddDays(i), If(i = 3, AbsentE2, Nothing))
        Next
        Dim byId As EmployeeAttendanceByIdForm = OpenFromMenu(Of EmployeeAttendanceByIdForm)(menu, "Payroll", "Attendance By Employee")
        OnDialog(Of PickEmployeesForm)(Sub() byId.PickButton.PerformClick(),
                                       Sub(p)
                                           p.EmpTypeComboBox.SelectedIndex = 3
                                           ' Item 1 of the picker list is expected to be E2, as
                                           ' the next assertion checks.
                                           p.EmployeesListView.Items(1).Selected = True
                                           Raise(p.EmployeesListView, "OnDoubleClick")
                                       End Sub)
        Assert.Equal("E2", byId.EmpIdTextBox.Text)
        byId.FromDateTimePicker.Value = monday : byId.ToDateTimePicker.Value = monday.AddDays(6)
        byId.ShowButton.PerformClick()
        ' Five saved days fall in the week; Wednesday was skipped and Sunday has no record.
        Assert.Equal(5, byId.AttendanceDataGridView.Rows.Count)
        Dim thursday As DataGridViewRow = byId.AttendanceDataGridView.Rows.Cast(Of DataGridViewRow)().Single(Function(x) CDate(x.Cells("tDate").Value) = monday.AddDays(3))
        ' Thursday's afternoon half was absent without leave, so it carries LOP.
        Assert.Equal("LOP", thursday.Cells("PM_LeaveType").Value)

        Dim report As EmployeeAttendanceReportForm = OpenFromMenu(Of EmployeeAttendanceReportForm)(menu, "Payroll", "Attendance Report")
        report.FromDateTimePicker.Value = monday : report.ToDateTimePicker.Value = monday.AddDays(6)
        report.EmpTypeComboBox.SelectedIndex = 0
        report.ShowButton.PerformClick()
        Dim t As DataTable = CType(report.EmployeesDataGridView.DataSource, DataTable)
        ' E2 was present on 4 of the 5 saved days; Thursday counts as 1 absent day. E1 was present
        ' on all 5.
        Assert.Equal(4.0, t.Select("EmpId='E2'")(0)("Present"))
        Assert.Equal(1.0, t.Select("EmpId='E2'")(0)("Absent"))
        Assert.Equal(5.0, t.Select("EmpId='E1'")(0)("Present"))
    End Sub

    <Fact>
    Public Sub MonthSalaryTakesLossOfPayAndIncrementAndIsShown()
        Dim menu As MainMenuForm = StartWithTwoEmployees()
        ' Same first-of-last-month as WeekStart, so the salary month contains the test week.
        Dim first As Date = New Date(Today.Year, Today.Month, 1).AddMonths(-1)
        Dim holiday As Date = WeekStart().AddDays(2)
        Dim h As EmployeeHolidaysForm = OpenFromMenu(Of EmployeeHolidaysForm)(menu, "Payroll", "Employee Holidays")
        CType(h.HolidaysDataGridView.DataSource, DataTable).Rows.Add(Nothing, holiday, "Festival")
        h.SaveButton.PerformClick()
        Dim s As EmployeeSalaryForm = OpenFromMenu(Of EmployeeSalaryForm)(menu, "Payroll", "Salaries")
        s.PaymentMonthComboBox.SelectedValue = first.Month
        s.PaymentYearDateTimePicker.Value = first
        s.EmpTypeComboBox.SelectedIndex = 0
        ' With no attendance the run is refused, naming the missing days.
        Dim refused As List(Of String) = Answering(Sub() s.SaveButton.PerformClick())
        Assert.EndsWith(" Days attendance data not exists", refused(0))
        ' Spaces and commas around the day number make it match as a whole entry, so day 3 cannot
        ' match inside 13 or 23.
        Assert.Contains(" " & WeekStart().Day & ",", " " & refused(0))
        ' The holiday is not counted as a missing attendance day.
        Assert.DoesNotContain(" " & holiday.Day & ",", " " & refused(0))

        Dim f As EmployeeAttendanceForm = OpenFromMenu(Of EmployeeAttendanceForm)(menu, "Payroll", "Employee Attendance")
        f.TypeComboBox.SelectedIndex = 3
        Dim d As Date = first
        While d.Month = first.Month
            ' Every day except Sundays and the holiday gets attendance; only Thursday of the test
            ' week has E2 absent.
            If d.DayOfWeek <> DayOfWeek.Sunday AndAlso d <> holiday Then SaveDay(f, d, If(d = WeekStart().AddDays(3), AbsentE2, Nothing))
            d = d.AddDays(1)
        End While
        Assert.Equal({"Data Saved"}, Answering(Sub() s.SaveButton.PerformClick()))
        ' E2's one full day absent is stored as 300 loss of pay on the 9000 salary.
        Assert.Equal(300.0, Query("Select LOP from Employee_Salary Where EmpId='E2'").Rows(0)(0))

        ' The view opens as a modal dialog, so its checks run inside OnDialog's act.
        OnDialog(Of EmployeeSalaryViewForm)(Sub() s.ViewButton.PerformClick(),
                                            Sub(v)
                                                v.PaymentMonthComboBox.SelectedValue = first.Month
                                                v.PaymentYearDateTimePicker.Value = first
                                                v.EmpTypeComboBox.SelectedIndex = 3
                                                v.ShowButton.PerformClick()
                                                Dim t As DataTable = CType(v.SalaryDataGridView.DataSource, DataTable)
                                                ' E1: 12000 earnings plus the 500 increment less 200
                                                ' tax gives 12300.
                                                Assert.Equal(12300.0, t.Select("EmpId='E1'")(0)("Net_Salary"))
                                                ' E2: 9000 less the 300 loss of pay gives 8700. The
                                                ' totals row adds 12300 + 8700 = 21000.
                                                Assert.Equal(8700.0, t.Select("EmpId='E2'")(0)("Net_Salary"))
                                                Assert.Equal(21000.0, t.Select("EmpName='Totals'")(0)("Net_Salary"))
                                            End Sub)
    End Sub

    <Fact>
    Public Sub EmployeeReportsAndTypesRunOnTheSchema()
        StartWithTwoEmployees()
        Dim cols As New DataTable
        ' Each row chooses one employee column: its source name, the header to show, whether it is
        ' included and its position.
        cols.Columns.Add("ColumnName") : cols.Columns.Add("ColumnHead") : cols.Columns.Add("Selected", GetType(Boolean)) : cols.Columns.Add("OrderNo", GetType(Integer))
        cols.Rows.Add("EmpName", "Name", True, 1)
        cols.Rows.Add("EmpId", "Code", True, 2)
        Dim profile As DataTable = EmployeeClass.GetEmployeesProfile("H", cols)
        ' Result columns are renamed to the chosen headers and keep their OrderNo order.
        Assert.Equal({"Name", "Code"}, profile.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
        ' The name column joins surname and first name, giving "Rao Anil".
        Assert.Equal("Rao Anil", profile.Select("Code='E1'")(0)("Name"))
        cols.Rows.Add("Earnings", "Earnings", True, 3)
        ' Earnings is added as a third column; "All" covers every employee type.
        Dim salary As DataTable = EmployeeClass.GetEmployeesSalary("All", cols)
        Assert.Equal(12000.0, salary.Select("Code='E1'")(0)("Earnings"))

        Dim types As DataSet = Employee_TypesClass.GetTypes()
        types.Tables(0).Rows.Add(Nothing, "Teaching")
        ' SaveTypes returns the number of rows written, here the one new type.
        Assert.Equal(1, Employee_TypesClass.SaveTypes(types))
        Assert.Equal("Teaching", Employee_TypesClass.GetTypes().Tables(0).Rows(0)(1))
    End Sub

    <Fact>
    Public Sub RoutesAndPointsAreSavedFoundAndChanged()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim r As RouteMasterForm = OpenFromMenu(Of RouteMasterForm)(menu, "Transport", "Routes")
        F(Of TextBox)(r, "RouteNameTextBox").Text = "North" : F(Of Button)(r, "SaveButton").PerformClick()
        Assert.Equal("Route Information Saved", F(Of Label)(r, "MessageLabel").Text)
        ' Saved misspelt so the search-and-edit path below can correct it.
        F(Of TextBox)(r, "RouteNameTextBox").Text = "Sout" : F(Of Button)(r, "SaveButton").PerformClick()
        OnDialog(Of RouteMasterSearchForm)(Sub() F(Of Button)(r, "fsButton1").PerformClick(),
                                           Sub(s)
                                               ' Row 1 is the second route saved, "Sout".
                                               F(Of GridFix.EntryGrid)(s, "OverHeadsDataGridView").CurrentCell = F(Of GridFix.EntryGrid)(s, "OverHeadsDataGridView").Rows(1).Cells(2)
                                               F(Of ToolStripMenuItem)(s, "editToolStripMenuItem").PerformClick()
                                           End Sub)
        Assert.Equal("Sout", F(Of TextBox)(r, "RouteNameTextBox").Text)
        F(Of TextBox)(r, "RouteNameTextBox").Text = "South" : F(Of Button)(r, "SaveButton").PerformClick()
        Assert.Equal("Route Information Modified", F(Of Label)(r, "MessageLabel").Text)
        ' The next Save adds a route.
        F(Of TextBox)(r, "RouteNameTextBox").Text = "East" : F(Of Button)(r, "SaveButton").PerformClick()
        Assert.Equal({"North", "South", "East"}, RouteMasterClass.GetRouteList().Select(Function(x) x.routeName).ToArray())

        Dim p As PointMasterForm = OpenFromMenu(Of PointMasterForm)(menu, "Transport", "Points")
        For Each stop_ As String() In {New String() {"North", "Mill", "300"}, New String() {"North", "Park", "450"}, New String() {"South", "Lake", "500"}}
            ' FindStringExact picks the route by its displayed name.
            F(Of ComboBox)(p, "RouteComboBox").SelectedIndex = F(Of ComboBox)(p, "RouteComboBox").FindStringExact(stop_(0)) : F(Of TextBox)(p, "PointNameTextBox").Text = stop_(1) : F(Of TextBox)(p, "AmountTextBox").Text = stop_(2)
            F(Of Button)(p, "SaveButton").PerformClick()
            Assert.Equal("Point Information Saved", F(Of Label)(p, "MessageLabel").Text)
        Next
        OnDialog(Of PointMasterSearchForm)(Sub() F(Of Button)(p, "fsButton1").PerformClick(),
                                           Sub(s)
                                               ' Index 1 is South. Setting it in code raises no
                                               ' SelectionChangeCommitted, so the event is raised
                                               ' to filter the points to South's one stop.
                                               F(Of ComboBox)(s, "RouteComboBox").SelectedIndex = 1
                                               Raise(F(Of ComboBox)(s, "RouteComboBox"), "OnSelectionChangeCommitted")
                                               Assert.Equal(1, F(Of GridFix.EntryGrid)(s, "PointsDataGridView").Rows.Count)
                                               F(Of GridFix.EntryGrid)(s, "PointsDataGridView").CurrentCell = F(Of GridFix.EntryGrid)(s, "PointsDataGridView").Rows(0).Cells(2)
                                               F(Of ToolStripMenuItem)(s, "editToolStripMenuItem").PerformClick()
                                           End Sub)
        Assert.Equal("Lake", F(Of TextBox)(p, "PointNameTextBox").Text)
        Assert.Equal("South", F(Of ComboBox)(p, "RouteComboBox").Text)
        F(Of TextBox)(p, "AmountTextBox").Text = "550" : F(Of Button)(p, "SaveButton").PerformClick()
        Assert.Equal("Point Information Modified", F(Of Label)(p, "MessageLabel").Text)
        ' Route id 2 is South; its only point, Lake, now costs 550.
        Assert.Equal(550.0, PointMasterClass.GetPointsList(2)(0).amount)
        F(Of ComboBox)(p, "RouteComboBox").SelectedIndex = F(Of ComboBox)(p, "RouteComboBox").FindStringExact("South") : F(Of TextBox)(p, "PointNameTextBox").Text = "Fort" : F(Of TextBox)(p, "AmountTextBox").Text = "600"
        F(Of Button)(p, "SaveButton").PerformClick()
        ' After the modify, Save adds Fort as a second point of South.
        Assert.Equal({"Lake", "Fort"}, PointMasterClass.GetPointsList(2).Select(Function(x) x.pointName).ToArray())
        ' A route with stops is kept.
        Assert.Equal({"Point(s) exists"}, Answering(Sub() RouteMasterClass.Delete(1)))
    End Sub

    <Fact>
    Public Sub StudentTransportMonthsAreAllottedChangedStoppedAndDue()
        StartAsAdmin()
        RouteMasterClass.Insert(New RouteMasterClass_Properties With {.routeName = "North"})
        PointMasterClass.Insert(New PointMasterClass_Properties With {.pointName = "Mill", .routeId = 1, .amount = 300})
        PointMasterClass.Insert(New PointMasterClass_Properties With {.pointName = "Park", .routeId = 1, .amount = 450})
        Dim st As New StudentAdminClass_Properties With {.admin_no1 = "A101", .academicyear = acadamicyear, .admindate = New Date(2026, 6, 1),
            .Admission_For = "I", .joinedclass = "I", .first_name = "Ravi", .middle_name = "", .last_name = "Kumar", .gender = "M",
            .dob = New Date(2019, 1, 2), .grp = "", .yea = "I", .sec = "A", .effect_date = New Date(2026, 6, 1), .status = "A", .Photo = New Byte() {}, .rollNo = 1}
        ' Insert returns 1 for the one student written.
        Assert.Equal(1, StudentAdminClass.Insert(st))
        Dim adminNo As Integer = CInt(Query("Select admin_no from Adm_CurrentStudent").Rows(0)(0))
        ' GetStudents lists students of I-A without transport: one now, and none once transport is
        ' allotted.
        Assert.Equal(1, Transport_FeeClass.GetStudents("I", "A", acadamicyear).Rows.Count)

        Dim settings As DataSet = Transport_SettingsClass.GetSettings()
        settings.Tables(0).Rows.Add(Nothing, acadamicyear, "June", "March", 37)
        Assert.Equal(1, Transport_SettingsClass.SaveSettings(settings))
        Assert.Equal(37, Transport_SettingsClass.GetAccountIdByAcademicYear(acadamicyear))
        Dim months As String() = Transport_SettingsClass.GetMonthsByAcademicYears(acadamicyear)
        ' June to March spans 10 months.
        Assert.Equal(10, months.Length)

        Dim list As New List(Of Transport_FeeClass_Properties)
        For Each m As String In months
            list.Add(New Transport_FeeClass_Properties With {.adminNo = adminNo, .tMonth = m, .status = "Running", .route = 1, .point = 1, .academicYear = acadamicyear, .amount = 300})
        Next
        ' The ten month rows are saved by one call, which returns 1.
        Assert.Equal(1, Transport_FeeClass.Insert_TransportDetails(list))
        Assert.True(Transport_FeeClass.Transport_Exists())
        Assert.Equal(0, Transport_FeeClass.GetStudents("I", "A", acadamicyear).Rows.Count)
        ' Months are matched in upper case, as "JULY".
        Dim byMonth As DataTable = Transport_FeeClass.GetStudentsByMonth("I", "A", acadamicyear, "JULY")
        Assert.Equal("Mill", byMonth.Rows(0)("pointName"))

        Dim tm As DataTable = Transport_FeeClass.GetTransportMonths("A101", acadamicyear)
        Assert.Equal(10, tm.Rows.Count)
        Dim july As DataRow = tm.Select("tMonth='JULY'")(0)
        ' Only July moves to Park at 450; the other months stay at Mill.
        Assert.Equal(1, Transport_FeeClass.Modify_SingleRecord(New Transport_FeeClass_Properties With {.ID = CInt(july("Id")), .status = "Running", .route = 1, .point = 2, .amount = 450}))
        Dim august As DataRow = tm.Select("tMonth='AUGUST'")(0)
        ' A "Stop" status makes August no longer due.
        Transport_FeeClass.Modify_SingleRecord(New Transport_FeeClass_Properties With {.ID = CInt(august("Id")), .status = "Stop", .route = 1, .point = 1, .amount = 300})
        ' Dues from April (the transport start) to September: June, July at Park, September.
        Dim due As DataTable = Transport_FeeClass.GetFeeDueTransportMonths(adminNo, acadamicyear, "September")
        ' Sorted before comparing, so the order in which the dues come back does not matter.
        Assert.Equal({"JULY", "JUNE", "SEPTEMBER"}, due.AsEnumerable().Select(Function(x) CStr(x("tMonth"))).OrderBy(Function(x) x).ToArray())
        ' June 300 + July 450 + September 300 = 1050; stopped August adds nothing.
        Assert.Equal(1050.0, due.AsEnumerable().Sum(Function(x) CDbl(x("amount"))))

        ' Deleting returns all 10 month rows, after which no transport is left.
        Assert.Equal(10, Transport_FeeClass.Delete_TransportByStudent(adminNo, acadamicyear))
        Assert.False(Transport_FeeClass.Transport_Exists())
    End Sub
End Class
