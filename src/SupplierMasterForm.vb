' A Windows Forms screen for entering, editing and deleting supplier records, together with the
' list of item codes each supplier is linked to. The button captions act as the form's mode:
' "Save", "Clear" and "Search" mean new entry, and "Modify", "Delete" and "Clear" mean a supplier
' was picked in the search dialog and loaded by FillSingleRecord. The item grid is bound to the
' myItems DataTable. In modify mode, each row's RowState decides whether it is sent as an add, a
' change or a delete. PK_No and PK_SHNo hold the loaded supplier's keys for the modify and delete
' paths.
Imports SMS_ClassLibrary
Public Class SupplierMasterForm
    ''' <summary>
    ''' Key of the supplier loaded through the search dialog; the Modify and Delete paths read it.
    ''' </summary>
    Dim PK_No As Int32
    ''' <summary>
    ''' Set from the loaded record's SHNo in FillSingleRecord and passed back unchanged on Modify
    ''' and Delete.
    ''' </summary>
    Dim PK_SHNo As Int32
    ''' <summary>
    ''' Grid backing table; the save loops read its itemCode column by position (index 1), so the
    ''' column order must stay Id, itemCode.
    ''' </summary>
    Dim myItems As DataTable
    Private Sub SupplierMasterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim itemList As List(Of item_masterClass_Properties) = item_masterClass.GetItemsList

        ' The item list shows item names while storing itemCode, so the grid's item cell holds the
        ' numeric code.
        itemName.DataSource = itemList
        itemName.DisplayMember = "itemName"
        itemName.ValueMember = "itemCode"
        myItems = New DataTable

        myItems.Columns.Add("Id", GetType(Int32))
        myItems.Columns.Add("itemCode", GetType(Int32))

        ' Without this, binding would add generated columns beside the designer-defined ones.
        ItemsDataGridView.AutoGenerateColumns = False
        ItemsDataGridView.DataSource = myItems

        Dim headList As List(Of heads_Properties) = HeadsClass.GetHeadsList_supplier()

        HeadComboBox.DataSource = headList
        HeadComboBox.DisplayMember = "hName"
        HeadComboBox.ValueMember = "hId"

    End Sub


    Private Function NullCheck() As String
        ' Returns the first failing rule's message, or String.Empty when every check passes, so
        ' the order of the branches decides which message the user sees.
        NullCheck = String.Empty

        If SupplierNameTextBox.Text = String.Empty Then
            NullCheck = "Supplier Name is required."
        ElseIf SupplierLedgerTextBox.Text = String.Empty Then
            NullCheck = "Supplier Ledger is required."
        ElseIf HeadComboBox.SelectedIndex < 0 Then
            NullCheck = "Head is required."
        ElseIf OPBalTextBox.Text = String.Empty Then
            NullCheck = "Opening Balance is required."
        ElseIf Not Double.TryParse(OPBalTextBox.Text, New Double) Then
            NullCheck = "Opening Balance must be a number."
        ElseIf AddressTextBox.Text = String.Empty Then
            NullCheck = "Address is required."
        ElseIf MobileTextBox.Text = String.Empty Then
            NullCheck = "Mobile is required."
        ElseIf ItemsDataGridView.RowCount - If(ItemsDataGridView.AllowUserToAddRows, 1, 0) <= 0 Then
            NullCheck = "Items required."
        End If
    End Function

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Response As String
        Response = NullCheck()

        ' On any validation message nothing is written and the form stays as it is.
        If Response <> String.Empty Then
            MessageLabel.Text = Response
            Exit Sub
        Else
            '-----Saving New Record-----
            If SaveButton.Text = "Save" Then
                Dim sp As Supplier_MasterClass_Properties = New Supplier_MasterClass_Properties()

                sp.Supplier_Name = SupplierNameTextBox.Text
                sp.Supplier_Ledger = SupplierLedgerTextBox.Text
                sp.Address = AddressTextBox.Text
                sp.Phone = PhoneTextBox.Text
                sp.Mobile = MobileTextBox.Text
                sp.Email = EmailTextBox.Text
                sp.SHName = SupplierLedgerTextBox.Text
                sp.hId = Convert.ToInt32(HeadComboBox.SelectedValue)
                sp.OHNo = Convert.ToInt32(OverHeadComboBox.SelectedValue)
                sp.OPBal = Convert.ToDouble(OPBalTextBox.Text)
                sp.OPBalType = OPBalTypeComboBox.Text

                Dim Items As List(Of Supplier_ItemClass_Properties) = New List(Of Supplier_ItemClass_Properties)
                Dim item As Supplier_ItemClass_Properties

                ' Walks the grid rows directly; rows whose item cell is DBNull or 0 produce no
                ' item, so blank rows are dropped.
                For Each row As DataGridViewRow In ItemsDataGridView.Rows
                    If Not IsDBNull(row.Cells(1).Value) Then
                        If row.Cells(1).Value <> 0 Then
                            item = New Supplier_ItemClass_Properties
                            item.Item_Code = Convert.ToInt32(row.Cells(1).Value)
                            Items.Add(item)
                        End If
                    End If
                Next

                ' A result above 0 counts as success; anything else is reported as a duplicate
                ' supplier.
                Dim result As Int32 = Supplier_MasterClass.Insert(sp, Items)

                If result > 0 Then
                    MessageLabel.Text = "Supplier Information Saved"
                    ControlsClass.ClearControls(Me)
                Else
                    MessageLabel.Text = "Supplier Information already exists"
                End If
            ElseIf SaveButton.Text = "Modify" Then
                '-----Modifying Existing  Record-----
                Dim sp As Supplier_MasterClass_Properties = New Supplier_MasterClass_Properties()

                sp.Supplier_Id = PK_No
                sp.Supplier_Name = SupplierNameTextBox.Text
                sp.Supplier_Ledger = SupplierLedgerTextBox.Text
                sp.Address = AddressTextBox.Text
                sp.Phone = PhoneTextBox.Text
                sp.Mobile = MobileTextBox.Text
                sp.Email = EmailTextBox.Text
                sp.SHNo = PK_SHNo
                sp.SHName = SupplierLedgerTextBox.Text
                sp.hId = Convert.ToInt32(HeadComboBox.SelectedValue)
                sp.OHNo = Convert.ToInt32(OverHeadComboBox.SelectedValue)
                sp.OPBal = Convert.ToDouble(OPBalTextBox.Text)
                sp.OPBalType = OPBalTypeComboBox.Text


                Dim Items As List(Of Supplier_ItemClass_Properties) = New List(Of Supplier_ItemClass_Properties)
                Dim item As Supplier_ItemClass_Properties

                ' Reads the DataTable's row states rather than the grid. Rows loaded by
                ' FillSingleRecord were accepted as Unchanged, so only the user's edits since
                ' loading are sent. Unchanged rows fall through every branch.
                For Each row As DataRow In myItems.Rows
                    If row.RowState = DataRowState.Added Then
                        If Not IsDBNull(row(1)) Then
                            If row(1) <> 0 Then
                                item = New Supplier_ItemClass_Properties
                                item.Supplier_Id = PK_No
                                item.Item_Code = Convert.ToInt32(row(1))
                                item.RecordType = RecordType.Add
                                Items.Add(item)
                            End If
                        End If
                    ElseIf row.RowState = DataRowState.Modified Then
                        If Not IsDBNull(row(1)) Then
                            If row(1) <> 0 Then
                                item = New Supplier_ItemClass_Properties
                                item.Supplier_Id = PK_No
                                ' Modified rows carry their existing Id so the matching stored row
                                ' can be targeted.
                                item.ID = Convert.ToInt32(row(0))
                                item.Item_Code = Convert.ToInt32(row(1))
                                item.RecordType = RecordType.Modify
                                Items.Add(item)
                            End If
                        End If
                    ElseIf row.RowState = DataRowState.Deleted Then
                        ' A deleted row's current values can't be read, so its Id comes from the
                        ' Original version. A row added and then deleted before saving is removed
                        ' from the table and never reaches this branch.
                        If Not row("ID", DataRowVersion.Original) Is Nothing Then
                            item = New Supplier_ItemClass_Properties
                            item.Supplier_Id = PK_No
                            item.ID = Convert.ToInt32(row("ID", DataRowVersion.Original))
                            item.RecordType = RecordType.Delete
                            Items.Add(item)
                        End If
                    End If
                Next

                ' On success, RefreshControls puts the form back into new-entry mode.
                Dim result As Int32 = Supplier_MasterClass.Modify(sp, Items)

                If result > 0 Then
                    RefreshControls()
                    MessageLabel.Text = "Supplier Information Modified"
                Else
                    MessageLabel.Text = "Invalid Supplier Information"

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clears every control and restores the new-entry captions, which the click handlers test to
    ''' choose their action.
    ''' </summary>
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        MessageLabel.Text = ""
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"

    End Sub


    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            ' Deletion needs both keys kept from FillSingleRecord.
            Dim result As Int32 = Supplier_MasterClass.Delete(PK_No, PK_SHNo)
            If result > 0 Then
                MessageLabel.Text = "Supplier Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub

    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If fsButton1.Text = "Search" Then
            Dim Form As SupplierMasterSearchForm = New SupplierMasterSearchForm

            ' ShowDialog blocks until the dialog closes; its Pk_No is copied before Dispose.
            Form.ShowDialog()

            PK_No = Form.Pk_No
            Form.Dispose()

            ' For an Int32, Nothing means 0, so a Pk_No of 0 from the dialog skips loading.
            If PK_No <> Nothing Then
                'Display the information of the Selected Supplier
                FillSingleRecord()
            End If
        ElseIf fsButton1.Text = "Clear" Then
            RefreshControls()
        End If

    End Sub

    Private Sub FillSingleRecord()
        Dim Items As List(Of Supplier_ItemClass_Properties)
        ' Items is passed without a value; the loop below relies on GetSupplierById supplying the
        ' list through that argument.
        Dim DT As Supplier_MasterClass_Properties = Supplier_MasterClass.GetSupplierById(PK_No, Items)

        If Not DT Is Nothing Then
            ' Setting the name first triggers the TextChanged copy into the ledger box; the next
            ' line then overwrites it with the stored ledger.
            SupplierNameTextBox.Text = DT.Supplier_Name
            SupplierLedgerTextBox.Text = DT.Supplier_Ledger
            AddressTextBox.Text = DT.Address
            PhoneTextBox.Text = DT.Phone
            MobileTextBox.Text = DT.Mobile
            EmailTextBox.Text = DT.Email
            OPBalTextBox.Text = DT.OPBal
            OPBalTypeComboBox.Text = DT.OPBalType
            OverHeadComboBox.SelectedValue = DT.OHNo
            ' A SelectedValue set in code does not raise SelectionChangeCommitted, so the handler
            ' is invoked directly, before the head is selected.
            OverHeadComboBox_SelectionChangeCommitted(Nothing, Nothing)
            HeadComboBox.SelectedValue = DT.hId

            PK_SHNo = DT.SHNo

            ' A fresh table is used so that row states left over from an earlier load or edit
            ' can't leak into the next Modify.
            myItems = New DataTable
            myItems.Columns.Add("Id", GetType(Int32))
            myItems.Columns.Add("itemCode", GetType(Int32))

            Dim row As DataRow
            For Each obj As Supplier_ItemClass_Properties In Items
                row = myItems.NewRow
                row("Id") = obj.ID
                row("itemCode") = obj.Item_Code
                myItems.Rows.Add(row)
                row("Id") = obj.ID
                ' Marks each loaded row Unchanged. For example, after loading three items and
                ' deleting one, Modify sends a single Delete entry.
                myItems.AcceptChanges()
            Next

            ItemsDataGridView.AutoGenerateColumns = False
            ItemsDataGridView.DataSource = myItems

            ' Switches the captions to edit mode, which redirects the Save, Clear and search
            ' buttons.
            SaveButton.Text = "Modify"
            ClearButton.Text = "Delete"
            fsButton1.Text = "Clear"
        End If
    End Sub

    Private Sub OverHeadComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverHeadComboBox.SelectionChangeCommitted

    End Sub

    Private Sub SupplierNameTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierNameTextBox.TextChanged
        ' The ledger mirrors the name on every change, so typing in the name box overwrites
        ' anything edited in the ledger box.
        SupplierLedgerTextBox.Text = SupplierNameTextBox.Text
    End Sub
End Class
