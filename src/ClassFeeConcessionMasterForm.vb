''' <summary>
''' Maintains a per-student fee concession: an installment schedule and an account-wise split for a
''' chosen class, medium, academic year and fee. Every selection change, student pick and
''' admission-number lookup ends in ViewFeeTypeData, which reloads existing installments and account
''' rows and sets the save button caption. Save turns the inputs into installment and account
''' records and passes both lists to FeeParticularsConcessionClass.Insert, and the delete actions
''' remove either a whole fee type or one installment and then reload. The student's key lives in
''' AdminNoTextBox.Tag, not in its text, and myAccounts must be created by FillGrid at load before
''' any reload or save reads it.
''' </summary>
Public Class ClassFeeConcessionMasterForm
    ''' <summary>
    ''' Shared by load, reload, save and delete. Its columns are set in FillGrid, it is passed to
    ''' GetInstallmentsByFeeType with the criteria, it is bound to AccountsDataGridView, and on save
    ''' each of its rows becomes one account record.
    ''' </summary>
    Dim myAccounts As System.Data.DataTable
    Private Sub ViewFeeTypeData()
        ' The caption is reset first, so any early exit below leaves the form in Save mode.
        SaveButton.Text = "Save"

        If ClassComboBox.Text = String.Empty Then
            Exit Sub
        End If
        If FeeNameComboBox.SelectedIndex = -1 Then
            Exit Sub
        End If
        If MediumComboBox.Text = String.Empty Then
            Exit Sub
        End If
        If AdminNoTextBox.Tag.ToString() = String.Empty Then
            Exit Sub
        End If
        Dim x As New FeeParticularsConcessionClass_Properties
        x.classfor = ClassComboBox.Text
        x.medium = MediumComboBox.Text
        x.academicyear = AcademicYearComboBox.Text
        x.feeId = FeeNameComboBox.SelectedValue
        x.adminNo = AdminNoTextBox.Tag

        ' The list count is the number of installments, and the first entry supplies the amount
        ' and first due date shown in the inputs.
        Dim MyFeeList As List(Of FeeParticularsConcessionClass_Properties) = FeeParticularsConcessionClass.GetInstallmentsByFeeType(x, myAccounts)
        If MyFeeList.Count > 0 Then
            NoofInstTextBox.Text = MyFeeList.Count
            InstAmountTextBox.Text = MyFeeList(0).amt
            FirstInstDatePicker.Value = MyFeeList(0).duedt
        End If
        InstsDataGridView.AutoGenerateColumns = False
        InstsDataGridView.DataSource = MyFeeList

        AccountsDataGridView.DataSource = myAccounts
        ' With no account rows, one row is seeded with the selected fee's SHNo so the user has a
        ' line to type a fee into. Its fee stays DBNull, which Save stores as 0.
        If myAccounts.Rows.Count = 0 Then
            Dim myrow As DataRow = myAccounts.NewRow()
            Dim y As FeeMasterClass_Properties = FeeNameComboBox.SelectedItem
            If Not y Is Nothing Then
                myrow("accountId") = y.SHNo
            End If
            myAccounts.Rows.Add(myrow)
        End If
        ' Existing installments mean a save will go through Insert as a modification, so the
        ' caption says so.
        If MyFeeList.Count > 0 Then
            SaveButton.Text = "Modify"
        Else
            SaveButton.Text = "Save"
        End If

        Exit Sub
    End Sub

    ''' <summary>
    ''' Combos are filled before FillGrid creates myAccounts. Medium is hidden because its value
    ''' comes from the chosen student.
    ''' </summary>
    Private Sub ClassFeeConcessionMasterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mySHList As List(Of SubHeads_Properties) = SubHeadsClass.GetSubHeadsListByHead(37)
        AccountNameComboBox.DataSource = mySHList
        AccountNameComboBox.DisplayMember = "SHName"
        AccountNameComboBox.ValueMember = "SHNo"

        Items_Add_Query("select medium from medium", MediumComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        MediumComboBox.Visible = False
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        ComboBoxClass.FeeNames(FeeNameComboBox)
        ' Only the current academic year from Mod_Main is offered, so every save and lookup uses
        ' it.
        AcademicYearComboBox.Items.Add(acadamicyear)
        AcademicYearComboBox.Text = Mod_Main.acadamicyear
        FillGrid()

    End Sub

    ''' <summary>
    ''' Each check stops before anything is built or sent, and MessageLabel names the first missing
    ''' input.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If ClassComboBox.Text = String.Empty Then
            MessageLabel.Text = "Class is required."
            Exit Sub
        End If
        If FeeNameComboBox.SelectedIndex = -1 Then
            MessageLabel.Text = "Fee Name is required."
            Exit Sub
        End If
        If MediumComboBox.Text = String.Empty Then
            MessageLabel.Text = "Medium is required."
            Exit Sub
        End If
        If InstAmountTextBox.Text = String.Empty Then
            MessageLabel.Text = "Inst Amount is required."
            Exit Sub
        End If
        If NoofInstTextBox.Text = String.Empty Then
            MessageLabel.Text = "No of Installments required."
            Exit Sub
        End If
        If AdminNoTextBox.Tag.ToString = String.Empty Then
            MessageLabel.Text = "Student Name required."
            Exit Sub
        End If
        Dim myInstList As New List(Of FeeParticularsConcessionClass_Properties)
        Dim myaccountList As New List(Of FeeParticularsConcessionAccountsClass_Properties)
        Dim myDate As Date
        ' Dates chain from the previous one. With 4 installments from 10 Jan, 12 / 4 = 3 months
        ' gives 10 Jan, 10 Apr, 10 Jul and 10 Oct. The Double quotient becomes a whole month
        ' count, so 5 installments (2.4) step 2 months.
        For i As Integer = 1 To Val(NoofInstTextBox.Text)
            If i = 1 Then
                myDate = FirstInstDatePicker.Value.Date
            Else
                myDate = myDate.AddMonths(12 / Val(Me.NoofInstTextBox.Text))
            End If
            Dim x As New FeeParticularsConcessionClass_Properties
            x.instno = i
            x.duedt = myDate.Date
            ' Every installment gets the same amount. CellEndEdit keeps this equal to the sum of
            ' the account fees.
            x.amt = Val(InstAmountTextBox.Text)
            x.grp = "No"
            x.classfor = ClassComboBox.Text
            x.feeId = FeeNameComboBox.SelectedValue
            x.medium = Me.MediumComboBox.Text
            x.academicyear = AcademicYearComboBox.Text
            x.adminNo = AdminNoTextBox.Tag
            myInstList.Add(x)
        Next
        ' One account record per grid row. A blank fee cell is DBNull and is saved as 0.
        For Each myrow As DataRow In myAccounts.Rows

            Dim z As New FeeParticularsConcessionAccountsClass_Properties
            z.grp = "No"
            z.classfor = ClassComboBox.Text
            z.feeid = FeeNameComboBox.SelectedValue
            z.medium = Me.MediumComboBox.Text
            z.academicyear = AcademicYearComboBox.Text
            z.accountId = Convert.ToInt32(myrow("accountId"))
            If IsDBNull(myrow("fee")) Then
                z.fee = 0
            Else
                z.fee = Convert.ToDouble(myrow("fee"))
            End If
            z.adminNo = AdminNoTextBox.Tag
            myaccountList.Add(z)
        Next
        ' A positive return counts as success. The reload then shows the stored rows and switches
        ' the caption to Modify.
        Dim x1 As Integer = FeeParticularsConcessionClass.Insert(myInstList, myaccountList)
        If x1 > 0 Then
            MessageLabel.Text = "Fee Details Saved"
            FeeNameComboBox.Focus()
            ViewFeeTypeData()
        Else
            ' This runs only when nothing was saved. A successful reload sets the button itself.
            SaveButton.Text = "Save"
        End If
    End Sub
    ''' <summary>
    ''' Replaces the table with a new empty one and discards any rows. It is called at load and
    ''' after a fee-type delete.
    ''' </summary>
    Private Sub FillGrid()
        myAccounts = New DataTable
        myAccounts.Columns.Add("accountId", GetType(Integer))
        myAccounts.Columns.Add("fee", GetType(Double))
        myAccounts.Columns.Add("ID", GetType(Integer))
        AccountsDataGridView.AutoGenerateColumns = False
        AccountsDataGridView.DataSource = myAccounts
    End Sub
    ''' <summary>
    ''' Removes all installments for this class, medium, year, fee and student. The Tag is run
    ''' through Val here, while the other paths assign it directly.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Dim x As New FeeParticularsConcessionClass_Properties
        x.grp = ""
        x.classfor = ClassComboBox.Text
        x.medium = MediumComboBox.Text
        x.academicyear = AcademicYearComboBox.Text
        x.feeId = FeeNameComboBox.SelectedValue()
        x.adminNo = Val(AdminNoTextBox.Tag)
        Dim y As Integer = FeeParticularsConcessionClass.DeleteByFeeType(x)
        If y > 0 Then
            ' The reload runs first, then FillGrid swaps in a fresh empty table, so the accounts
            ' grid ends up empty after a delete.
            ViewFeeTypeData()
            FillGrid()
        End If


    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub MediumComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted
        ViewFeeTypeData()
    End Sub

    Private Sub GroupComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        ViewFeeTypeData()
    End Sub

    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        ViewFeeTypeData()
    End Sub

    Private Sub AcademicYearComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        ViewFeeTypeData()
    End Sub

    Private Sub FeeNameComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles FeeNameComboBox.SelectionChangeCommitted
        ViewFeeTypeData()
    End Sub

   
    ''' <summary>
    ''' Cell 3 holds the installment ID. Setting Cancel keeps the row in the grid when the user
    ''' declines or the delete reports no rows removed.
    ''' </summary>
    Private Sub InstsDataGridView_UserDeletingRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles InstsDataGridView.UserDeletingRow
        If MessageBox.Show("Are you sure you want to delete", "Confirmation!", MessageBoxButtons.YesNo, _
                MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            Dim x As New FeeParticularsConcessionClass_Properties
            x.ID = e.Row.Cells(3).Value
            If FeeParticularsConcessionClass.DeleteByInstallment(x) > 0 Then
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        Else
            e.Cancel = True
        End If
        Exit Sub
       
    End Sub

    ''' <summary>
    ''' After any fee edit, the installment amount becomes the total of all non-null fee cells. For
    ''' example, fees of 500 and 250 give 750.
    ''' </summary>
    Private Sub AccountsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles AccountsDataGridView.CellEndEdit
        Dim total As Double = 0
        For Each item As DataGridViewRow In AccountsDataGridView.Rows
            If Not IsDBNull(item.Cells("fee").Value) Then
                total += Convert.ToDouble(item.Cells("fee").Value)
            End If
        Next
        InstAmountTextBox.Text = total
    End Sub

    ''' <summary>
    ''' The picker fills the ListViewItem. By position, its text is the admission number shown,
    ''' sub-item 1 is the name, 2 is the key kept in Tag, 4 is the class and 7 is the medium.
    ''' </summary>
    Private Sub PickStudentsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickStudentsButton.Click
        Dim myObj As New PickStudentsForm
        Dim x As New ListViewItem
        myObj.StudentsSelected = x
        If myObj.ShowDialog = Windows.Forms.DialogResult.OK Then
            AdminNoTextBox.Text = myObj.StudentsSelected.Text
            StudentNameTextBox.Text = myObj.StudentsSelected.SubItems(1).Text
            AdminNoTextBox.Tag = myObj.StudentsSelected.SubItems(2).Text
            ClassComboBox.Text = myObj.StudentsSelected.SubItems(4).Text
            MediumComboBox.Text = myObj.StudentsSelected.SubItems(7).Text
            ViewFeeTypeData()
        End If
    End Sub

    Private Sub ModifyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyToolStripMenuItem.Click
        Dim MyObj As New ClassFeeInstModifyForm
        ' The columns are read by position: 3 is the ID, 0 the installment number and 1 the due
        ' date. Concession = True tells the modify form this is a concession row.
        MyObj.Id = InstsDataGridView.CurrentRow.Cells(3).Value
        MyObj.InstNo = InstsDataGridView.CurrentRow.Cells(0).Value
        MyObj.tDate = InstsDataGridView.CurrentRow.Cells(1).Value
        MyObj.Concession = True
        If MyObj.ShowDialog = Windows.Forms.DialogResult.OK Then
            ViewFeeTypeData()
        End If
        MyObj.Dispose()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' The result of DeleteByInstallment is not checked here. The grid is reloaded either way,
        ' so it reflects whatever was stored.
        If MessageBox.Show("Are you sure you want to delete", "Confirmation!", MessageBoxButtons.YesNo, _
                   MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            Dim MyObj As New FeeParticularsConcessionClass_Properties
            MyObj.ID = InstsDataGridView.CurrentRow.Cells(3).Value
            FeeParticularsConcessionClass.DeleteByInstallment(MyObj)
            ViewFeeTypeData()
        End If
    End Sub

    ''' <summary>
    ''' On a failed lookup the Tag is cleared, which makes ViewFeeTypeData and Save stop until a
    ''' valid student is chosen.
    ''' </summary>
    Private Sub AdminNoTextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminNoTextBox.Leave
        If AdminNoTextBox.Text = "" Then
            Exit Sub
        End If
        Dim myS As StudentAdminClass_Properties = StudentAdminClass.GetStudentNormalByAdmNo(AdminNoTextBox.Text)
        If Not myS Is Nothing Then
            StudentNameTextBox.Text = myS.first_name
            ClassComboBox.Text = myS.yea
            MediumComboBox.Text = myS.medium
            AdminNoTextBox.Tag = myS.admin_no
            ViewFeeTypeData()
        Else
            AdminNoTextBox.Tag = String.Empty
            MessageLabel.Text = "Invalid Admission Number"
        End If
    End Sub
End Class
