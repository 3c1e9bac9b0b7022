''' <summary>
''' Takes a student's fee payment: the dues up to the payment date (instalments, transport months,
''' extra fees) are listed, the ticked ones are saved with the concession as one receipt through
''' Fee_TransactionClass.Insert, and the receipt is printed.
''' </summary>
Public Class FeeCollectionForm

    Dim myAccounts As DataTable
    Dim Grp, ClassName, Medium As String
    Dim NewAdmission As Boolean

    Private Sub FeeCollectionForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReceiptNoTextBox.Text = Fee_TransactionClass.GetMaxReceiptNo(acadamicyear)
        ' The number is typed over only by a user whose receipt number is enabled in Users.
        ReceiptNoTextBox.ReadOnly = Not ReceiptNoEnable
        If P_FeeEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
    End Sub

    Private Sub PickButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickButton.Click
        Dim AdmPick As New PickStudentsForm
        Dim item As New ListViewItem
        AdmPick.StudentsSelected = item

        If AdmPick.ShowDialog = DialogResult.OK Then
            ' These SubItems positions follow the columns of the pick list.
            AdminNoTextBox.Text = item.Text
            AdminNoTextBox.Tag = item.SubItems(2).Text
            StudentNameLabel.Text = item.SubItems(1).Text & " - " & item.SubItems(4).Text & "/" & item.SubItems(5).Text
            Grp = item.SubItems(3).Text
            ClassName = item.SubItems(4).Text
            Medium = item.SubItems(7).Text
            ' A new admission: admitted this year into the class the student is in.
            NewAdmission = (item.SubItems(8).Text = acadamicyear And item.SubItems(9).Text = ClassName)
            FillDues()
        End If
    End Sub

    Private Sub tDateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDateTimePicker.ValueChanged
        FillDues()
    End Sub

    ''' <summary>Lists what the student owes up to the payment date and the open concession.</summary>
    Private Sub FillDues()
        DuesListView.Items.Clear()
        If AdminNoTextBox.Tag Is Nothing Then Return
        Dim StuId As Integer = CInt(AdminNoTextBox.Tag)
        Dim PayDate As Date = tDateTimePicker.Value.Date
        ' A student with a fee structure of his own pays its instalments, the others their class's.
        Dim Dues As Object
        If StudentAdminClass.GetStudentExistsInConcession(StuId) Then
            Dues = Fee_TransactionClass.GetFeeDuesByStudentConcession(StuId, Grp, ClassName, Medium, acadamicyear, PayDate, NewAdmission, myAccounts)
        Else
            Dues = Fee_TransactionClass.GetFeeDuesByStudent(StuId, Grp, ClassName, Medium, acadamicyear, PayDate, NewAdmission, myAccounts)
        End If
        For Each Due As Object In Dues
            AddDue("Fee", Due, Due.FeeName, CDate(Due.duedt).ToString("dd/MM/yyyy"), Due.amt)
        Next
        For Each Row As DataRow In Transport_FeeClass.GetFeeDueTransportMonths(StuId, acadamicyear, PayDate.ToString("MMMM")).Rows
            AddDue("Transport", Row, "Transport", Row("tMonth"), Row("amount"))
        Next
        For Each Row As DataRow In Extra_FeeClass.GetFeeDueExtraMonths(StuId, acadamicyear, PayDate).Rows
            AddDue("Extra", Row, Row("particulars"), CDate(Row("dueDate")).ToString("dd/MM/yyyy"), Row("amount"))
        Next
        Dim Remarks As String = ""
        Dim Concession As Double = ConcessionsClass.GetConcessionAmount(StuId, PayDate, acadamicyear, Remarks)
        ' An open concession is settled as it was entered; otherwise one may be given here.
        ConcessionTextBox.ReadOnly = (Concession <> 0)
        ConcessionTextBox.Text = Concession
        RemarksTextBox.Text = Remarks
        ShowTotal()
    End Sub

    Private Sub AddDue(ByVal Kind As String, ByVal Due As Object, ByVal Particulars As String, ByVal DueText As String, ByVal Amount As Double)
        Dim item As ListViewItem = DuesListView.Items.Add(Particulars)
        item.Name = Kind
        item.Tag = Due
        item.SubItems.Add(DueText)
        item.SubItems.Add(Amount)
    End Sub

    Private Sub ShowTotal()
        Dim Total As Double = 0
        For Each item As ListViewItem In DuesListView.CheckedItems
            Total += Val(item.SubItems(2).Text)
        Next
        TotalTextBox.Text = Total - Val(ConcessionTextBox.Text)
    End Sub

    Private Sub DuesListView_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles DuesListView.ItemChecked
        ShowTotal()
    End Sub

    Private Sub ConcessionTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConcessionTextBox.TextChanged
        ShowTotal()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If AdminNoTextBox.Tag Is Nothing OrElse DuesListView.CheckedItems.Count = 0 Then
            MessageLabel.Text = "Tick the dues to pay"
            Return
        End If
        Dim StuId As Integer = CInt(AdminNoTextBox.Tag)
        Dim PayDate As Date = tDateTimePicker.Value.Date
        ' The receipt views join a receipt's lines to it by student and date: one receipt a day.
        If Fee_TransactionClass.FindRecord(StuId, PayDate) Then
            MessageLabel.Text = "A receipt of this student is saved on this date"
            Return
        End If
        Dim FeeLines As New List(Of Fee_TransactionClass_Properties)
        Dim Vouchers As New List(Of VouchersClass_Properties)
        Dim TransportLines As New List(Of Transport_FeeClass_Properties)
        Dim ExtraLines As New List(Of Extra_FeeClass_Properties)
        ' Cash (ledger 26) is debited and a ledger credited with an amount.
        Dim CashReceipt = Function(Credit As Integer, Amount As Double) New VouchersClass_Properties With {.TransType = "Receipt", .tDate = PayDate, .Debit = 26, .Credit = Credit, _
                              .Amount = Amount, .PaymentMode = "Cash", .BankName = "", .ChqDDNo = "", .ChqDDDate = PayDate, .Narration = "Receipt " & ReceiptNoTextBox.Text}
        Dim TransportAccount As Integer = Transport_SettingsClass.GetAccountIdByAcademicYear(acadamicyear)
        For Each item As ListViewItem In DuesListView.CheckedItems
            Dim Due As Object = item.Tag
            If item.Name = "Fee" Then
                FeeLines.Add(New Fee_TransactionClass_Properties With {.admin_No = StuId, .grp = Grp, .classfor = ClassName, .feeId = Due.feeId, .medium = Medium, _
                             .academicyear = acadamicyear, .instno = Due.instno, .amt = Due.amt, .tDate = PayDate, .ParticularId = Due.ID})
                ' Each of the fee's ledgers is credited with its share.
                For Each Account As DataRow In myAccounts.Select("feeId=" & Due.feeId)
                    Vouchers.Add(CashReceipt(Account("accountId"), Account("fee")))
                Next
            ElseIf item.Name = "Transport" Then
                TransportLines.Add(New Transport_FeeClass_Properties With {.ID = Due("ID")})
                ' The month's amount is credited to the transport account of the year's settings.
                Vouchers.Add(CashReceipt(TransportAccount, Due("amount")))
            Else
                ExtraLines.Add(New Extra_FeeClass_Properties With {.ID = Due("ID")})
            End If
        Next
        Dim Main As New fee_trans_main_Properties With {.admin_no = StuId, .tDate = PayDate, .fine = 0, .payMode = "Cash", .chqDDNo = "", .chqDDDate = PayDate, _
                                                        .receiptNo = ReceiptNoTextBox.Text, .academicyear = acadamicyear}
        ' "Save" adds the concession given here; any other type stamps the open one with the receipt.
        Dim Concession As New Concessions_Properties With {.admin_No = StuId, .tDate = PayDate, .recDate = PayDate, .concessionAmount = Val(ConcessionTextBox.Text), _
                                                           .receiptNo = ReceiptNoTextBox.Text, .remarks = RemarksTextBox.Text, .academicyear = acadamicyear, _
                                                           .RecordType = If(ConcessionTextBox.ReadOnly, "Modify", "Save")}
        If Fee_TransactionClass.Insert(FeeLines, Vouchers, TransportLines, ExtraLines, Main, Nothing, Concession) > 0 Then
            PrintReceipt()
            MessageLabel.Text = "Receipt " & ReceiptNoTextBox.Text & " Saved"
            ReceiptNoTextBox.Text = Fee_TransactionClass.GetMaxReceiptNo(acadamicyear)
            FillDues()
        End If
    End Sub

    ''' <summary>The ticked dues, the concession and the amount, to the printer as the user's print type says.</summary>
    Private Sub PrintReceipt()
        Dim newtb As New DataTable
        newtb.Columns.Add("Due", GetType(String))
        newtb.Columns.Add("Particulars", GetType(String))
        newtb.Columns.Add("Fee", GetType(Double))
        For Each item As ListViewItem In DuesListView.CheckedItems
            newtb.Rows.Add(item.SubItems(1).Text, item.Text, Val(item.SubItems(2).Text))
        Next
        newtb.Rows.Add("", "Concession", Val(ConcessionTextBox.Text))
        newtb.Rows.Add("", "", DBNull.Value)
        newtb.Rows.Add("", "Receipt Amount", Val(TotalTextBox.Text))

        Dim SubTitles() As String = New String() {"Receipt No: " & ReceiptNoTextBox.Text, "Student: " & StudentNameLabel.Text & " - " & AdminNoTextBox.Text, _
                                                  "Date: " & tDateTimePicker.Value.ToString("dd/MMM/yyyy")}
        DataTablePrint.FilePrint_Receipt(newtb, SchoolInfo.SchoolName & vbCrLf & SchoolInfo.City, New Integer() {12, 20, 10}, DataTablePrint.Align.Left, _
        "Fee Receipt", SubTitles, 60, 2, 2, 1, 1, "-", False, vbCrLf & vbCrLf & vbCrLf & "Authorised Signature")

        If LaserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("Report.txt")
        End If
    End Sub

End Class
