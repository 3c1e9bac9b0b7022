''' <summary>
''' Windows form that records store usage as a bill. Each bill has a header (admission number, date,
''' remarks, tax, discount, bill amount, debit ledger and credit cash account) and item lines edited
''' in a grid bound to the myItems DataTable. The button captions act as mode flags: RefreshControls
''' sets them to Save/Clear/Search for a new entry, and FillSingleRecord switches them to
''' Modify/Delete/Clear once a record is picked through the search dialog. PK_No and PK_AccTransNo
''' carry the loaded record's keys from FillSingleRecord to the Modify and Delete calls. The bill
''' amount is recalculated whenever quantity, rate, tax or discount change.
''' </summary>
Public Class StoresForm

    ''' <summary>
    ''' Key of the record chosen in the search dialog; 0 means no record has been picked.
    ''' </summary>
    Private PK_No As Integer
    ''' <summary>
    ''' Account transaction number of the loaded record, passed back unchanged on Modify and Delete.
    ''' </summary>
    Private PK_AccTransNo As Integer
    ''' <summary>
    ''' Grid data source. The Modify branch of SaveButton_Click reads its rows by position 0–3, so
    ''' the column order set in RefreshControls and FillSingleRecord must stay trans_id, itemCode,
    ''' qty, rate, amount.
    ''' </summary>
    Private myItems As DataTable

    ''' <summary>
    ''' RefreshControls runs first so the grid is bound to an empty table and the next store id is
    ''' shown before the lookup lists are filled.
    ''' </summary>
    Private Sub StoresForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshControls()
        Dim SubHeadsList As List(Of SubHeads_Properties)
        ' Both account combos display SHName and store SHNo, so SelectedValue is the subhead
        ' number later converted to Debit and Credit.
        Dim PurchaseAccount As List(Of SubHeads_Properties) = SubHeadsClass.GetSubHeadsListByHead(30)
        LedgerAccountComboBox.DataSource = PurchaseAccount
        LedgerAccountComboBox.DisplayMember = "SHName"
        LedgerAccountComboBox.ValueMember = "SHNo"

        SubHeadsList = SubHeadsClass.GetSubHeadsListByHead(CommonClass.CashAccNo)
        CashAccountComboBox.DataSource = SubHeadsList
        CashAccountComboBox.DisplayMember = "SHName"
        CashAccountComboBox.ValueMember = "SHNo"

        ' Binding the itemCode control to the item list lets item cells display item names while
        ' holding item codes.
        Dim Items As List(Of item_masterClass_Properties) = item_masterClass.GetItemsList()
        itemCode.DataSource = Items
        itemCode.DisplayMember = "itemName"
        itemCode.ValueMember = "itemCode"

    End Sub


    ''' <summary>
    ''' Returns the first failing rule's message, or an empty string when the form may be saved.
    ''' </summary>
    Private Function NullCheck() As String
        Dim sNullCheck As String = String.Empty
        If StoreIdTextBox.Text = String.Empty Then
            sNullCheck = "Store Id is required."
        ElseIf ItemsDataGridView.RowCount = 0 Then
            sNullCheck = "Store Items required."
        End If

        Return sNullCheck
    End Function
    ''' <summary>
    ''' Chooses insert or update from the Save button caption, which FillSingleRecord sets to Modify
    ''' only for a loaded record.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        Dim sNullCheck As String = NullCheck()
        If sNullCheck <> String.Empty Then
            MessageLabel.Text = sNullCheck
            Return
        End If

        'Insert New Bill
        If SaveButton.Text = "Save" Then
            Dim objStoreUsage As New StoreUsageClass_Properties
            Dim objStoresDetails As StoreDetailsClass_Properties
            objStoreUsage.adm_no = AdmNoTextBox.Text
            objStoreUsage.tdate = tDateTimePicker.Value
            objStoreUsage.remarks = RemarksTextBox.Text
            ' Bill amount must hold numeric text here; Double.Parse throws on empty text. Empty
            ' tax or discount counts as 0.
            objStoreUsage.tax = If(TaxTextBox.Text = String.Empty, 0.0, Double.Parse(TaxTextBox.Text))
            objStoreUsage.discount = If(DiscountTextBox.Text = String.Empty, 0.0, Double.Parse(DiscountTextBox.Text))
            objStoreUsage.bill_amt = Double.Parse(BillAmountTextBox.Text)
            objStoreUsage.Amount = BillAmountTextBox.Text
            ' Ledger account is posted as the debit side and cash account as the credit side.
            objStoreUsage.Debit = Convert.ToInt32(LedgerAccountComboBox.SelectedValue)
            objStoreUsage.Credit = Convert.ToInt32(CashAccountComboBox.SelectedValue)

            Dim objStoresList As New List(Of StoreDetailsClass_Properties)
            ' New bills are built from the grid rows themselves. Rows whose item cell is null or 0
            ' are skipped, and a null qty or rate leaves that property at its default.
            For Each drow As DataGridViewRow In ItemsDataGridView.Rows
                If Not IsDBNull(drow.Cells(1).Value) Then
                    If drow.Cells(1).Value <> 0 Then
                        objStoresDetails = New StoreDetailsClass_Properties
                        If Not IsDBNull(drow.Cells(1).Value) Then
                            objStoresDetails.item_code = Convert.ToInt32(drow.Cells(1).Value)
                        End If
                        If Not IsDBNull(drow.Cells(2).Value) Then
                            objStoresDetails.qty = Convert.ToDouble(drow.Cells(2).Value)
                        End If
                        If Not IsDBNull(drow.Cells(3).Value) Then
                            objStoresDetails.rate = Convert.ToDouble(drow.Cells(3).Value)
                        End If
                        objStoresList.Add(objStoresDetails)
                    End If
                End If
            Next
            ' A result above 0 means the insert succeeded; any other value is reported as a
            ' duplicate.
            Dim Ret As Integer = StoreUsageClass.Insert(objStoreUsage, objStoresList)
            If Ret > 0 Then
                MessageLabel.Text = "Store Information Saved"
                RefreshControls()
            Else
                MessageLabel.Text = "Store Information already exists"
            End If

            'Modify Stores Info
        ElseIf SaveButton.Text = "Modify" Then
            Dim objStoreUsage As New StoreUsageClass_Properties
            Dim objStoresDetails As StoreDetailsClass_Properties
            ' The Modify branch reuses the keys captured in FillSingleRecord, so it is only
            ' meaningful after a record was loaded.
            objStoreUsage.trans_id = PK_No
            objStoreUsage.adm_no = AdmNoTextBox.Text
            objStoreUsage.tdate = tDateTimePicker.Value
            objStoreUsage.remarks = RemarksTextBox.Text
            objStoreUsage.tax = If(TaxTextBox.Text = String.Empty, 0.0, Double.Parse(TaxTextBox.Text))
            objStoreUsage.discount = If(DiscountTextBox.Text = String.Empty, 0.0, Double.Parse(DiscountTextBox.Text))
            objStoreUsage.bill_amt = Double.Parse(BillAmountTextBox.Text)
            objStoreUsage.acc_transNo = PK_AccTransNo
            objStoreUsage.Amount = BillAmountTextBox.Text
            objStoreUsage.Debit = Convert.ToInt32(LedgerAccountComboBox.SelectedValue)
            objStoreUsage.Credit = Convert.ToInt32(CashAccountComboBox.SelectedValue)

            Dim objStoresList As New List(Of StoreDetailsClass_Properties)
            ' Walks myItems rather than the grid so each row's RowState can decide the change
            ' type. Rows loaded and accepted in FillSingleRecord stay Unchanged and are not sent.
            For Each drow As DataRow In myItems.Rows
                ' Added rows have no trans_id yet, so only the parent id, item, qty and rate are
                ' sent with RecordType.Add.
                If drow.RowState = DataRowState.Added Then
                    If Not IsDBNull(drow(1)) Then
                        If drow(1) <> 0 Then
                            objStoresDetails = New StoreDetailsClass_Properties
                            objStoresDetails.store_usage_id = PK_No
                            If Not IsDBNull(drow(1)) Then
                                objStoresDetails.item_code = Convert.ToInt32(drow(1))
                            End If
                            If Not IsDBNull(drow(2)) Then
                                objStoresDetails.qty = Convert.ToDouble(drow(2))
                            End If
                            If Not IsDBNull(drow(3)) Then
                                objStoresDetails.rate = Convert.ToDouble(drow(3))
                            End If
                            objStoresDetails.RecordType = RecordType.Add
                            objStoresList.Add(objStoresDetails)
                        End If
                    End If

                ElseIf drow.RowState = DataRowState.Modified Then
                    If Not IsDBNull(drow(1)) Then

                        If drow(1) <> 0 Then
                            objStoresDetails = New StoreDetailsClass_Properties
                            objStoresDetails.store_usage_id = PK_No
                            objStoresDetails.trans_id = Convert.ToInt32(drow(0))
                            If Not IsDBNull(drow(1)) Then
                                objStoresDetails.item_code = Convert.ToInt32(drow(1))
                            End If
                            If Not IsDBNull(drow(2)) Then
                                objStoresDetails.qty = Convert.ToDouble(drow(2))
                            End If
                            If Not IsDBNull(drow(3)) Then
                                objStoresDetails.rate = Convert.ToDouble(drow(3))
                            End If
                            objStoresDetails.RecordType = RecordType.Modify
                            objStoresList.Add(objStoresDetails)
                        End If
                    End If
                ElseIf drow.RowState = DataRowState.Deleted Then
                    ' A deleted DataRow's values can only be read through the Original version;
                    ' reading the current version throws.
                    If Not drow("trans_Id", DataRowVersion.Original) Is Nothing Then
                        objStoresDetails = New StoreDetailsClass_Properties
                        objStoresDetails.store_usage_id = PK_No
                        objStoresDetails.trans_id = Convert.ToInt32(drow("trans_Id", DataRowVersion.Original))
                        objStoresDetails.RecordType = RecordType.Delete
                        objStoresList.Add(objStoresDetails)
                    End If
                End If
            Next

            ' A result above 0 means the update succeeded; the form is then reset for a fresh
            ' entry.
            Dim Ret As Integer = StoreUsageClass.Modify(objStoreUsage, objStoresList)
            If Ret > 0 Then
                MessageLabel.Text = "Store Information Modified"
                RefreshControls()
            Else
                MessageLabel.Text = "Invalid Store Information"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the form to new-entry mode: clears inputs, shows the next store id, binds a fresh
    ''' empty item table and restores the default captions. Save is hidden when the entry permission
    ''' is not "Yes".
    ''' </summary>
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        StoreIdTextBox.Text = StoreUsageClass.Max_StoreId()
        MessageLabel.Text = ""

        ' A new table discards both the previous rows and their change tracking.
        myItems = New DataTable
        myItems.Columns.Add("trans_id", GetType(Integer))
        myItems.Columns.Add("itemCode", GetType(Integer))
        myItems.Columns.Add("qty", GetType(Double))
        myItems.Columns.Add("rate", GetType(Double))
        myItems.Columns.Add("amount", GetType(Double))

        ItemsDataGridView.AutoGenerateColumns = False
        ItemsDataGridView.DataSource = myItems

        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"

        If P_StoresEntry <> "Yes" Then
            SaveButton.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' The Delete caption appears only after a record is loaded with delete permission. Deletion
    ''' uses both stored keys.
    ''' </summary>
    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click

        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            Dim Ret As Integer = StoreUsageClass.Delete(PK_No, PK_AccTransNo)
            If Ret > 0 Then
                MessageLabel.Text = "Store Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dialog's Pk_No is read after it closes. A value of 0 means nothing was chosen, and the
    ''' form is left as it was.
    ''' </summary>
    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If fsButton1.Text = "Search" Then
            Dim objStoresSearchForm As New StoresSearchForm
            objStoresSearchForm.ShowDialog()
            PK_No = objStoresSearchForm.Pk_No
            If PK_No <> 0 Then
                FillSingleRecord()
            End If
        ElseIf fsButton1.Text = "Clear" Then
            RefreshControls()
        End If
    End Sub
    ''' <summary>
    ''' Loads the header and item lines of record PK_No into the form and switches the buttons to
    ''' edit mode according to the edit and delete permissions.
    ''' </summary>
    Private Sub FillSingleRecord()

        Dim objStoreDetailsL As List(Of StoreDetailsClass_Properties)
        ' objStoreDetailsL is read in the loop below, so it must come back filled from
        ' GetStoreById.
        Dim objStoreUsage As StoreUsageClass_Properties = StoreUsageClass.GetStoreById(PK_No, objStoreDetailsL)

        If Not objStoreUsage Is Nothing Then
            StoreIdTextBox.Text = PK_No
            AdmNoTextBox.Text = objStoreUsage.adm_no
            RemarksTextBox.Text = objStoreUsage.remarks
            tDateTimePicker.Value = objStoreUsage.tdate
            ' Setting tax and discount text fires their TextChanged handlers, which total the grid
            ' still bound to the previous table. The call after rebinding corrects the total.
            TaxTextBox.Text = objStoreUsage.tax
            DiscountTextBox.Text = objStoreUsage.discount
            BillAmountTextBox.Text = objStoreUsage.bill_amt
            PK_AccTransNo = objStoreUsage.acc_transNo
            LedgerAccountComboBox.SelectedValue = objStoreUsage.Debit
            CashAccountComboBox.SelectedValue = objStoreUsage.Credit

            myItems = New DataTable
            myItems.Columns.Add("trans_id", GetType(Integer))
            myItems.Columns.Add("itemCode", GetType(Integer))
            myItems.Columns.Add("qty", GetType(Double))
            myItems.Columns.Add("rate", GetType(Double))
            myItems.Columns.Add("amount", GetType(Double))

            Dim row As DataRow
            For Each item As StoreDetailsClass_Properties In objStoreDetailsL
                row = myItems.NewRow
                row("trans_id") = item.trans_id
                row("itemCode") = item.item_code
                row("qty") = item.qty
                row("rate") = item.rate
                ' Line amount is derived, not stored; for example, qty 4 at rate 12.5 gives 50.
                row("amount") = item.qty * item.rate
                myItems.Rows.Add(row)
                ' Accepting after each add marks loaded rows Unchanged, so Modify sends only rows
                ' the user adds, edits or deletes; without it every loaded row would go back as
                ' Added.
                'for modification
                row("trans_id") = item.trans_id
                myItems.AcceptChanges()
            Next

            ItemsDataGridView.AutoGenerateColumns = False
            ItemsDataGridView.DataSource = myItems
            ' Replaces the stored bill amount shown above with the total recomputed from the
            ' lines, tax and discount.
            CalculateBillAmount()
            If P_StoresEdit = "Yes" Then
                SaveButton.Text = "Modify"
                SaveButton.Visible = True
            End If
            If P_StoresDelete = "Yes" Then
                ClearButton.Text = "Delete"
            End If
            fsButton1.Text = "Clear"
        End If

    End Sub

    ''' <summary>
    ''' Bill amount is the sum of the grid's amount cells plus tax minus discount; for example,
    ''' lines of 50 and 30 with tax 8 and discount 5 give 83. Null amount cells are skipped, and
    ''' text that fails TryParse counts as 0.
    ''' </summary>
    Private Sub CalculateBillAmount()
        Dim amount As Double = 0
        Dim tax As Double
        Dim disc As Double = 0
        tax = 0
        For Each drow As DataGridViewRow In ItemsDataGridView.Rows
            If Not IsDBNull(drow.Cells("amount").Value) Then
                amount = amount + Convert.ToDouble(drow.Cells("amount").Value)
            End If
        Next
        If TaxTextBox.Text <> String.Empty Then
            Double.TryParse(TaxTextBox.Text, tax)
        End If
        If DiscountTextBox.Text <> String.Empty Then
            Double.TryParse(DiscountTextBox.Text, disc)
        End If
        BillAmountTextBox.Text = amount + tax - disc
    End Sub

    ''' <summary>
    ''' Recomputes the line amount after a qty (column 2) or rate (column 3) edit, only when both
    ''' cells hold values.
    ''' </summary>
    Private Sub ItemsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ItemsDataGridView.CellEndEdit

        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
            If IsDBNull(ItemsDataGridView.CurrentRow.Cells(2).Value) Or IsDBNull(ItemsDataGridView.CurrentRow.Cells(3).Value) Then
            Else
                ' Val takes the leading numeric part of each value; for example, qty 3 and rate
                ' 2.5 give 7.5 before the bill total is refreshed.
                ItemsDataGridView.CurrentRow.Cells(4).Value = Val(ItemsDataGridView.CurrentRow.Cells(2).Value) * Val(ItemsDataGridView.CurrentRow.Cells(3).Value)
                CalculateBillAmount()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Recalculates on every keystroke, so a partly typed or invalid tax briefly counts as 0.
    ''' </summary>
    Private Sub TaxTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxTextBox.TextChanged
        CalculateBillAmount()
    End Sub


    ''' <summary>
    ''' Discount is subtracted on every change, using the same parsing as tax.
    ''' </summary>
    Private Sub DiscountTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiscountTextBox.TextChanged
        CalculateBillAmount()
    End Sub
End Class
