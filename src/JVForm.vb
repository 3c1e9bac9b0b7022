''' <summary>
''' Enters, saves, loads, modifies and deletes journal vouchers of type "JV" through a grid bound to
''' a DataTable. Rows are built up by picking a head in column 0, pressing F3 on the sub-head column
''' to choose a sub-head (name into column 1, id into column 5), and then typing a debit or a
''' credit. CellEndEdit clears the other amount, appends a row and recomputes the totals. Save sends
''' one VouchersClass_Properties per filled row to Insert_JV. Search calls FillSingleRecord, which
''' rebuilds the table with transID and TransNo columns, so Modify can use each row's RowState to
''' send adds, changes and deletions to Modify_JV. The captions of SaveButton, ClearButton and
''' SearchButton hold the form's mode and choose what each click does.
''' </summary>
Public Class JVForm
    ''' <summary>
    ''' Grid data source; FillSingleRecord replaces it with a new table, so code must read the field
    ''' each time rather than keep an older instance.
    ''' </summary>
    Dim myAccounts As DataTable
    ''' <summary>
    ''' Voucher key returned by the search form; FillSingleRecord loads by it and Delete_JV deletes
    ''' by it.
    ''' </summary>
    Dim PK_JVNo As Integer
    ''' <summary>
    ''' Passed to Max_TransNo and stamped on every voucher line that is saved.
    ''' </summary>
    Dim TransType As String = "JV"
    Private Sub JVForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        RefreshControls()
        ' The head list shows hName and stores hId, which becomes the integer value in column 0 of
        ' each row.
        Dim skl As List(Of heads_Properties) = HeadsClass.GetHeadsAllList_payment()
        HeadAccount.DataSource = skl
        HeadAccount.DisplayMember = "hName"
        HeadAccount.ValueMember = "hId"
        ' Columns by position: 0 head, 1 sub-head name, 2 details, 3 debit, 4 credit, 5 sub-head
        ' id. Handlers index both grid cells and DataRows by these positions, so the grid's column
        ' order must match this one.
        myAccounts = New DataTable
        myAccounts.Columns.Add("HeadAccount", GetType(Integer))
        myAccounts.Columns.Add("SubHeadAccount")
        myAccounts.Columns.Add("Details")
        myAccounts.Columns.Add("Debit", GetType(Double))
        myAccounts.Columns.Add("Credit", GetType(Double))
        myAccounts.Columns.Add("SubHeadId", GetType(Integer))
        ' Users cannot add grid rows, so one blank row is seeded to type into; after that, rows
        ' are appended only by CellEndEdit.
        Dim myRow As DataRow = myAccounts.NewRow()
        myAccounts.Rows.Add(myRow)
        AccountsDataGridView.AutoGenerateColumns = False
        AccountsDataGridView.AllowUserToAddRows = False
        AccountsDataGridView.DataSource = myAccounts

    End Sub

    Private Sub AccountsDataGridView_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles AccountsDataGridView.CellLeave

        ' Column 1 is the sub-head column; this hides the hint that CellEnter shows.
        If e.ColumnIndex = 1 Then
            InfoLabel.Visible = False
        End If
    End Sub

    Private Sub AccountsDataGridView_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles AccountsDataGridView.KeyUp
        ' The popup opens only on F3, only when column 0 of the current row holds a head, and only
        ' when the cursor is in the sub-head column.
        If e.KeyCode = Keys.F3 Then
            If Not AccountsDataGridView.Rows(AccountsDataGridView.CurrentRow.Index).Cells(0).Value Is Nothing AndAlso Not IsDBNull(AccountsDataGridView.Rows(AccountsDataGridView.CurrentRow.Index).Cells(0).Value) Then
                If AccountsDataGridView.CurrentCell.ColumnIndex = 1 Then
                    Dim skl As List(Of SubHeads_Properties) = SubHeadsClass.GetSubHeadsListByHead(Convert.ToInt32(AccountsDataGridView.Rows(AccountsDataGridView.CurrentRow.Index).Cells(0).Value))
                    SubHeadListView.Items.Clear()
                    Dim SubHeadItem As System.Windows.Forms.ListViewItem
                    For Each x As SubHeads_Properties In skl
                        ' Item text is SHName and sub-item 1 is SHNo; the double-click handler
                        ' reads sub-item 1 as the sub-head id.
                        SubHeadItem = SubHeadListView.Items.Add(x.SHName)
                        SubHeadItem.SubItems.Add(x.SHNo.ToString)
                    Next
                    ' With no sub-heads the popup stays hidden and column 5 stays empty, so
                    ' amounts on that row will be cleared when edited.
                    If skl.Count > 0 Then
                        Dim myRectangle As Rectangle = AccountsDataGridView.GetCellDisplayRectangle(1, AccountsDataGridView.CurrentRow.Index, False)
                        ' The popup is placed just below the current sub-head cell, using fixed
                        ' offsets from the cell rectangle and the grid's top edge.
                        SubHeadListView.Location = New Point(myRectangle.X + 11, myRectangle.Y + AccountsDataGridView.Location.Y + 20)
                        SubHeadListView.Visible = True
                        SubHeadListView.Focus()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub SubHeadListView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles SubHeadListView.DoubleClick
        If SubHeadListView.SelectedItems.Count > 0 Then
            ' The name goes to column 1 and the SHNo text goes to column 5, the integer id column
            ' that the Save and Modify paths read.
            AccountsDataGridView.CurrentRow.Cells(1).Value = SubHeadListView.SelectedItems(0).Text
            AccountsDataGridView.CurrentRow.Cells(5).Value = SubHeadListView.SelectedItems(0).SubItems(1).Text


            SubHeadListView.Visible = False

            ' The cursor jumps to the debit column so an amount can be typed next.
            AccountsDataGridView.CurrentCell = AccountsDataGridView.Rows(AccountsDataGridView.CurrentRow.Index).Cells(3)
            AccountsDataGridView.Focus()
        End If
    End Sub
    Private Sub AccountsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles AccountsDataGridView.CellEndEdit
        ' After a debit is edited on a row with a sub-head id, credit is set to 0, so each line
        ' carries one side; for example, typing 500 in Debit leaves Credit at 0. Without a
        ' sub-head id, the debit is reset to DBNull.
        If e.ColumnIndex = 3 Then
            If Not AccountsDataGridView.CurrentRow.Cells(5).Value Is Nothing AndAlso Not IsDBNull(AccountsDataGridView.CurrentRow.Cells(5).Value) Then
                AccountsDataGridView.CurrentRow.Cells(4).Value = 0
                ' A new blank row is added only when the last row is edited, which makes sure row
                ' Index + 1 exists before the cursor moves there.
                If AccountsDataGridView.CurrentRow.Index = myAccounts.Rows.Count - 1 Then
                    Dim myRow As DataRow = myAccounts.NewRow()
                    myAccounts.Rows.Add(myRow)
                End If
                AccountsDataGridView.CurrentCell = AccountsDataGridView.Rows(AccountsDataGridView.CurrentRow.Index + 1).Cells(0)
            Else
                AccountsDataGridView.CurrentRow.Cells(3).Value = DBNull.Value
            End If

        ElseIf e.ColumnIndex = 4 Then
            ' Mirrors the debit branch for column 4: debit becomes 0, or the credit is cleared
            ' when no sub-head id is set.
            If Not AccountsDataGridView.CurrentRow.Cells(5).Value Is Nothing AndAlso Not IsDBNull(AccountsDataGridView.CurrentRow.Cells(5).Value) Then
                AccountsDataGridView.CurrentRow.Cells(3).Value = 0
                If AccountsDataGridView.CurrentRow.Index = myAccounts.Rows.Count - 1 Then
                    Dim myRow As DataRow = myAccounts.NewRow()
                    myAccounts.Rows.Add(myRow)
                End If
                AccountsDataGridView.CurrentCell = AccountsDataGridView.Rows(AccountsDataGridView.CurrentRow.Index + 1).Cells(0)
            Else
                AccountsDataGridView.CurrentRow.Cells(4).Value = DBNull.Value
            End If

        End If
        ' Totals are recomputed after every cell edit, including edits to non-amount columns.
        CalculateTotals()
    End Sub
    Private Sub SubHeadListView_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles SubHeadListView.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the double-click handler; it passes Nothing for the event args, which
            ' that handler never reads.
            SubHeadListView_DoubleClick(sender, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            SubHeadListView.Visible = False
            AccountsDataGridView.Focus()
        End If
    End Sub
    Private Sub AccountsDataGridView_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles AccountsDataGridView.DataError
        ' Cancel is set only for this exact message text; any other data error keeps the Cancel
        ' value the event supplied.
        If e.Exception.Message = "Cannot set Column 'Credit' to be null. Please use DBNull instead." Then
            e.Cancel = True
        End If
    End Sub
    Private Sub CalculateTotals()
        Dim TotalDebit As Double = 0
        Dim TotalCredit As Double = 0
        ' Sums every grid row and skips DBNull cells; for example, debits 500 and 250 against one
        ' credit of 750 show 750 and 750.
        For Each row As DataGridViewRow In AccountsDataGridView.Rows
            If Not IsDBNull(row.Cells(3).Value) Then TotalDebit += Convert.ToDouble(row.Cells(3).Value)
            If Not IsDBNull(row.Cells(4).Value) Then TotalCredit += Convert.ToDouble(row.Cells(4).Value)
        Next
        TotalDebitTextBox.Text = TotalDebit.ToString
        TotalCreditTextBox.Text = TotalCredit.ToString
    End Sub
    ''' <summary>
    ''' Returns the first failing rule's message, or an empty string when all pass. The empty-text
    ''' checks come before the conversion on the totals comparison, so Convert never sees an empty
    ''' string.
    ''' </summary>
    Private Function NullCheck() As String
        Dim myMessage As String = String.Empty
        If TotalDebitTextBox.Text = String.Empty Then
            myMessage = "Total Debit is required."
        ElseIf TotalCreditTextBox.Text = String.Empty Then
            myMessage = "Total Credit is required."
        ElseIf NarrationTextBox.Text = String.Empty Then
            myMessage = "Narration is required."
        ElseIf myAccounts.Rows.Count = 0 Then
            myMessage = "Invalid Accounts."
        ElseIf Convert.ToDouble(TotalDebitTextBox.Text) <> Convert.ToDouble(TotalCreditTextBox.Text) Then
            myMessage = "Invalid Totals."
        End If
        Return myMessage
    End Function

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Nullable As String = NullCheck()
        If Nullable <> String.Empty Then
            MessageLabel.Text = Nullable
            Exit Sub
        End If
        ' The caption picks the path: "Save" inserts a new voucher, and "Modify" (set by
        ' FillSingleRecord) updates the loaded one.
        If SaveButton.Text = "Save" Then
            Dim lst As New List(Of VouchersClass_Properties)
            Dim vchrDebit As Double = 0
            Dim vchrCredit As Double = 0

            For Each row As DataGridViewRow In AccountsDataGridView.Rows
                ' Rows without a sub-head id, such as the trailing blank row, are left out of the
                ' voucher.
                If Not IsDBNull(row.Cells(5).Value) Then
                    Dim obj As New VouchersClass_Properties
                    obj.TransType = TransType
                    obj.tDate = TransDateTimePicker.Value
                    vchrDebit = 0
                    vchrCredit = 0
                    If Not IsDBNull(row.Cells(3).Value) Then vchrDebit = Convert.ToDouble(row.Cells(3).Value)
                    If Not IsDBNull(row.Cells(4).Value) Then vchrCredit = Convert.ToDouble(row.Cells(4).Value)
                    ' Debit is checked first. The sub-head id goes into Debit or Credit and the
                    ' figure into Amount. A row whose two amounts are both zero is still added,
                    ' with neither field set.
                    If vchrDebit <> 0 Then
                        obj.Debit = CInt(row.Cells(5).Value.ToString)
                        obj.Amount = vchrDebit
                    ElseIf vchrCredit <> 0 Then
                        obj.Credit = CInt(row.Cells(5).Value.ToString)
                        obj.Amount = vchrCredit
                    End If
                    obj.Narration = NarrationTextBox.Text
                    lst.Add(obj)
                End If
            Next
            If lst.Count = 0 Then
                MessageLabel.Text = "Invalid Data."
            Else
                ' A result above zero counts as saved; any other result is reported as a
                ' duplicate.
                Dim MyTRansNo As Integer = VouchersClass.Insert_JV(lst)
                If MyTRansNo > 0 Then
                    MessageLabel.Text = "JV Information Saved"
                    ControlsClass.ClearControls(Me)
                Else
                    MessageLabel.Text = "JV Information already exists"
                End If
            End If
        ElseIf SaveButton.Text = "Modify" Then
            Dim lst As New List(Of VouchersClass_Properties)
            Dim vchrDebit As Double = 0
            Dim vchrCredit As Double = 0
            ' Walking DataTable rows rather than grid rows lets the loop see every RowState,
            ' including Deleted rows that the grid no longer shows.
            For Each row As DataRow In myAccounts.Rows
                ' Because FillSingleRecord accepted each loaded row, Added here means a line typed
                ' after loading, and Modified means a loaded line.
                If row.RowState = DataRowState.Added Then
                    If Not IsDBNull(row(5)) Then
                        Dim obj As New VouchersClass_Properties
                        obj.TransType = TransType
                        ' New lines read TransNo from the column default set by FillSingleRecord,
                        ' so they join the loaded voucher.
                        obj.TransNo = Convert.ToInt32(row("transNo"))
                        obj.tDate = TransDateTimePicker.Value
                        vchrDebit = 0
                        vchrCredit = 0
                        If Not IsDBNull(row(3)) Then vchrDebit = Convert.ToDouble(row(3))
                        If Not IsDBNull(row(4)) Then vchrCredit = Convert.ToDouble(row(4))
                        If vchrDebit <> 0 Then
                            obj.Debit = CInt(row(5).ToString)
                            obj.Amount = vchrDebit
                        ElseIf vchrCredit <> 0 Then
                            obj.Credit = CInt(row(5).ToString)
                            obj.Amount = vchrCredit
                        End If
                        obj.Narration = NarrationTextBox.Text
                        obj.JVRecordType = RecordType.Add
                        lst.Add(obj)
                    End If
                ElseIf row.RowState = DataRowState.Modified Then
                    If Not IsDBNull(row(5)) Then
                        Dim obj As New VouchersClass_Properties
                        obj.TransType = TransType
                        ' Loaded lines are matched to stored records by transID, kept in column 6.
                        obj.TransID = Convert.ToInt32(row("transID"))
                        obj.tDate = TransDateTimePicker.Value
                        vchrDebit = 0
                        vchrCredit = 0
                        If Not IsDBNull(row(3)) Then vchrDebit = Convert.ToDouble(row(3))
                        If Not IsDBNull(row(4)) Then vchrCredit = Convert.ToDouble(row(4))
                        If vchrDebit <> 0 Then
                            obj.Debit = CInt(row(5).ToString)
                            obj.Amount = vchrDebit
                        ElseIf vchrCredit <> 0 Then
                            obj.Credit = CInt(row(5).ToString)
                            obj.Amount = vchrCredit
                        End If
                        obj.Narration = NarrationTextBox.Text


                        obj.JVRecordType = RecordType.Modify
                        lst.Add(obj)
                    End If
                ElseIf row.RowState = DataRowState.Deleted Then
                    ' A Deleted row's current values cannot be read, so transID is taken from the
                    ' Original version.
                    If row("transID", DataRowVersion.Original) IsNot Nothing Then
                        Dim obj As New VouchersClass_Properties
                        obj.TransID = Convert.ToInt32(row("transID", DataRowVersion.Original))
                        obj.JVRecordType = RecordType.Delete
                        lst.Add(obj)
                    End If
                End If

            Next
            If lst.Count = 0 Then
                MessageLabel.Text = "Invalid Data."
            Else
                ' On success, RefreshControls puts the form back into Save mode with a fresh
                ' number.
                Dim MyTRansNo As Integer = VouchersClass.Modify_JV(lst)
                If MyTRansNo > 0 Then
                    RefreshControls()
                    MessageLabel.Text = "JV Information Modified"
                Else
                    MessageLabel.Text = "Invalid JV Information"
                End If
            End If
        End If

    End Sub
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        ' The next number for TransType is only displayed here; neither save path reads
        ' JVNoTextBox.
        JVNoTextBox.Text = VouchersClass.Max_TransNo(TransType).ToString
        MessageLabel.Text = ""
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        SearchButton.Text = "Search"

        ' Save is hidden unless P_AccountsEntry is "Yes"; FillSingleRecord can show it again as
        ' Modify when P_AccountsEdit is "Yes".
        If Not P_AccountsEntry = "Yes" Then
            SaveButton.Visible = False
        End If


    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        ' "Clear" only resets the form; "Delete", set by FillSingleRecord, removes the voucher
        ' identified by PK_JVNo.
        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            Dim DeleteStatus As Integer = VouchersClass.Delete_JV(PK_JVNo)
            If DeleteStatus > 0 Then
                MessageLabel.Text = "JV Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub
    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        If SearchButton.Text = "Search" Then
            Dim SForm As New JV_SearchForm
            ' The dialog is modal, and Pk_JVNo is read after it closes, however the user closed
            ' it; FillSingleRecord changes nothing when no lines come back.
            SForm.ShowDialog()
            PK_JVNo = SForm.Pk_JVNo
            SForm.Dispose()
            FillSingleRecord()
        ElseIf SearchButton.Text = "Clear" Then
            RefreshControls()
        End If
    End Sub
    Private Sub FillSingleRecord()

        Dim vchrs As List(Of VouchersClass_Properties) = VouchersClass.GetJVByNo(PK_JVNo)

        If vchrs.Count > 0 Then


            ' The header fields (number, date, narration) come from the first line, since every
            ' line of a voucher shares them.
            JVNoTextBox.Text = vchrs(0).TransNo.ToString
            TransDateTimePicker.Value = vchrs(0).tDate
            NarrationTextBox.Text = vchrs(0).Narration
            ' The table is rebuilt with transID and TransNo columns. The TransNo default gives any
            ' row typed later the loaded voucher's number, which the Modify path reads.
            myAccounts = New DataTable
            myAccounts.Columns.Add("HeadAccount", GetType(Integer))
            myAccounts.Columns.Add("SubHeadAccount")
            myAccounts.Columns.Add("Details")
            myAccounts.Columns.Add("Debit", GetType(Double))
            myAccounts.Columns.Add("Credit", GetType(Double))
            myAccounts.Columns.Add("SubHeadId", GetType(Integer))
            myAccounts.Columns.Add("transID", GetType(Integer))
            myAccounts.Columns.Add("TransNo", GetType(Integer))
            myAccounts.Columns("TransNo").DefaultValue = vchrs(0).TransNo

            For Each vchr As VouchersClass_Properties In vchrs
                Dim sh As String = ""
                Dim SubheadId As Integer = 0
                ' The sub-head is looked up from whichever of Debit or Credit is non-zero; the
                ' results land in sh and SubheadId.
                If vchr.Credit = 0 Then
                    VouchersClass.GetJVSubHead(Convert.ToInt32(vchr.Debit), sh, SubheadId)
                ElseIf vchr.Debit = 0 Then
                    VouchersClass.GetJVSubHead(Convert.ToInt32(vchr.Credit), sh, SubheadId)
                End If
                Dim myRow As DataRow = myAccounts.NewRow()
                ' The looked-up SubheadId goes to column 0, and the id held in Debit or Credit
                ' goes to column 5 next to the matching amount.
                myRow(0) = SubheadId
                myRow(1) = sh
                If vchr.Debit = 0 Then
                    myRow(4) = vchr.Amount
                    myRow(5) = vchr.Credit
                End If
                If vchr.Credit = 0 Then
                    myRow(3) = vchr.Amount
                    myRow(5) = vchr.Debit
                End If
                myRow(6) = vchr.TransID
                myRow(7) = vchr.TransNo
                myAccounts.Rows.Add(myRow)
                ' Accepting the row marks it Unchanged, and assigning TransNo again straight after
                ' marks it Modified, so Modify resends every loaded line with the voucher's date and
                ' narration.
                myRow.AcceptChanges()
                myRow(7) = vchr.TransNo
            Next
            ' Compute skips DBNull, so each total sums only the side each line actually carries.
            TotalCreditTextBox.Text = myAccounts.Compute("sum(Credit)", "").ToString
            TotalDebitTextBox.Text = myAccounts.Compute("sum(Debit)", "").ToString


            AccountsDataGridView.AutoGenerateColumns = False
            AccountsDataGridView.AllowUserToAddRows = False
            AccountsDataGridView.DataSource = myAccounts
            ' Edit and delete permissions decide whether the Modify and Delete captions appear;
            ' SearchButton becomes "Clear" either way.
            If P_AccountsEdit = "Yes" Then
                SaveButton.Text = "Modify"
                SaveButton.Visible = True

            End If
            If P_AccountsDelete = "Yes" Then
                ClearButton.Text = "Delete"
            End If
            SearchButton.Text = "Clear"
        End If
    End Sub

    ''' <summary>
    ''' Shows the hint while the sub-head column is active; CellLeave hides it again.
    ''' </summary>
    Private Sub AccountsDataGridView_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles AccountsDataGridView.CellEnter
        If e.ColumnIndex = 1 Then
            InfoLabel.Visible = True
        End If
    End Sub
End Class
