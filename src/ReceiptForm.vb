Public Class ReceiptForm

    ''' <summary>
    ''' Holds the TransID of the voucher loaded through the search dialog; Modify and Delete both
    ''' use it to identify the row to change.
    ''' </summary>
    Dim PK_Id As Integer
    Dim Pk_HNo As Integer
    ''' <summary>
    ''' Stamped on every saved voucher and passed to Max_TransNo, so receipt numbering is kept apart
    ''' from other transaction types.
    ''' </summary>
    Dim TransType As String = "Receipt"


    ''' <summary>
    ''' RefreshControls runs first, so the form starts in new-receipt state with the first receipt
    ''' mode applied and the next receipt number shown, and only then is the head list bound.
    ''' </summary>
    Private Sub ReceiptForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshControls()
        Dim lstHeads As List(Of heads_Properties) = HeadsClass.GetHeadsAllList_payment
        HeadComboBox.DataSource = lstHeads
        HeadComboBox.DisplayMember = "hName"
        HeadComboBox.ValueMember = "hId"
    End Sub

    ''' <summary>
    ''' This event fires only when the user picks a head, so any code that sets
    ''' HeadComboBox.SelectedValue itself must call this handler to rebind the sub-head list, as
    ''' FillSingleRecord does.
    ''' </summary>
    Private Sub HeadComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadComboBox.SelectionChangeCommitted
        Dim lstsubheads As List(Of SubHeads_Properties) = SubHeadsClass.GetSubHeadsListByHead(Convert.ToInt32(HeadComboBox.SelectedValue))
        SubHeadComboBox.DataSource = lstsubheads
        SubHeadComboBox.DisplayMember = "SHName"
        SubHeadComboBox.ValueMember = "SHNo"
    End Sub

    Private Sub ModeofReceiptComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModeofReceiptComboBox.SelectionChangeCommitted
        ' Only the exact text "Cash" counts as cash; every other mode is handled as a bank receipt
        ' with the cheque/DD fields enabled.
        If ModeofReceiptComboBox.Text = "Cash" Then
            ChqDDNoTextBox.Enabled = False
            ChqDDDateTimePicker.Enabled = False
            DrawBankTextBox.Enabled = False
            'Cash Head
            ReceiptAccComboBox.DataSource = SubHeadsClass.GetSubHeadsListByHead(CommonClass.CashAccNo)
            ReceiptAccComboBox.DisplayMember = "SHName"
            ReceiptAccComboBox.ValueMember = "SHNo"
            ReceiptAccLabel.Text = "Cash:"
            ' The hidden combo is still bound to the cash sub-heads, and SaveButton_Click reads
            ' its SelectedValue as the debit account.
            ReceiptAccComboBox.Visible = False  'hiding the combobox as only Cash is to be displayed
            ReceiptAccLabel.Visible = False     'hiding the cash caption
        Else
            ChqDDNoTextBox.Enabled = True
            ChqDDDateTimePicker.Enabled = True
            DrawBankTextBox.Enabled = True
            'Bank Head
            ReceiptAccComboBox.DataSource = SubHeadsClass.GetSubHeadsListByHead(CommonClass.BankAccNo)
            ReceiptAccComboBox.DisplayMember = "SHName"
            ReceiptAccComboBox.ValueMember = "SHNo"
            ReceiptAccLabel.Text = "Bank:"
            ReceiptAccComboBox.Visible = True
            ReceiptAccLabel.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and only the first failure is returned; an empty string means every
    ''' check passed, for example "12.5a" passes the empty check but fails TryParse and gives the
    ''' number message.
    ''' </summary>
    Private Function NullCheck() As String
        Dim ErrString As String = String.Empty
        If HeadComboBox.SelectedIndex < 0 Then
            ErrString = "Head Account is required."
        ElseIf SubHeadComboBox.SelectedIndex < 0 Then
            ErrString = "Sub Head Account is required."
        ElseIf RecAmountTextBox.Text = String.Empty Then
            ErrString = "Received Amount is required."
        ElseIf Not Double.TryParse(RecAmountTextBox.Text, Nothing) Then
            ErrString = "Received Amount must be a number."
        ElseIf NarrationTextBox.Text = String.Empty Then
            ErrString = "Narration is required."
        End If
        Return ErrString
    End Function

    ''' <summary>
    ''' Receiving money debits the cash or bank sub-head and credits the sub-head chosen under the
    ''' head; SaveButton.Text decides whether the voucher is inserted or modified.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Status As Integer
        Dim ErrString As String = NullCheck()
        If ErrString <> String.Empty Then
            MessageLabel.Text = ErrString
        Else
            Dim VoucherObj As New VouchersClass_Properties()
            ' The receipt number is not validated by NullCheck, so this relies on it holding an
            ' integer from Max_TransNo or a loaded voucher.
            VoucherObj.TransNo = Convert.ToInt32(ReceiptNoTextBox.Text)
            VoucherObj.TransType = TransType
            VoucherObj.tDate = TransDateTimePicker.Value
            VoucherObj.Debit = Convert.ToInt32(ReceiptAccComboBox.SelectedValue)
            VoucherObj.Credit = Convert.ToInt32(SubHeadComboBox.SelectedValue)
            VoucherObj.Amount = Convert.ToDouble(RecAmountTextBox.Text)
            VoucherObj.PaymentMode = ModeofReceiptComboBox.Text
            VoucherObj.BankName = DrawBankTextBox.Text
            VoucherObj.ChqDDNo = ChqDDNoTextBox.Text
            ' In cash mode the cheque date picker is disabled, so today's date is stored in its
            ' place.
            If ModeofReceiptComboBox.Text = "Cash" Then
                VoucherObj.ChqDDDate = DateTime.Now.Date
            Else
                VoucherObj.ChqDDDate = ChqDDDateTimePicker.Value.Date
            End If
            VoucherObj.Narration = NarrationTextBox.Text

            ' The button caption doubles as the mode flag: "Save" after RefreshControls, "Modify"
            ' only after FillSingleRecord loads a record with edit permission.
            If SaveButton.Text = "Save" Then
                Status = VouchersClass.Insert(VoucherObj)
                ' A status of zero or less from Insert is reported as a duplicate receipt.
                If Status > 0 Then
                    MessageLabel.Text = "Receipt Information Saved"
                    RefreshControls()
                Else
                    MessageLabel.Text = "Receipt Information already exists"
                End If
            ElseIf SaveButton.Text = "Modify" Then
                VoucherObj.TransID = PK_Id
                Status = VouchersClass.Modify(VoucherObj)
                If Status > 0 Then
                    MessageLabel.Text = "Receipt Information Modified"
                    RefreshControls()
                Else
                    MessageLabel.Text = "Error"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters: controls are cleared, the first mode is selected and its handler run to
    ''' rebind the receipt account list, then the next number for this transaction type is fetched
    ''' and button captions return to their new-entry meanings.
    ''' </summary>
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        ModeofReceiptComboBox.SelectedIndex = 0
        ModeofReceiptComboBox_SelectionChangeCommitted(Nothing, Nothing)
        ReceiptNoTextBox.Text = (VouchersClass.Max_TransNo(TransType)).ToString
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        SearchButton.Text = "Search"
        'hide save btn unless flag allows
        If P_AccountsEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        ' The caption becomes "Delete" only after a record is loaded by a user with delete
        ' permission.
        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            Dim Status As Integer
            Status = VouchersClass.Delete(PK_Id)
            If Status > 0 Then
                MessageLabel.Text = "Receipt Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub

    Private Sub fsButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        If SearchButton.Text = "Search" Then
            Dim objSRF As New ReceiptSearchForm
            objSRF.ShowDialog()
            ' Ids are read after the dialog closes whatever the user did; if GetVoucherById
            ' returns Nothing for the id, FillSingleRecord leaves the form unchanged.
            PK_Id = objSRF.Pk_Id
            Pk_HNo = objSRF.Pk_HNo
            FillSingleRecord()
        ElseIf SearchButton.Text = "Clear" Then
            RefreshControls()
        End If
    End Sub

    ''' <summary>
    ''' The head is set and its handler called before the sub-head is selected, because the sub-head
    ''' list exists only after that rebinding; likewise the mode handler replaces the receipt
    ''' account list, so the debit account is selected again afterwards.
    ''' </summary>
    Private Sub FillSingleRecord()
        Dim objVo As VouchersClass_Properties = VouchersClass.GetVoucherById(PK_Id)
        If objVo IsNot Nothing Then
            ' The head is not stored on the voucher, so it is looked up from the credit sub-head.
            HeadComboBox.SelectedValue = VouchersClass.GetHeadBySubHead(objVo.Credit)
            HeadComboBox_SelectionChangeCommitted(Nothing, Nothing)
            TransDateTimePicker.Value = objVo.tDate
            SubHeadComboBox.SelectedValue = objVo.Credit
            ReceiptAccComboBox.SelectedValue = objVo.Debit
            ModeofReceiptComboBox.Text = objVo.PaymentMode
            ModeofReceiptComboBox_SelectionChangeCommitted(Nothing, Nothing)
            ReceiptAccComboBox.SelectedValue = objVo.Debit
            ChqDDNoTextBox.Text = objVo.ChqDDNo
            DrawBankTextBox.Text = objVo.BankName
            NarrationTextBox.Text = objVo.Narration
            RecAmountTextBox.Text = objVo.Amount.ToString
            ChqDDDateTimePicker.Value = objVo.ChqDDDate
            ReceiptNoTextBox.Text = objVo.TransNo.ToString

            If P_AccountsEdit = "Yes" Then
                SaveButton.Text = "Modify"
                SaveButton.Visible = True
            End If
            If P_AccountsDelete = "Yes" Then
                ClearButton.Text = "Delete"
            End If
            ' A second click on this button then resets the form instead of opening another
            ' search.
            SearchButton.Text = "Clear"
        End If
    End Sub
End Class
