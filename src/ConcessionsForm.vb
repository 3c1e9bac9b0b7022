''' <summary>
''' A student's concessions (ConcessionsClass): an open concession (no receipt yet) is taken off
''' the student's next receipt. As in HeadsForm the button captions are the form's mode:
''' SaveButton "Save"/"Modify", ClearButton "Clear"/"Delete", fsButton1 "Search"/"Clear"; Search
''' loads the concession chosen in the student's list. Saving needs the fee concession right.
''' </summary>
Public Class ConcessionsForm
    ''' <summary>
    ''' Id of the concession loaded by the last search; Modify and Delete act on it.
    ''' </summary>
    Dim PK_Id As Integer

    ''' <summary>
    ''' Tag starts as "" so that FillGrid and SaveButton_Click can test it with ToString before any
    ''' student is chosen; they treat "" as no student. Without the fee concession right, the form
    ''' can only list and view concessions.
    ''' </summary>
    Private Sub ConcessionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AdminNoTextBox.Tag = ""
        If P_FeeConcessionEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
    End Sub

#Region "Student"
    Private Sub PickStudentsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickStudentsButton.Click
        ' The picker fills the ListViewItem handed to it: Text is the admission number shown to
        ' the user and SubItem 1 the name.
        Dim myObj As New PickStudentsForm
        Dim x As New ListViewItem
        myObj.StudentsSelected = x
        If myObj.ShowDialog = Windows.Forms.DialogResult.OK Then
            AdminNoTextBox.Text = myObj.StudentsSelected.Text
            StudentNameTextBox.Text = myObj.StudentsSelected.SubItems(1).Text
            ' SubItem 2 is the student's key (admin_no), which concessions are stored by.
            AdminNoTextBox.Tag = myObj.StudentsSelected.SubItems(2).Text
            FillGrid()
        End If
    End Sub

    Private Sub AdminNoTextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminNoTextBox.Leave
        If AdminNoTextBox.Text = "" Then
            Exit Sub
        End If
        ' A typed admission number is looked up when focus leaves the box; only first_name is
        ' shown as the name.
        Dim myS As StudentAdminClass_Properties = StudentAdminClass.GetStudentNormalByAdmNo(AdminNoTextBox.Text)
        If Not myS Is Nothing Then
            StudentNameTextBox.Text = myS.first_name
            AdminNoTextBox.Tag = myS.admin_no
            FillGrid()
        Else
            ' Clearing the key stops Save from storing the entry against a student chosen earlier,
            ' though the grid still shows that student's list.
            AdminNoTextBox.Tag = ""
            MessageLabel.Text = "Invalid Admission Number"
        End If
    End Sub

    ''' <summary>
    ''' The student's concessions of the year, open and settled.
    ''' </summary>
    Private Sub FillGrid()
        If AdminNoTextBox.Tag.ToString = String.Empty Then
            Exit Sub
        End If
        ConcessionsDataGridView.DataSource = ConcessionsClass.GetConcessionsAllByAdminNo(CInt(AdminNoTextBox.Tag), acadamicyear)
    End Sub
#End Region

#Region "SavingData"
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If AdminNoTextBox.Tag.ToString = String.Empty Then
            MessageLabel.Text = "Student Name required."
            Exit Sub
        End If
        ' Val reads leading digits and gives 0 for empty or non-numeric text: "abc" gives 0 and is
        ' refused, while "12abc" gives 12 and is saved as 12.
        If Val(ConcessionAmountTextBox.Text) = 0 Then
            MessageLabel.Text = "Amount is required."
            Exit Sub
        End If
        Dim cp As New Concessions_Properties
        cp.admin_No = CInt(AdminNoTextBox.Tag)
        cp.tDate = tDateTimePicker.Value.Date
        cp.concessionAmount = Val(ConcessionAmountTextBox.Text)
        cp.remarks = RemarksTextBox.Text
        cp.academicyear = acadamicyear
        ' The caption picks the action; "Modify" is set only by FillSingleRecord, so PK_Id is
        ' always loaded by then.
        If SaveButton.Text = "Save" Then
            ' A result of 0 from Insert is shown as the student already having an open concession.
            If ConcessionsClass.Insert(cp) > 0 Then
                MessageLabel.Text = "Concession Saved"
                RefreshControls()
            Else
                MessageLabel.Text = "The student has an open concession"
            End If
        ElseIf SaveButton.Text = "Modify" Then
            cp.id = PK_Id
            If ConcessionsClass.Modify(cp) > 0 Then
                MessageLabel.Text = "Concession Modified"
                RefreshControls()
            Else
                MessageLabel.Text = "Invalid Concession"
            End If
        End If
    End Sub
#End Region

#Region "Refresh_ClearControls"
    ''' <summary>
    ''' Clears the entry, but keeps the student and reloads the list.
    ''' </summary>
    Private Sub RefreshControls()
        ConcessionAmountTextBox.Text = ""
        RemarksTextBox.Text = ""
        tDateTimePicker.Value = Date.Today
        ' Resetting all three captions returns the form to new-entry mode, so a later Save inserts
        ' rather than modifying PK_Id.
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"
        If P_FeeConcessionEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
        FillGrid()
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If ClearButton.Text = "Clear" Then
            RefreshControls()
            MessageLabel.Text = ""
        ElseIf ClearButton.Text = "Delete" Then
            ' A settled concession is refused by the class with its own message.
            If ConcessionsClass.Delete(PK_Id) > 0 Then
                MessageLabel.Text = "Concession Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub
#End Region

#Region "Search&FillFunctionalities"
    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If fsButton1.Text = "Search" Then
            ' CurrentRow is Nothing when the grid is empty or unbound.
            If ConcessionsDataGridView.CurrentRow Is Nothing Then
                MessageLabel.Text = "Select a concession in the list."
                Exit Sub
            End If
            ' The grid's "id" column holds the concession key that Modify and Delete use.
            PK_Id = CInt(ConcessionsDataGridView.CurrentRow.Cells("id").Value)
            FillSingleRecord()
        ElseIf fsButton1.Text = "Clear" Then
            RefreshControls()
            MessageLabel.Text = ""
        End If
    End Sub

    Private Sub ConcessionsDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ConcessionsDataGridView.CellDoubleClick
        ' Setting the caption first makes a double-click load the row even when the form is in
        ' Clear mode, where the button would otherwise reset the form.
        fsButton1.Text = "Search"
        fsButton1.PerformClick()
    End Sub

    Private Sub FillSingleRecord()
        Dim dt As DataTable = ConcessionsClass.GetConcessionsById(PK_Id)
        ' When no row is found, the form keeps its current mode and fields.
        If dt.Rows.Count > 0 Then
            tDateTimePicker.Value = CDate(dt.Rows(0)("tDate"))
            ConcessionAmountTextBox.Text = dt.Rows(0)("concessionAmount").ToString
            RemarksTextBox.Text = dt.Rows(0)("remarks").ToString
            ' The captions change only with the matching rights: without the delete right
            ' ClearButton stays "Clear", so Delete is never reached.
            If P_FeeConcessionEntry = "Yes" Then
                SaveButton.Text = "Modify"
                SaveButton.Visible = True
            End If
            If P_FeeDelete = "Yes" Then
                ClearButton.Text = "Delete"
            End If
            ' The next click on this button now resets the form instead of searching again.
            fsButton1.Text = "Clear"
        End If
    End Sub
#End Region

End Class
