' A Windows Forms screen records payment vouchers. The user picks a head and sub head as the debit
' side and a cash or bank account as the credit side, enters the amount and narration, and saves.
' Load binds the heads and calls RefreshControls, which resets the form and shows the next voucher
' number. Search opens a dialog, keeps the chosen id in PK_Id, and FillSingleRecord loads that
' voucher. The captions of the Save, Clear and Search buttons serve as the form's mode state, and
' each click handler branches on its own caption.
Imports System.Data.SqlClient
Public Class PaymentForm

    ''' <summary>
    ''' PK_Id is set only by SearchButton_Click, and the Modify and Delete branches act on whatever
    ''' it holds.
    ''' </summary>
    Dim PK_Id As Integer, Pk_HNo As Integer
    ''' <summary>
    ''' The same tag goes to Insert and Max_TransNo, so saved rows and the voucher number shown both
    ''' belong to "Payment".
    ''' </summary>
    Dim TransType As String = "Payment"

    Private Sub PaymentForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim hList As List(Of heads_Properties)
        ' Only heads are bound here; sub heads stay empty until a head is committed.
        hList = HeadsClass.GetHeadsAllList_payment()
        HeadComboBox.DataSource = hList
        HeadComboBox.DisplayMember = "hName"
        HeadComboBox.ValueMember = "hId"
        RefreshControls()
    End Sub
    Private Sub HeadComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadComboBox.SelectionChangeCommitted
        Dim shList As List(Of SubHeads_Properties)
        ' SelectionChangeCommitted fires only on a user pick, so FillSingleRecord calls this
        ' handler itself after setting the head in code.
        shList = SubHeadsClass.GetSubHeadsListByHead(Convert.ToInt32(HeadComboBox.SelectedValue))
        SubHeadComboBox.DataSource = shList
        SubHeadComboBox.DisplayMember = "SHName"
        SubHeadComboBox.ValueMember = "SHNo"
    End Sub
    Private Sub ModeofPaymentComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModeofPaymentComboBox.SelectionChangeCommitted
        ' Only the exact text "Cash" takes this branch; every other mode counts as bank. The
        ' handler ignores sender and e, so RefreshControls and FillSingleRecord call it with
        ' Nothing.
        If ModeofPaymentComboBox.Text = "Cash" Then
            ChqDDNoTextBox.Enabled = False
            ChqDDDateTimePicker.Enabled = False
            DrawBankTextBox.Enabled = False
            PaymentAccComboBox.DataSource = SubHeadsClass.GetSubHeadsListByHead(CommonClass.CashAccNo)
            PaymentAccComboBox.DisplayMember = "SHName"
            PaymentAccComboBox.ValueMember = "SHNo"
            PaymentAccLabel.Text = "Cash:"
        Else
            ChqDDNoTextBox.Enabled = True
            ChqDDDateTimePicker.Enabled = True
            DrawBankTextBox.Enabled = True
            PaymentAccComboBox.DataSource = SubHeadsClass.GetSubHeadsListByHead(CommonClass.BankAccNo)
            PaymentAccComboBox.DisplayMember = "SHName"
            PaymentAccComboBox.ValueMember = "SHNo"
            PaymentAccLabel.Text = "Bank:"
        End If
    End Sub
    ''' <summary>
    ''' Returns the first failing message, or an empty string when all checks pass. With both amount
    ''' and narration blank, only "Paid Amount is required." is shown.
    ''' </summary>
    Private Function NullCheck() As String
        Dim msg As String = String.Empty
        If PaidAmountTextBox.Text = String.Empty Then
            msg = "Paid Amount is required."
        ElseIf Not Double.TryParse(PaidAmountTextBox.Text, Nothing) Then
            msg = "Paid Amount must be a number."
        ElseIf HeadComboBox.SelectedIndex < 0 Then
            msg = "Head Account is required."
        ElseIf SubHeadComboBox.SelectedIndex < 0 Then
            msg = "Sub Head Account is required."
        ElseIf NarrationTextBox.Text = String.Empty Then
            msg = "Narration is required."
        End If
        Return msg
    End Function
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim msg As String = NullCheck()
        If msg <> String.Empty Then
            MessageLabel.Text = msg
        Else
            Dim vInfo As New VouchersClass_Properties
            vInfo.TransType = TransType
            vInfo.tDate = TransDateTimePicker.Value
            vInfo.Debit = Convert.ToInt32(SubHeadComboBox.SelectedValue)
            vInfo.Credit = Convert.ToInt32(PaymentAccComboBox.SelectedValue)
            vInfo.PaymentMode = ModeofPaymentComboBox.Text
            vInfo.Narration = NarrationTextBox.Text
            vInfo.Amount = Convert.ToDouble(PaidAmountTextBox.Text)
            vInfo.ChqDDNo = ChqDDNoTextBox.Text
            vInfo.BankName = DrawBankTextBox.Text
            ' The picker is disabled for cash, so today's date is stored instead of its value.
            If ModeofPaymentComboBox.Text = "Cash" Then
                vInfo.ChqDDDate = DateTime.Now.Date
            Else
                vInfo.ChqDDDate = ChqDDDateTimePicker.Value.Date
            End If
            ' The caption decides between insert and modify. A non-positive result from Insert is
            ' reported as an existing record.
            If SaveButton.Text = "Save" Then
                Dim k As Integer = VouchersClass.Insert(vInfo)
                If k > 0 Then
                    RefreshControls()
                    MessageLabel.Text = "Payment Information Saved"
                Else
                    MessageLabel.Text = "Payment Information already exists"
                End If
            ElseIf SaveButton.Text = "Modify" Then
                vInfo.TransID = PK_Id
                Dim k As Integer = VouchersClass.Modify(vInfo)
                If k > 0 Then
                    MessageLabel.Text = "Payment Information Modified"
                    RefreshControls()
                Else
                    MessageLabel.Text = "Error"
                End If
            End If
        End If
    End Sub
    Private Sub RefreshControls()
        ControlsClass.ClearControls(Me)
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the handler is
        ' called directly to rebind the account list and enable or disable the cheque fields.
        ModeofPaymentComboBox.SelectedIndex = 0
        ModeofPaymentComboBox_SelectionChangeCommitted(Nothing, Nothing)
        VoucherNoTextBox.Text = VouchersClass.Max_TransNo(TransType).ToString
        MessageLabel.Text = String.Empty
        SaveButton.Text = "Save"
        ClearButton.Text = "Clear"
        SearchButton.Text = "Search"
        ' Save stays hidden unless P_AccountsEntry is "Yes". FillSingleRecord can show it again
        ' when edit rights allow.
        If Not P_AccountsEntry = "Yes" Then
            SaveButton.Visible = False
        End If
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        If ClearButton.Text = "Clear" Then
            RefreshControls()
        ElseIf ClearButton.Text = "Delete" Then
            ' The Delete caption appears only after FillSingleRecord loads a record with delete
            ' rights.
            Dim k As Integer = VouchersClass.Delete(PK_Id)
            If k > 0 Then
                MessageLabel.Text = "Payment Information Deleted"
                RefreshControls()
            Else
                MessageLabel.Text = "Error"
            End If
        End If
    End Sub
    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        If SearchButton.Text = "Search" Then
            Dim searchForm As New PaymentSearchForm
            searchForm.ShowDialog()
            ' These ids are read after the dialog closes. FillSingleRecord does nothing if no
            ' voucher matches PK_Id.
            PK_Id = searchForm.Pk_Id
            Pk_HNo = searchForm.Pk_HNo
            FillSingleRecord()
        ElseIf SearchButton.Text = "Clear" Then
            RefreshControls()
        End If
    End Sub

    Sub FillSingleRecord()
        Dim vInfo As VouchersClass_Properties = VouchersClass.GetVoucherById(PK_Id)
        If Not vInfo Is Nothing Then
            ' The head comes from the debit sub head. The sub head list is rebound before
            ' vInfo.Debit is selected; in the other order, Debit would be set on the old list.
            HeadComboBox.SelectedValue = VouchersClass.GetHeadBySubHead(vInfo.Debit)
            HeadComboBox_SelectionChangeCommitted(Nothing, Nothing)
            TransDateTimePicker.Value = vInfo.tDate
            SubHeadComboBox.SelectedValue = vInfo.Debit
            PaymentAccComboBox.SelectedValue = vInfo.Credit
            ModeofPaymentComboBox.Text = vInfo.PaymentMode
            ModeofPaymentComboBox_SelectionChangeCommitted(Nothing, Nothing)
            ' Set again because the mode handler just above rebinds PaymentAccComboBox's
            ' DataSource, which drops the value chosen earlier.
            PaymentAccComboBox.SelectedValue = vInfo.Credit
            ChqDDNoTextBox.Text = vInfo.ChqDDNo
            DrawBankTextBox.Text = vInfo.BankName
            NarrationTextBox.Text = vInfo.Narration
            PaidAmountTextBox.Text = vInfo.Amount.ToString
            ChqDDDateTimePicker.Value = vInfo.ChqDDDate
            VoucherNoTextBox.Text = vInfo.TransNo.ToString
            ' With edit rights, Save turns into Modify and is made visible, even if
            ' RefreshControls hid it. Search turns into Clear so the user can leave record mode.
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

End Class
