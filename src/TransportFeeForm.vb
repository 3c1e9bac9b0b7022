''' <summary>
''' Transport of the year: the settings (months and account, Transport_SettingsClass) and the
''' students of a class and section given a route, a stop and months (Transport_FeeClass). A
''' student's month is then changed in Transport > Student Transport Month.
''' </summary>
Public Class TransportFeeForm
    ''' <summary>
    ''' Kept for the form's life so SaveSettingsButton_Click can hand the edited grid table back to
    ''' Transport_SettingsClass.SaveSettings; FillSettings replaces it after each load and save.
    ''' </summary>
    Dim mySettings As DataSet

    Private Sub TransportFeeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select sec from sec", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        RouteComboBox.DataSource = RouteMasterClass.GetRouteList()
        RouteComboBox.DisplayMember = "routeName"
        RouteComboBox.ValueMember = "ID"
        ' Called directly with Nothing arguments so the stop list matches the route the combo
        ' shows at load; otherwise PointComboBox stays empty until the user commits a route.
        RouteComboBox_SelectionChangeCommitted(Nothing, Nothing)
        FillSettings()
        ' Entry needs the P_FeeEntry right set to "Yes" and deletion needs P_FeeDelete set to
        ' "Yes"; without them the buttons are hidden, not disabled.
        If P_FeeEntry <> "Yes" Then
            SaveButton.Visible = False
            SaveSettingsButton.Visible = False
        End If
        If P_FeeDelete <> "Yes" Then
            DeleteButton.Visible = False
        End If
    End Sub

#Region "Settings"
    ''' <summary>
    ''' The settings rows; the year gets a row with the default months when it has none yet.
    ''' </summary>
    Private Sub FillSettings()
        mySettings = Transport_SettingsClass.GetSettings()
        ' With the column default set, the row added below starts with the current academic year,
        ' and so does any row the user adds in the grid.
        mySettings.Tables(0).Columns("AcademicYear").DefaultValue = acadamicyear
        ' Single quotes in the year are doubled so the Select filter stays a valid string literal;
        ' a year holding O'x is searched as 'O''x'.
        If mySettings.Tables(0).Select("AcademicYear='" & acadamicyear.Replace("'", "''") & "'").Length = 0 Then
            ' The default row lives only in the DataSet until SaveSettingsButton hands the set to
            ' SaveSettings.
            mySettings.Tables(0).Rows.Add(mySettings.Tables(0).NewRow())
            ' The row just added is the last one in the table, so it is fetched by Count - 1.
            Dim Row As DataRow = mySettings.Tables(0).Rows(mySettings.Tables(0).Rows.Count - 1)
            Row("StartMonth") = CommonClass.Transport_StartMonth
            Row("EndMonth") = "March"
        End If
        SettingsDataGridView.DataSource = mySettings.Tables(0)
        SettingsDataGridView.Columns("ID").Visible = False
        FillMonths()
    End Sub

    Private Sub FillMonths()
        Dim Months() As String = Transport_SettingsClass.GetMonthsByAcademicYears(acadamicyear)
        ' Both lists are emptied first, so reloading after Save Settings does not add the months a
        ' second time.
        MonthsCheckedListBox.Items.Clear()
        MonthComboBox.Items.Clear()
        For Each Month As String In Months
            ' Every month starts checked, so SaveButton_Click assigns all of the year's months
            ' unless the user unchecks some.
            MonthsCheckedListBox.Items.Add(Month, True)
        Next
        MonthComboBox.Items.AddRange(Months)
    End Sub

    Private Sub SaveSettingsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSettingsButton.Click
        ' EndEdit commits a cell still being edited into the bound table; without it the last
        ' typed value would be left out of the save.
        SettingsDataGridView.EndEdit()
        If Transport_SettingsClass.SaveSettings(mySettings) > 0 Then
            MessageLabel.Text = "Settings Saved"
            FillSettings()
        End If
    End Sub
#End Region

#Region "Students"
    Private Sub RouteComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles RouteComboBox.SelectionChangeCommitted
        ' SelectedValue is the route's ID because ValueMember is "ID"; it is converted to Integer
        ' as the key for the stop lookup.
        PointComboBox.DataSource = PointMasterClass.GetPointsList(Convert.ToInt32(RouteComboBox.SelectedValue))
        PointComboBox.DisplayMember = "pointName"
        PointComboBox.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' The class's students who have no transport in the year yet.
    ''' </summary>
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        StudentsDataGridView.DataSource = Transport_FeeClass.GetStudents(ClassComboBox.Text, SectionComboBox.Text, acadamicyear)
        ' The admin_no column is hidden but stays in the row, and SaveButton_Click reads it for
        ' each selected student.
        StudentsDataGridView.Columns("admin_no").Visible = False
        ' Nothing is selected after loading, so Save works only on students the user picks.
        StudentsDataGridView.ClearSelection()
    End Sub

    ''' <summary>
    ''' Each selected student gets a running row for each checked month, at the stop's amount.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If StudentsDataGridView.SelectedRows.Count = 0 Then
            MessageLabel.Text = "Select the students."
            Exit Sub
        End If
        If PointComboBox.SelectedIndex < 0 Then
            MessageLabel.Text = "Stop is required."
            Exit Sub
        End If
        If MonthsCheckedListBox.CheckedItems.Count = 0 Then
            MessageLabel.Text = "Months are required."
            Exit Sub
        End If
        ' SelectedItem is the bound PointMasterClass_Properties item, which supplies the stop's ID
        ' and its amount.
        Dim Point As PointMasterClass_Properties = PointComboBox.SelectedItem
        Dim TransportList As New List(Of Transport_FeeClass_Properties)
        ' One row per student per checked month: 3 students with 4 months checked give 12 entries,
        ' each carrying the stop's full amount.
        For Each Student As DataGridViewRow In StudentsDataGridView.SelectedRows
            For Each Month As String In MonthsCheckedListBox.CheckedItems
                Dim Transport As New Transport_FeeClass_Properties
                Transport.adminNo = CInt(Student.Cells("admin_no").Value)
                Transport.tMonth = Month
                Transport.status = "Running"
                Transport.route = CInt(RouteComboBox.SelectedValue)
                Transport.point = Point.ID
                Transport.academicYear = acadamicyear
                Transport.amount = Point.amount
                TransportList.Add(Transport)
            Next
        Next
        ' All rows go in one Insert_TransportDetails call; on a positive result the Show list is
        ' run again so the students just given transport drop out of it.
        If Transport_FeeClass.Insert_TransportDetails(TransportList) > 0 Then
            MessageLabel.Text = "Transport Saved"
            ShowButton.PerformClick()
        End If
    End Sub
#End Region

#Region "View"
    ''' <summary>
    ''' The class's students with transport in the chosen month.
    ''' </summary>
    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        ' The view's columns include adminNo and admin_no1, which DeleteButton_Click reads from
        ' the selected rows.
        TransportDataGridView.DataSource = Transport_FeeClass.GetStudentsByMonth(ClassComboBox.Text, SectionComboBox.Text, acadamicyear, MonthComboBox.Text)
    End Sub

    ''' <summary>
    ''' Takes the transport of the year off the students selected in the view; refused (-1) for a
    ''' student with a paid month.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If TransportDataGridView.SelectedRows.Count = 0 Then
            MessageLabel.Text = "Select the students in the view."
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you want to delete", "Confirmation!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            For Each Student As DataGridViewRow In TransportDataGridView.SelectedRows
                ' A negative result leaves that student's transport in place and only sets the
                ' label, so with several refusals the label names only the last one.
                If Transport_FeeClass.Delete_TransportByStudent(CInt(Student.Cells("adminNo").Value), acadamicyear) < 0 Then
                    MessageLabel.Text = "Transport fee paid: " & Student.Cells("admin_no1").Value.ToString
                End If
            Next
            ' Both lists are refreshed: deleted students leave the view and, having no transport
            ' left, show up again in the Show list.
            ViewButton.PerformClick()
            ShowButton.PerformClick()
        End If
    End Sub
#End Region

End Class
