' Records a supplier purchase invoice with its item lines, either as a new purchase or by loading
' an existing one to modify or delete it. Load binds the supplier, purchase-head and item lists,
' then RefreshControls puts the form in "Save" mode with an empty item table. The search button
' opens PurchaseSearchForm, and FillSingleRecord fills the form from the chosen record and
' relabels the buttons. SaveButton, ClearButton and fsButton1 branch on their current captions.
' They share PK_No, PK_AccTransNo and the myItems table, and the bill total is recomputed whenever
' an item line, tax or discount changes.
Imports SMS_ClassLibrary

Public Class PurchaseForm

    Private Sub PurchaseForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshControls()
        ' The purchase list holds the subheads of head 26; its SHNo becomes Credit on save, and
        ' FillSingleRecord selects it back by Credit.
        Dim dtSubheads As List(Of SubHeads_Properties) = SubHeadsClass.GetSubHeadsListByHead(26)
        PurchaseComboBox.DataSource = dtSubheads
        PurchaseComboBox.DisplayMember = "SHName"
        PurchaseComboBox.ValueMember = "SHNo"
        Dim dsSuppliers As DataSet = Supplier_MasterClass.GetSuppliers
        SupplierComboBox.DataSource = dsSuppliers.Tables(0)
        SupplierComboBox.DisplayMember = "supplier_name"
        SupplierComboBox.ValueMember = "supplier_id"
        Dim dtItems As List(Of item_masterClass_Properties) = item_masterClass.GetItemsList
        itemCode.DataSource = dtItems
        itemCode.DisplayMember = "itemName"
        itemCode.ValueMember = "itemCode"
    End Sub

    ' Instance Attributes******************************************************
    Dim PK_No As Integer
    ''' <summary>
    ''' Account transaction number of the loaded record, set only in FillSingleRecord and passed
    ''' back to Modify and Delete.
    ''' </summary>
    Dim PK_AccTransNo As Integer
    ''' <summary>
    ''' Backing table of the item grid, replaced on every refresh or load; in Modify mode its row
    ''' states decide which detail lines are sent.
    ''' </summary>
    Dim myItems As DataTable

    ''' <summary>
    ''' Returns the message for the first missing field in the order checked, or an empty string
    ''' when all are present.
    ''' </summary>
    Private Function NullCheck() As String
        Dim message As String = String.Empty
        If (PurchaseIdTextBox.Text = String.Empty) Then
            message = "Purchase Id is required."
        ElseIf (InvNoTextBox.Text = String.Empty) Then
            message = "Inv No is required."
        ElseIf (SupplierComboBox.SelectedIndex < 0) Then
            message = "Supplier is required."
        ElseIf (PurchaseComboBox.SelectedIndex < 0) Then
            message = "Purchase is required."

        ElseIf (ItemsDataGridView.RowCount = 0) Then
            message = "Purchase Items required."
        End If

        Return message
    End Function

    ''' <summary>
    ''' The button's caption selects the action: "Save" inserts a new purchase and "Modify" updates
    ''' the record loaded by FillSingleRecord.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim message As String = NullCheck()
        If (message <> String.Empty) Then
            MessageLabel.Text = message
        ElseIf (SaveButton.Text = "Save") Then
            Dim myPurchase As New Purchase_MasterClass_Properties
            myPurchase.Supplier_Id = SupplierComboBox.SelectedValue
            myPurchase.Inv_Date = InvDateTimePicker.Value
            myPurchase.Inv_No = InvNoTextBox.Text
            ' An empty tax box counts as 0, but non-numeric text makes Double.Parse throw a
            ' FormatException, whereas CalculateBillAmount treats such text as 0.
            myPurchase.Tax = If(TaxTextBox.Text = String.Empty, 0.0, Double.Parse(TaxTextBox.Text))
            myPurchase.Discount = If(DiscountTextBox.Text = String.Empty, 0.0, Double.Parse(DiscountTextBox.Text))
            myPurchase.Amount = BillAmountTextBox.Text
            ' The debit side is the supplier's own subhead, looked up by supplier id, and the
            ' credit side is the chosen purchase subhead.
            myPurchase.Debit = SubHeadsClass.GetSubHeadIdBySupplier(System.Convert.ToInt32(SupplierComboBox.SelectedValue))
            myPurchase.Credit = System.Convert.ToInt32(PurchaseComboBox.SelectedValue)
            Dim myList As New Generic.List(Of Purchase_DetailsClass_Properties)
            ' Reads the grid rows rather than myItems and skips any row whose item code cell
            ' (index 1) is DBNull or equals 0.
            For Each row As DataGridViewRow In ItemsDataGridView.Rows
                If Not IsDBNull(row.Cells(1).Value) Then
                    If (row.Cells(1).Value <> 0) Then
                        Dim myItem As New Purchase_DetailsClass_Properties
                        If Not IsDBNull(row.Cells(1).Value) Then myItem.Item_Code = System.Convert.ToInt32(row.Cells(1).Value)
                        If Not IsDBNull(row.Cells(2).Value) Then myItem.Qty = System.Convert.ToDouble(row.Cells(2).Value)
                        If Not IsDBNull(row.Cells(3).Value) Then myItem.Rate = System.Convert.ToDouble(row.Cells(3).Value)
                        myList.Add(myItem)
                    End If
                End If

            Next
            ' A positive return is the new key; any other value is reported as a duplicate
            ' purchase.
            Dim NewPK_No As Integer = Purchase_MasterClass.Insert(myPurchase, myList)
            If NewPK_No > 0 Then
                MessageLabel.Text = "Purchase Information Saved"
                RefreshControls()
            Else
                MessageLabel.Text = "Purchase Information already exists"
            End If
        ElseIf (SaveButton.Text = "Modify") Then
            Dim myPurchase As New Purchase_MasterClass_Properties
            myPurchase.Purchase_Id = PK_No
            myPurchase.Supplier_Id = SupplierComboBox.SelectedValue
            myPurchase.Inv_Date = InvDateTimePicker.Value
            myPurchase.Inv_No = InvNoTextBox.Text
            myPurchase.Tax = If(TaxTextBox.Text = String.Empty, 0.0, Double.Parse(TaxTextBox.Text))
            myPurchase.Discount = If(DiscountTextBox.Text = String.Empty, 0.0, Double.Parse(DiscountTextBox.Text))
            myPurchase.acc_transNo = PK_AccTransNo
            myPurchase.Amount = BillAmountTextBox.Text
            myPurchase.Debit = SubHeadsClass.GetSubHeadIdBySupplier(System.Convert.ToInt32(SupplierComboBox.SelectedValue))
            myPurchase.Credit = System.Convert.ToInt32(PurchaseComboBox.SelectedValue)
            Dim myList As New Generic.List(Of Purchase_DetailsClass_Properties)
            ' Walks myItems by row state. Because FillSingleRecord accepts the loaded rows, only
            ' lines added, edited or deleted since loading are sent, each tagged with its
            ' RecordType.
            For Each row As DataRow In myItems.Rows
                If (row.RowState = DataRowState.Added) Then
                    If Not IsDBNull(row(1)) Then
                        If (row(1) <> 0) Then
                            Dim myItem As New Purchase_DetailsClass_Properties
                            ' New lines carry the existing purchase id so they attach to the
                            ' loaded master record.
                            myItem.Purchase_Id = PK_No
                            If Not IsDBNull(row(1)) Then myItem.Item_Code = System.Convert.ToInt32(row(1))
                            If Not IsDBNull(row(2)) Then myItem.Qty = System.Convert.ToDouble(row(2))
                            If Not IsDBNull(row(3)) Then myItem.Rate = System.Convert.ToDouble(row(3))
                            myItem.RecordType = RecordType.Add
                            myList.Add(myItem)
                        End If
                    End If

                ElseIf (row.RowState = DataRowState.Modified) Then
                    If Not IsDBNull(row(1)) Then
                        If (row(1) <> 0) Then
                            Dim myItem As New Purchase_DetailsClass_Properties
                            myItem.Purchase_Id = PK_No
                            ' Column 0 holds the stored detail's trans_id, which identifies the
                            ' line to update.
                            myItem.Trans_Id = System.Convert.ToInt32(row(0))
                            If Not IsDBNull(row(1)) Then myItem.Item_Code = System.Convert.ToInt32(row(1))
                            If Not IsDBNull(row(2)) Then myItem.Qty = System.Convert.ToDouble(row(2))
                            If Not IsDBNull(row(3)) Then myItem.Rate = System.Convert.ToDouble(row(3))
                            myItem.RecordType = RecordType.Modify
                            myList.Add(myItem)
                        End If
                    End If
                ElseIf (row.RowState = DataRowState.Deleted) Then
                    ' A deleted row's current values cannot be read, so trans_id is taken from the
                    ' Original version.
                    If row("trans_Id", DataRowVersion.Original) IsNot Nothing Then
                        Dim myItem As New Purchase_DetailsClass_Properties
                        myItem.Purchase_Id = PK_No
                        myItem.Trans_Id = System.Convert.ToInt32(row("trans_Id", DataRowVersion.Original))
                        myItem.RecordType = RecordType.Delete
                        myList.Add(myItem)
                    End If
                End If
            Next
            Dim result As Integer = Purchase_MasterClass.Modify(myPurchase, myList)
            If (result > 0) Then
                MessageLabel.Text = "Purchase Information Modified"
                RefreshControls()
            Else
                MessageLabel.Text = "Invalid Purchase Information"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to new-entry mode. It is called on load, after every successful save, modify
    ''' or delete, and from both Clear buttons.
    ''' </summary>
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        ' The id box must be filled here, because NullCheck rejects an empty purchase id.
        PurchaseIdTextBox.Text = Purchase_MasterClass.Max_PurchaseId
        MessageLabel.Text = ""
        myItems = New DataTable
        ' Column order matters: Save, Modify and CellEndEdit read by index, with 0 trans_id, 1
        ' itemCode, 2 qty, 3 rate and 4 amount.
        myItems.Columns.Add("trans_id", GetType(System.Int32))
        myItems.Columns.Add("itemCode", GetType(System.Int32))
        myItems.Columns.Add("qty", GetType(System.Double))
        myItems.Columns.Add("rate", GetType(System.Double))
        myItems.Columns.Add("amount", GetType(System.Double))
        ' Keeps the grid's own defined columns instead of generating one per table column.
        ItemsDataGridView.AutoGenerateColumns = False
        ItemsDataGridView.DataSource = myItems

        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"
        ' Without P_StoresEntry set to "Yes" the form can only search. FillSingleRecord shows the
        ' button again only for Modify.
        If (P_StoresEntry <> "Yes") Then
            SaveButton.Visible = False
        End If

    End Sub

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If (ClearButton.Text = "Clear") Then
            RefreshControls()
        ElseIf (ClearButton.Text = "Delete") Then
            ' PK_No and PK_AccTransNo come from the last FillSingleRecord. The "Delete" caption
            ' only appears after a record is loaded.
            Dim result As Integer = Purchase_MasterClass.Delete(PK_No, PK_AccTransNo)
            If (result > 0) Then
                MessageLabel.Text = "Purchase Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub

    Private Sub fsButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If (fsButton1.Text = "Search") Then
            Dim myForm As New PurchaseSearchForm
            myForm.ShowDialog()
            ' PK_No is read after the dialog closes; 0 means nothing was chosen and the form is
            ' left as it is.
            PK_No = myForm.Pk_No
            If (PK_No <> 0) Then
                FillSingleRecord()
            End If
        ElseIf (fsButton1.Text = "Clear") Then
            RefreshControls()
        End If
    End Sub

    Private Sub FillSingleRecord()
        Dim recordList As Global.System.Collections.Generic.List(Of Purchase_DetailsClass_Properties)
        ' The loop below reads recordList after this call, so the call must supply the detail
        ' lines along with the master record.
        Dim myPurchase As Purchase_MasterClass_Properties = Purchase_MasterClass.GetPurchaseById(PK_No, recordList)
        If Not myPurchase Is Nothing Then
            PurchaseIdTextBox.Text = PK_No
            SupplierComboBox.SelectedValue = myPurchase.Supplier_Id
            InvNoTextBox.Text = myPurchase.Inv_No
            InvDateTimePicker.Value = myPurchase.Inv_Date
            TaxTextBox.Text = myPurchase.Tax
            DiscountTextBox.Text = myPurchase.Discount
            PK_AccTransNo = myPurchase.acc_transNo
            PurchaseComboBox.SelectedValue = myPurchase.Credit
            myItems = New DataTable
            myItems.Columns.Add("trans_id", GetType(System.Int32))
            myItems.Columns.Add("itemCode", GetType(System.Int32))
            myItems.Columns.Add("qty", GetType(System.Double))
            myItems.Columns.Add("rate", GetType(System.Double))
            myItems.Columns.Add("amount", GetType(System.Double))
            Dim myRow As DataRow
            For Each detailRecord As Purchase_DetailsClass_Properties In recordList
                myRow = myItems.NewRow
                myRow("trans_id") = detailRecord.Trans_Id
                myRow("itemCode") = detailRecord.Item_Code
                myRow("qty") = detailRecord.Qty
                myRow("rate") = detailRecord.Rate
                ' The stored amount is derived, for example qty 3 at rate 20 gives 60.
                myRow("amount") = detailRecord.Qty * detailRecord.Rate
                myItems.Rows.Add(myRow)
                myRow("trans_id") = detailRecord.Trans_Id
                ' Accepting changes marks each loaded row Unchanged. Without this every loaded
                ' line would be Added, and Modify would send them all again as new details.
                myItems.AcceptChanges()
            Next
            ItemsDataGridView.AutoGenerateColumns = False
            ItemsDataGridView.DataSource = myItems
            CalculateBillAmount()
            ' Editing and deleting are offered only when P_StoresEdit or P_StoresDelete is "Yes".
            If (P_StoresEdit = "Yes") Then
                SaveButton.Text = "Modify"
                SaveButton.Visible = True
            End If
            If (P_StoresDelete = "Yes") Then ClearButton.Text = "Delete"
            ' The search button now resets the form instead of opening another search.
            fsButton1.Text = "Clear"
        End If


    End Sub

    Private Sub ItemsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ItemsDataGridView.CellEndEdit
        ' Only edits to qty (2) or rate (3) recompute the line amount. Both must be non-null, and
        ' Val turns text into numbers, for example 4 × 2.5 gives 10.
        If (e.ColumnIndex = 2) Or (e.ColumnIndex = 3) Then
            If IsDBNull(ItemsDataGridView.CurrentRow.Cells(2).Value) Or IsDBNull(ItemsDataGridView.CurrentRow.Cells(3).Value) Then

            Else
                ItemsDataGridView.CurrentRow.Cells(4).Value = Val(ItemsDataGridView.CurrentRow.Cells(2).Value) * Val(ItemsDataGridView.CurrentRow.Cells(3).Value)
                CalculateBillAmount()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sums the grid's "amount" column, adds tax and subtracts discount. Unparsable tax or discount
    ''' text counts as 0.
    ''' </summary>
    Private Sub CalculateBillAmount()
        Dim BillAmount As Double = 0
        Dim DiscountAmount As Double
        Dim TaxAmount As Double = 0
        DiscountAmount = 0
        Refresh()
        For Each row As DataGridViewRow In ItemsDataGridView.Rows
            ' Rows whose amount is DBNull, such as lines without qty or rate yet, add nothing.
            If Not IsDBNull(row.Cells("amount").Value) Then BillAmount += Convert.ToDouble(row.Cells("amount").Value)
        Next
        If TaxTextBox.Text <> String.Empty Then Double.TryParse(TaxTextBox.Text, TaxAmount)
        If (DiscountTextBox.Text <> String.Empty) Then Double.TryParse(DiscountTextBox.Text, DiscountAmount)
        ' For example, amounts 100 and 50 with tax 18 and discount 10 give 158.
        BillAmountTextBox.Text = (BillAmount + TaxAmount - DiscountAmount)

    End Sub

    ''' <summary>
    ''' Tax and discount changes recompute the total on every keystroke.
    ''' </summary>
    Private Sub TaxTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TaxTextBox.TextChanged
        CalculateBillAmount()
    End Sub

    Private Sub DiscountTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiscountTextBox.TextChanged
        CalculateBillAmount()

    End Sub
End Class
