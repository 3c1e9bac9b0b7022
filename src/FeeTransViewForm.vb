''' <summary>
''' Shows a chosen student's fee payments for an academic year in a grid, and opens or prints a
''' breakdown of one receipt. A student is set either by the pick dialog or by typing an admission
''' number, which fills the text box Tag and the name and class fields. The Show button loads the
''' shared DataSet that the detail view and the receipt print read. The paid-list print removes
''' columns from a freshly loaded copy of that DataSet and then reloads it. Each receipt is rebuilt
''' from the FeeParticulars and FeeDueVouchers rows whose tDate matches the selected grid row's
''' date.
''' </summary>
Public Class FeeTransViewForm

    ''' <summary>
    ''' Holds FeeTransactions, FeeParticulars and FeeDueVouchers tables. It is Nothing until Show or
    ''' Print has loaded it, so the cell click and receipt print need one of those to run first.
    ''' </summary>
    Dim myFeeDetails As DataSet
    ''' <summary>
    ''' Set by PickButton_Click or AdminNoTextBox_Leave and used only in print subtitles.
    ''' </summary>
    Dim StudentName As String
    Dim ClassSec As String
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ' The query gets the Tag, not the typed text. The Tag is Nothing when the typed number was
        ' blank or not found.
        myFeeDetails = Fee_TransactionClass.GetPaidListByStudent(AdminNoTextBox.Tag, AcademicYearComboBox.Text)
        'paid list
        'header
        FeeDataGridView.AutoGenerateColumns = False
        ' With AutoGenerateColumns off, only the grid's designed columns appear. The handlers read
        ' cells by index: 0 as the id to delete, 1 as the date that is matched against tDate, and
        ' 4 as the fine.
        FeeDataGridView.DataSource = myFeeDetails
        FeeDataGridView.DataMember = "FeeTransactions"
    End Sub

    Private Sub FeeTransViewForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the current acadamicyear value is offered.
        AcademicYearComboBox.Items.Add(acadamicyear)
        AcademicYearComboBox.Text = acadamicyear

        ' The context menu is attached only when P_FeeDelete is exactly "Yes". Otherwise the grid
        ' has no right-click menu.
        If P_FeeDelete = "Yes" Then
            FeeDataGridView.ContextMenuStrip = ContextMenuStrip1
        End If
    End Sub

    Private Sub DELETEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DELETEToolStripMenuItem.Click
        ' A result above zero is taken as success and triggers a reload. On zero or less the grid
        ' is left as it is.
        Dim vResult As Integer = Fee_TransactionClass.Delete(CInt(FeeDataGridView.CurrentRow.Cells(0).Value))
        If vResult > 0 Then
            ' Calling the handler directly reloads and rebinds. Its sender and event arguments are
            ' unused.
            ShowButton_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub FeeDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FeeDataGridView.CellContentClick
        Dim newtb As New DataTable
        newtb.Columns.Add("MonthName", GetType(String))
        newtb.Columns.Add("Particulars", GetType(String))
        newtb.Columns.Add("Fee", GetType(Double))
        ' A row whose date cell is DBNull opens no detail.
        If IsDBNull(FeeDataGridView.CurrentRow.Cells(1).Value) = False Then

            ' The filter is built by joining the cell's date value into the text. It matches only
            ' where that text and tDate compare equal.
            Dim fdRow As DataRow() = myFeeDetails.Tables("FeeParticulars").Select("tDate='" & FeeDataGridView.CurrentRow.Cells(1).Value & "'")
            Dim Receiptamount As Double = 0
            For Each row1 As DataRow In fdRow
                Dim nrow As DataRow = newtb.NewRow

                nrow("MonthName") = row1("MonthName")
                nrow("Particulars") = row1("Particulars")
                nrow("Fee") = row1("Fee")
                newtb.Rows.Add(nrow)

                Receiptamount = Receiptamount + Convert.ToDouble(row1("Fee"))
            Next
            ' The receipt's concession is taken off, and its number shown on the total line.
            Dim Paid As DataRowView = CType(FeeDataGridView.CurrentRow.DataBoundItem, DataRowView)
            ' Example: fees 500 and 300 give 800; a concession of 100 adds a -100 row and leaves
            ' 700.
            If Paid("Concession") <> 0 Then
                newtb.Rows.Add("", "Concession", -Paid("Concession"))
                Receiptamount -= Paid("Concession")
            End If
            fdRow = myFeeDetails.Tables("FeeDueVouchers").Select("tDate='" & FeeDataGridView.CurrentRow.Cells(1).Value & "'")
            If fdRow.Length > 0 Then
                ' A credit of 26 shows the amount as Due and subtracts it; any other value shows
                ' Excess and adds it. Only the first matching voucher is used. Continuing the
                ' example, Due 200 makes the total 500.
                If fdRow(0).Item("credit") = 26 Then
                    Dim nrow As DataRow = newtb.NewRow
                    nrow("MonthName") = ""
                    nrow("Particulars") = "Due"
                    nrow("Fee") = Val(fdRow(0).Item("amount"))
                    Receiptamount = Receiptamount - Val(fdRow(0).Item("amount"))
                    newtb.Rows.Add(nrow)
                Else
                    Dim nrow As DataRow = newtb.NewRow
                    nrow("MonthName") = ""
                    nrow("Particulars") = "Excess"
                    nrow("Fee") = Val(fdRow(0).Item("amount"))
                    Receiptamount = Receiptamount + Val(fdRow(0).Item("amount"))
                    newtb.Rows.Add(nrow)
                End If
            End If

            Dim prow As DataRow = newtb.NewRow
            prow("MonthName") = "Receipt " & Paid("ReceiptNo")
            prow("Particulars") = "Total:"
            prow("Fee") = Receiptamount
            newtb.Rows.Add(prow)

            Dim FeeTransViewDeatilsForm As New FeeTransViewDetailsForm
            FeeTransViewDeatilsForm.myFeesData = newtb
            ' The table is handed over through myFeesData and shown modally.
            FeeTransViewDeatilsForm.ShowDialog()

        End If

    End Sub

    Private Sub PickButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickButton.Click
        Dim AdmPick As New PickStudentsForm
        Dim item As New ListViewItem
        ' The dialog's selection starts as an empty item, so StudentsSelected is not Nothing
        ' before the dialog sets it.
        AdmPick.StudentsSelected = item

        If AdmPick.ShowDialog = DialogResult.OK Then
            AdminNoTextBox.Text = AdmPick.StudentsSelected.Text
            StudentName = AdmPick.StudentsSelected.SubItems(1).Text
            ' The box shows the item text, but SubItems(2) becomes the Tag used as the query key.
            ' SubItems(4) and (5) are joined with "/" into the class.
            AdminNoTextBox.Tag = AdmPick.StudentsSelected.SubItems(2).Text
            ClassSec = AdmPick.StudentsSelected.SubItems(4).Text & "/" & _
            AdmPick.StudentsSelected.SubItems(5).Text
        End If
    End Sub

    Private Sub AdminNoTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdminNoTextBox.Leave

        ' Blank input, or a number that is not found, leaves the Tag, name and class empty.
        AdminNoTextBox.Tag = Nothing
        ' The fields are cleared first, so a failed lookup keeps no student from before.
        StudentName = String.Empty
        ClassSec = String.Empty
        If AdminNoTextBox.Text = String.Empty Then
            Return
        End If

        Dim _StudentAdminClass_Properties As StudentAdminClass_Properties = _
        StudentAdminClass.GetStudentNormalByAdmNo(AdminNoTextBox.Text)
        If _StudentAdminClass_Properties IsNot Nothing Then
            AdminNoTextBox.Tag = _StudentAdminClass_Properties.admin_no
            StudentName = _StudentAdminClass_Properties.first_name
            ClassSec = _StudentAdminClass_Properties.yea & "/" & _
         _StudentAdminClass_Properties.sec
        End If
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' A fresh load is needed because the columns removed below are taken out of this DataSet
        ' itself.
        myFeeDetails = Fee_TransactionClass.GetPaidListByStudent(AdminNoTextBox.Tag, AcademicYearComboBox.Text)
        ''paid list
        If myFeeDetails.Tables("FeeTransactions") IsNot Nothing Then
            'printingColumnsWidth
            Dim printingColumnsWidth(myFeeDetails.Tables("FeeTransactions").Columns.Count - 1) As Integer
            'Remove columns from datatable
            myFeeDetails.Tables("FeeTransactions").Columns.Remove("Id")
            myFeeDetails.Tables("FeeTransactions").Columns.Remove("Details")
            ' Widths were sized from the column count before removal. Only the first three slots,
            ' for the remaining columns, are set.
            myFeeDetails.Tables("FeeTransactions").Columns.Remove("Fine")
            'Provide column width only for those columns you want to print

            printingColumnsWidth(0) = 15
            printingColumnsWidth(1) = 12
            printingColumnsWidth(2) = 10

            ' The row whose ReceiptNo is "Totals:" is deleted before printing. The code takes its
            ' first match without a check.
            Dim trows As DataRow() = myFeeDetails.Tables("FeeTransactions").Select("ReceiptNo='Totals:'")
            trows(0).Delete()

            DataTablePrint.Col_Total(3)

            Dim SubTitles() As String = New String() {"Student: " & StudentName & " - " & AdminNoTextBox.Text}
            ' Columns 60, 2, 2, 1, 1 and the "-" character (ChrW(45)) are passed straight through
            ' to FilePrint.
            DataTablePrint.FilePrint(myFeeDetails.Tables("FeeTransactions"), SchoolInfo.SchoolName, printingColumnsWidth, DataTablePrint.Align.Left, "Student Fee Paid List", SubTitles, 60, 2, 2, 1, 1, Microsoft.VisualBasic.ChrW(45), False, "")

            ' The LaserPrint flag picks the print routine. Both get Report.txt.
            If LaserPrint = True Then
                PrintComLaser("Report.txt")
            Else
                PrintCom("Report.txt")
            End If
            ' Reloading rebinds the grid, so it and myFeeDetails hold the full tables again for
            ' later handlers.
            ShowButton_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub PRINTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PRINTToolStripMenuItem.Click
        ReceiptPrint()
    End Sub

    ''' <summary>
    ''' Builds the same breakdown as the cell click, plus a Fine row and a Paid line. Example: fees
    ''' 800, fine 50 and concession 100 give a Receipt Amount of 750. A credit-26 voucher of 200
    ''' then prints Paid 550 and Due 200. Any other credit prints Paid 950 and Excess 200.
    ''' </summary>
    Private Sub ReceiptPrint()

        Dim newtb As New DataTable
        newtb.Columns.Add("Month", GetType(String))
        newtb.Columns.Add("Particulars", GetType(String))
        newtb.Columns.Add("Fee", GetType(Double))
        Dim fdRow As DataRow() = myFeeDetails.Tables("FeeParticulars").Select("tDate='" & FeeDataGridView.CurrentRow.Cells(1).Value & "'")

        Dim Receipt As Double = 0
        For Each row1 As DataRow In fdRow
            Dim nrow As DataRow = newtb.NewRow

            nrow("Month") = row1("MonthName")
            nrow("Particulars") = row1("Particulars")
            nrow("Fee") = row1("Fee")
            newtb.Rows.Add(nrow)

            Receipt = Receipt + Convert.ToDouble(row1("Fee"))
        Next
        ' Cell 4's value is added as Fine only when it is not zero.
        If FeeDataGridView.CurrentRow.Cells(4).Value <> 0 Then
            Dim ncolumn As DataRow = newtb.NewRow
            ncolumn("Month") = "Fine"
            ncolumn("Particulars") = ""
            ncolumn("Fee") = FeeDataGridView.CurrentRow.Cells(4).Value
            newtb.Rows.Add(ncolumn)
            Receipt += FeeDataGridView.CurrentRow.Cells(4).Value
        End If
        Dim Paid As DataRowView = CType(FeeDataGridView.CurrentRow.DataBoundItem, DataRowView)
        If Paid("Concession") <> 0 Then
            newtb.Rows.Add("Concession", "", -Paid("Concession"))
            Receipt -= Paid("Concession")
        End If

        ' A blank row with no Fee sets the total apart.
        Dim nvacantrow As DataRow = newtb.NewRow
        nvacantrow("Month") = ""
        nvacantrow("Particulars") = ""
        newtb.Rows.Add(nvacantrow)

        Dim ncolumnTotal As DataRow = newtb.NewRow
        ncolumnTotal("Month") = ""
        ncolumnTotal("Particulars") = "Receipt Amount"
        ncolumnTotal("Fee") = Receipt
        newtb.Rows.Add(ncolumnTotal)

        fdRow = myFeeDetails.Tables("FeeDueVouchers").Select("tDate='" & FeeDataGridView.CurrentRow.Cells(1).Value & "'")
        Dim dues As Double = 0
        If fdRow.Length > 0 Then
            If fdRow(0).Item("credit") = 26 Then
                Dim nrow As DataRow = newtb.NewRow
                nrow("Month") = ""
                nrow("Particulars") = "Paid"
                ' Paid is the receipt amount minus the due, while the due is shown on its own row.
                nrow("Fee") = Receipt - Val(fdRow(0).Item("amount"))
                newtb.Rows.Add(nrow)
                nrow = newtb.NewRow
                nrow("Month") = ""
                nrow("Particulars") = "Due"
                nrow("Fee") = Val(fdRow(0).Item("amount"))
                newtb.Rows.Add(nrow)
            Else
                Dim nrow As DataRow = newtb.NewRow
                nrow("Month") = ""
                nrow("Particulars") = "Paid"
                nrow("Fee") = Receipt + Val(fdRow(0).Item("amount"))
                newtb.Rows.Add(nrow)
                nrow = newtb.NewRow
                nrow("Month") = ""
                nrow("Particulars") = "Excess"
                nrow("Fee") = Val(fdRow(0).Item("amount"))
                newtb.Rows.Add(nrow)
            End If
        End If

        'ColumnWidths
        Dim printingColumnsWidth(newtb.Columns.Count - 1) As Integer
        'Provide column width only for those columns you want to print
        printingColumnsWidth(0) = 10
        printingColumnsWidth(1) = 15
        printingColumnsWidth(2) = 10

        'Subtitles
        Dim SubTitles(3) As String
        SubTitles(0) = "Student: " & StudentName & " - " & AdminNoTextBox.Text
        SubTitles(1) = "Class: " & ClassSec
        ' The date must convert with Convert.ToDateTime, or this line throws before anything
        ' prints.
        SubTitles(2) = "Date: " & Convert.ToDateTime(FeeDataGridView.CurrentRow.Cells(1).Value).ToString("dd/MMM/yyyy")
        SubTitles(3) = "Receipt No: " & Paid("ReceiptNo")


        ' DataTablePrint's shared m_Col_Totals is cleared before this print.
        DataTablePrint.m_Col_Totals.Clear()

        ' The header joins school name and city on two lines. The last argument adds a signature
        ' line under three blank lines.
        DataTablePrint.FilePrint(newtb, SchoolInfo.SchoolName & vbCrLf & SchoolInfo.City, printingColumnsWidth, DataTablePrint.Align.Left, _
        "Fee Receipt", SubTitles, 60, 2, 2, 1, 1, "-", False, vbCrLf & vbCrLf & vbCrLf & "Authorised Signature")

        ' The same LaserPrint choice as the paid-list print is made here.
        If LaserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("report.txt")

        End If

    End Sub

End Class
