''' <summary>
''' Extra fees (Extra_FeeClass): a fee with particulars, amount and due date given to the selected
''' students of a class and section who have none yet this year. View lists the class's extra fees
''' due between two dates; a double-click on a student there lists that student's extra fees, whose
''' particulars and amount Modify changes.
''' </summary>
Public Class ExtraFeeForm

    Private Sub ExtraFeeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select sec from sec", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        FromDatePicker.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        ToDatePicker.Value = FromDatePicker.Value.AddMonths(1).AddDays(-1)
        If P_FeeEntry <> "Yes" Then
            SaveButton.Visible = False
            ModifyButton.Visible = False
        End If
        If P_FeeDelete <> "Yes" Then
            DeleteButton.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The class's students who have no extra fee in the year yet.
    ''' </summary>
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        StudentsDataGridView.DataSource = Extra_FeeClass.GetStudents(ClassComboBox.Text, SectionComboBox.Text, acadamicyear)
        StudentsDataGridView.Columns("admin_no").Visible = False
        StudentsDataGridView.ClearSelection()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If StudentsDataGridView.SelectedRows.Count = 0 Then
            MessageLabel.Text = "Select the students."
            Exit Sub
        End If
        If ParticularsTextBox.Text = String.Empty Then
            MessageLabel.Text = "Particulars are required."
            Exit Sub
        End If
        If Val(AmountTextBox.Text) = 0 Then
            MessageLabel.Text = "Amount is required."
            Exit Sub
        End If
        Dim ExtraFeeList As New List(Of Extra_FeeClass_Properties)
        For Each Student As DataGridViewRow In StudentsDataGridView.SelectedRows
            Dim ExtraFee As New Extra_FeeClass_Properties
            ExtraFee.adminNo = CInt(Student.Cells("admin_no").Value)
            ExtraFee.dueDate = DueDatePicker.Value.Date
            ExtraFee.status = "Running"
            ExtraFee.particulars = ParticularsTextBox.Text
            ExtraFee.academicYear = acadamicyear
            ExtraFee.amount = Val(AmountTextBox.Text)
            ExtraFeeList.Add(ExtraFee)
        Next
        If Extra_FeeClass.Insert_ExtraFeeDetails(ExtraFeeList) > 0 Then
            MessageLabel.Text = "Extra Fee Saved"
            ShowButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The class's students with an extra fee due between the two dates.
    ''' </summary>
    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        ExtraFeesDataGridView.DataSource = Extra_FeeClass.GetStudentsByMonth(ClassComboBox.Text, SectionComboBox.Text, acadamicyear, FromDatePicker.Value, ToDatePicker.Value)
    End Sub

    ''' <summary>
    ''' A student of the view: lists that student's extra fees of the year.
    ''' </summary>
    Private Sub ExtraFeesDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ExtraFeesDataGridView.CellDoubleClick
        If e.RowIndex < 0 OrElse Not ExtraFeesDataGridView.Columns.Contains("admin_no1") Then
            Exit Sub
        End If
        Dim AdmNo As String = ExtraFeesDataGridView.Rows(e.RowIndex).Cells("admin_no1").Value.ToString
        ExtraFeesDataGridView.DataSource = Extra_FeeClass.GetExtraFeeMonths(AdmNo, acadamicyear)
    End Sub

    Private Sub ExtraFeesDataGridView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraFeesDataGridView.SelectionChanged
        If ExtraFeesDataGridView.CurrentRow IsNot Nothing AndAlso ExtraFeesDataGridView.Columns.Contains("amount") Then
            ParticularsTextBox.Text = ExtraFeesDataGridView.CurrentRow.Cells("particulars").Value.ToString
            AmountTextBox.Text = ExtraFeesDataGridView.CurrentRow.Cells("amount").Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Changes the particulars and amount of the student's extra fee chosen in the list.
    ''' </summary>
    Private Sub ModifyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyButton.Click
        If ExtraFeesDataGridView.CurrentRow Is Nothing OrElse Not ExtraFeesDataGridView.Columns.Contains("Id") Then
            MessageLabel.Text = "Double-click a student in the view and choose the fee."
            Exit Sub
        End If
        Dim ExtraFee As New Extra_FeeClass_Properties
        ExtraFee.ID = CInt(ExtraFeesDataGridView.CurrentRow.Cells("Id").Value)
        ExtraFee.status = ExtraFeesDataGridView.CurrentRow.Cells("status").Value.ToString
        ExtraFee.particulars = ParticularsTextBox.Text
        ExtraFee.amount = Val(AmountTextBox.Text)
        If Extra_FeeClass.Modify_SingleRecord(ExtraFee) > 0 Then
            MessageLabel.Text = "Extra Fee Modified"
            ViewButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Takes the year's extra fees off the students selected in the view; refused (-1) for a
    ''' student with a paid one.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If ExtraFeesDataGridView.SelectedRows.Count = 0 OrElse Not ExtraFeesDataGridView.Columns.Contains("adminNo") Then
            MessageLabel.Text = "Select the students in the view."
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you want to delete", "Confirmation!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            For Each Student As DataGridViewRow In ExtraFeesDataGridView.SelectedRows
                If Extra_FeeClass.Delete_ExtraFeeByStudent(CInt(Student.Cells("adminNo").Value), acadamicyear) < 0 Then
                    MessageLabel.Text = "Extra fee paid: " & Student.Cells("admin_no1").Value.ToString
                End If
            Next
            ViewButton.PerformClick()
            ShowButton.PerformClick()
        End If
    End Sub

End Class
