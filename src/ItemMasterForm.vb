''' <summary>
''' Form for entering, editing and deleting item master records, where the captions of SaveButton,
''' ClearButton and fsButton1 act as the form's mode. In entry mode, Save inserts a new item. After
''' a search, FillSingleRecord loads the chosen record, stores its key in PK_No and switches the
''' captions to Modify, Delete and Clear, so the same buttons then update or delete that row.
''' RefreshControls clears the inputs and restores the entry-mode captions. Choosing a unit copies
''' the selection into its factor combo and resets the factor value to 1.
''' </summary>
Public Class ItemMasterForm
    ''' <summary>
    ''' Key of the record loaded through the search dialog, used by Modify and Delete.
    ''' RefreshControls does not reset it, so only the button captions decide whether it is used.
    ''' </summary>
    Dim PK_No As Integer
    Private Sub ItemMasterForm_Load(sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each combo gets its own DataSet from a separate GetUnits call, so each is bound to its
        ' own table and selecting in one combo does not move the others.
        Dim ds As DataSet = UnitsClass.GetUnits()
        PurchaseUnitsComboBox.DataSource = ds.Tables(0)
        PurchaseUnitsComboBox.DisplayMember = "UnitName"
        PurchaseUnitsComboBox.ValueMember = "ID"


        Dim ds2 As DataSet = UnitsClass.GetUnits()
        SaleUnitsComboBox.DataSource = ds2.Tables(0)
        SaleUnitsComboBox.DisplayMember = "UnitName"
        SaleUnitsComboBox.ValueMember = "ID"

        Dim ds3 As DataSet = UnitsClass.GetUnits()
        Factor1ComboBox.DataSource = ds3.Tables(0)
        Factor1ComboBox.DisplayMember = "UnitName"
        Factor1ComboBox.ValueMember = "ID"

        Dim ds4 As DataSet = UnitsClass.GetUnits()
        Factor2ComboBox.DataSource = ds4.Tables(0)
        Factor2ComboBox.DisplayMember = "UnitName"
        Factor2ComboBox.ValueMember = "ID"

        Dim l1 As List(Of Item_GroupsClass_Properties) = Item_GroupsClass.GetGroupsList()
        GroupComboBox.DataSource = l1
        GroupComboBox.DisplayMember = "GroupName"
        GroupComboBox.ValueMember = "GroupID"

        ' Binding selects the first row, so every combo is reset to -1 afterwards. NullCheck
        ' treats -1 as "not chosen".
        PurchaseUnitsComboBox.SelectedIndex = -1
        SaleUnitsComboBox.SelectedIndex = -1
        Factor1ComboBox.SelectedIndex = -1
        Factor2ComboBox.SelectedIndex = -1
        GroupComboBox.SelectedIndex = -1

    End Sub
    ''' <summary>
    ''' Returns the message for the first empty or non-numeric field, or an empty string when all are
    ''' valid. The factor combos are not checked because they are disabled and only follow the unit combos.
    ''' </summary>
    Private Function NullCheck() As String
        Dim msg As String = String.Empty
        Dim num As Double
        Dim whole As Integer
        ' Blank checks run before the numeric checks, so the first failing rule decides the
        ' message. For example, Sale Price "abc" with Factor1 empty reports "Factor1 Value is
        ' required."
        If (ItemNameTextBox.Text = String.Empty) Then
            msg = "Item Name is required."
        ElseIf (SalePriceTextBox.Text = String.Empty) Then
            msg = "Sale Price is required."
        ElseIf (OPBalTextBox.Text = String.Empty) Then
            msg = "Opening Balance is required."
        ElseIf (GroupComboBox.SelectedIndex < 0) Then
            msg = "Group is required."
        ElseIf (PurchaseUnitsComboBox.SelectedIndex < 0) Then
            msg = "Purchase Unit is required."
        ElseIf (SaleUnitsComboBox.SelectedIndex < 0) Then
            msg = "Sale Unit is required."
        ElseIf (Factor1TextBox.Text = String.Empty) Then
            msg = "Factor1 Value is required."
        ElseIf (Factor2TextBox.Text = String.Empty) Then
            msg = "Factor2 Value is required."
        ElseIf (Not Double.TryParse(SalePriceTextBox.Text, num)) Then
            msg = "Sale Price must be a number."
        ElseIf (Not Double.TryParse(OPBalTextBox.Text, num)) Then
            msg = "Opening Balance must be a number."
        ElseIf (Not Integer.TryParse(Factor1TextBox.Text, whole)) Then
            msg = "Factor1 Value must be a whole number."
        ElseIf (Not Integer.TryParse(Factor2TextBox.Text, whole)) Then
            msg = "Factor2 Value must be a whole number."
        End If
        Return msg
    End Function

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim msg As String = NullCheck()
        If (msg <> String.Empty) Then
            MessageLabel.Text = msg
        Else
            ' The caption chooses between insert and update. It is "Modify" only after
            ' FillSingleRecord has loaded a record.
            If (SaveButton.Text = "Save") Then
                Dim inc As New item_masterClass_Properties()
                inc.itemName = ItemNameTextBox.Text
                inc.GroupId = GroupComboBox.SelectedValue

                inc.sale_Price = Convert.ToDouble(SalePriceTextBox.Text)
                inc.opBal = Convert.ToDouble(OPBalTextBox.Text)
                inc.purchaseUnit = Convert.ToInt32(PurchaseUnitsComboBox.SelectedValue)
                inc.saleUnit = Convert.ToInt32(SaleUnitsComboBox.SelectedValue)
                inc.purchaseFactor = Convert.ToInt32(Factor1TextBox.Text)
                inc.saleFactor = Convert.ToInt32(Factor2TextBox.Text)
                ' A result above zero means the row was written. Any other result is reported as a
                ' duplicate item.
                Dim result As Integer = item_masterClass.Insert(inc)
                If (result > 0) Then
                    MessageLabel.Text = "Item Information Saved"
                    ' Only the inputs are cleared here. The captions are already in entry mode.
                    ControlsClass.ClearControls(Me)
                Else
                    MessageLabel.Text = "Item Information already exists"
                End If
            ElseIf (SaveButton.Text = "Modify") Then
                Dim inc As New item_masterClass_Properties()
                ' The key comes from the last search, so Modify updates the row that
                ' FillSingleRecord loaded.
                inc.itemCode = PK_No
                inc.itemName = ItemNameTextBox.Text
                inc.GroupId = GroupComboBox.SelectedValue

                inc.sale_Price = Convert.ToDouble(SalePriceTextBox.Text)
                inc.opBal = Convert.ToDouble(OPBalTextBox.Text)
                inc.purchaseUnit = Convert.ToInt32(PurchaseUnitsComboBox.SelectedValue)
                inc.saleUnit = Convert.ToInt32(SaleUnitsComboBox.SelectedValue)
                inc.purchaseFactor = Convert.ToInt32(Factor1TextBox.Text)
                inc.saleFactor = Convert.ToInt32(Factor2TextBox.Text)
                Dim result As Integer = item_masterClass.Modify(inc)
                If (result > 0) Then
                    ' RefreshControls blanks MessageLabel, so it must run before the success text
                    ' is set, or the message would be erased.
                    RefreshControls()
                    MessageLabel.Text = "Item Information Modified"
                Else
                    MessageLabel.Text = "Invalid Item Information"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts the form back in entry mode by restoring all three captions after clearing the inputs
    ''' and the message.
    ''' </summary>
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        MessageLabel.Text = ""
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        fsButton1.Text = "Search"
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If (ClearButton.Text = "Clear") Then
            RefreshControls()
        ElseIf (ClearButton.Text = "Delete") Then
            ' This is reached only with the "Delete" caption, which FillSingleRecord sets, so
            ' PK_No holds a loaded record's key.
            Dim result As Integer = item_masterClass.Delete(PK_No)
            If (result > 0) Then
                MessageLabel.Text = "Item Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub

    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fsButton1.Click
        If (fsButton1.Text = "Search") Then
            Dim search As New ItemMasterSearchForm()
            search.ShowDialog()
            ' Pk_No is read after the dialog closes and before Dispose. If GetItemById then
            ' returns Nothing, the form keeps its current mode and contents.
            PK_No = search.Pk_No
            search.Dispose()
            FillSingleRecord()
        ElseIf (fsButton1.Text = "Clear") Then
            RefreshControls()
        End If
    End Sub
    Private Sub FillSingleRecord()
        Dim inc As item_masterClass_Properties = item_masterClass.GetItemById(PK_No)
        If (inc IsNot Nothing) Then
            ItemNameTextBox.Text = inc.itemName
            SalePriceTextBox.Text = inc.sale_Price.ToString()
            OPBalTextBox.Text = inc.opBal.ToString()
            ' The factor combos are set from the same unit IDs, so they show the stored purchase
            ' and sale units.
            PurchaseUnitsComboBox.SelectedValue = inc.purchaseUnit
            Factor1ComboBox.SelectedValue = inc.purchaseUnit
            SaleUnitsComboBox.SelectedValue = inc.saleUnit
            Factor2ComboBox.SelectedValue = inc.saleUnit
            Factor1TextBox.Text = inc.purchaseFactor
            Factor2TextBox.Text = inc.saleFactor
            GroupComboBox.SelectedValue = inc.GroupId
            ' These captions switch the three buttons to update, delete and cancel for the loaded
            ' record.
            SaveButton.Text = "Modify"
            ClearButton.Text = "Delete"
            fsButton1.Text = "Clear"
        End If
    End Sub

    Private Sub PurchaseUnitsComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseUnitsComboBox.SelectionChangeCommitted
        ' Copying by index works because all four unit combos hold identical GetUnits rows in the
        ' same order. Changing the unit resets the factor, so a stored factor of 12 becomes 1.
        Factor1ComboBox.SelectedIndex = PurchaseUnitsComboBox.SelectedIndex
        Factor1TextBox.Text = 1
    End Sub

    Private Sub SaleUnitsComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleUnitsComboBox.SelectionChangeCommitted
        ' This mirrors the purchase side: the sale factor combo follows the sale unit, and the
        ' factor text restarts at 1.
        Factor2ComboBox.SelectedIndex = SaleUnitsComboBox.SelectedIndex
        Factor2TextBox.Text = 1
    End Sub

End Class
