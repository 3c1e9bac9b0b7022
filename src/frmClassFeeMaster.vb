Option Explicit On

''' <summary>
''' A class's fee structure for a medium: one column per fee head, its payment type, fee per annum,
''' account and first due date; Save splits each fee into its instalments (FeeParticularsClass).
''' The student version of this form is frmClassFeeConcessionMasterNew.
''' </summary>
Public Class frmClassFeeMaster

#Region "Declaration"

    ''' <summary>
    ''' The fee heads of the chosen class and medium, one per grid column; Save takes each head's Id
    ''' for the rows it writes and its FeeName to find that head's column in the tables below.
    ''' </summary>
    Private FeesList As List(Of FeeMasterClass_Properties)

    ''' <summary>
    ''' The payment-type, amount, account and due-date tables are read through their first row only,
    ''' so a head's values sit at Rows(0)(FeeName) in each; the click handler reaches the same cells
    ''' by column index, so all four keep the same column order.
    ''' </summary>
    Private FeesData_PaymentType As DataTable = New DataTable
    Private FeesData_FeeAnnum As DataTable = New DataTable
    Private FeesData_Accounts As DataTable = New DataTable
    Private FeesData_DueDate As DataTable = New DataTable
    ''' <summary>
    ''' Details is only handed on to FillFeeGrids; clicks on its grid are mapped to fee heads
    ''' through the columns of the payment-type table.
    ''' </summary>
    Private FeesData_Details As DataTable = New DataTable

#End Region

#Region "Functions"

    ''' <summary>
    ''' Reloads the five grids, the tables behind them and the total from the stored particulars and
    ''' accounts of the chosen medium and class. It runs when either combo is chosen and after a
    ''' save, a delete or a closed instalment dialog. Save and Delete work from the list and tables
    ''' this call hands to FillFeeGrids.
    ''' </summary>
    Private Sub FillFeeParticulars()
        frmClassFeeConcessionMasterNew.FillFeeGrids(FeeParticularsClass.GetFeeParticularsByClass(MediumComboBox.Text, ClassComboBox.Text), _
            FeeParticularsClass.GetFeeAccountsByClass(MediumComboBox.Text, ClassComboBox.Text), FeesList, FeesData_PaymentType, FeesData_FeeAnnum, FeesData_Accounts, FeesData_DueDate, FeesData_Details, _
            FeeParticularsDataGridView, FeeParticulars_FeeAnumDataGridView, FeeParticulars_AccountsDataGridView, FeeParticulars_DueDateDataGridView, FeeParticulars_DetailsDataGridView, TotalFeesTextBox)
    End Sub

    ''' <summary>
    ''' Saves the instalments of every fee whose payment type, amount, account and due date are all
    ''' filled, for the class and medium.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Both checks come first because every row Save writes carries the class and medium text;
        ' when one is missing, the message replaces any earlier one and nothing is written.
        If ClassComboBox.Text = "" Then
            MessageLabel.Text = "Class is required."
        ElseIf MediumComboBox.Text = "" Then
            MessageLabel.Text = "Medium is required."
        Else
            Dim PaymentType As String = ""
            Dim TotalAmount As Double = 0
            Dim MyFeeAccountsText As String = ""
            Dim NoOfInstallments As Integer = 0
            Dim InstAmount As Double = 0

            Dim InstDate As Date
            Dim isSaved As Boolean = False
            For Each myfee As FeeMasterClass_Properties In FeesList
                ' A head is skipped unless all four of its cells hold values, so a half-filled
                ' column is neither saved nor reported; a head with an amount but no due date
                ' writes nothing.
                If (IsDBNull(FeesData_PaymentType.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_FeeAnnum.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_Accounts.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_DueDate.Rows(0)(myfee.FeeName))) Then
                Else
                    Dim myFeeParticulars As New List(Of FeeParticularsClass_Properties)
                    Dim myFeeAccounts As New List(Of FeeParticularsAccountsClass_Properties)
                    PaymentType = CStr(FeesData_PaymentType.Rows(0)(myfee.FeeName))
                    TotalAmount = CDbl(FeesData_FeeAnnum.Rows(0)(myfee.FeeName))
                    MyFeeAccountsText = CStr(FeesData_Accounts.Rows(0)(myfee.FeeName))
                    InstDate = CDate(FeesData_DueDate.Rows(0)(myfee.FeeName))

                    If PaymentType = "Annual" Then
                        NoOfInstallments = 1
                    ElseIf PaymentType = "BiMonth" Then
                        NoOfInstallments = 2
                    ElseIf PaymentType = "Quarter" Then
                        NoOfInstallments = 3
                    ElseIf PaymentType = "Month" Then
                        NoOfInstallments = 12
                    End If
                    ' As in the student form: the amount is split evenly into whole numbers and each
                    ' later instalment falls 12 / count months after the one before it.
                    InstAmount = Convert.ToInt32(TotalAmount / NoOfInstallments)
                    ' Worked example: 1000 a year as Quarter gives 3 instalments of
                    ' Convert.ToInt32(333.33) = 333, due on the entered date and then 4 and 8
                    ' months later; Convert.ToInt32 rounds halves to even, so 1001 as BiMonth
                    ' gives 500 each.
                    For i = 1 To NoOfInstallments
                        If (i > 1) Then
                            ' InstDate carries over from the previous pass, so each step adds to
                            ' the last due date rather than the first; AddMonths keeps the day
                            ' where it can, so an entered 31st moves to the last day of a shorter
                            ' month and later steps start from that day.
                            InstDate = InstDate.AddMonths(CInt(12 / NoOfInstallments))
                        End If

                        Dim MyFeeParticular As New FeeParticularsClass_Properties
                        MyFeeParticular.instno = i
                        MyFeeParticular.duedt = InstDate
                        MyFeeParticular.amt = InstAmount
                        ' grp is always "No" here, because the group combo is hidden at load and
                        ' never read.
                        MyFeeParticular.grp = "No"
                        MyFeeParticular.classfor = ClassComboBox.Text
                        MyFeeParticular.feeId = myfee.Id
                        MyFeeParticular.medium = MediumComboBox.Text
                        ' Every instalment row carries the global acadamicyear value alongside
                        ' class, medium and fee id.
                        MyFeeParticular.academicyear = acadamicyear
                        myFeeParticulars.Add(MyFeeParticular)
                    Next

                    ' An account row is written only when the account text holds a single id, not
                    ' when it is empty.
                    If MyFeeAccountsText <> "" And Not MyFeeAccountsText.Contains(",") Then
                        Dim MyFeeAccount As New FeeParticularsAccountsClass_Properties
                        MyFeeAccount.grp = "No"
                        MyFeeAccount.classfor = ClassComboBox.Text
                        MyFeeAccount.feeid = myfee.Id
                        MyFeeAccount.medium = MediumComboBox.Text
                        MyFeeAccount.academicyear = acadamicyear
                        ' Convert.ToInt32 throws if the single value is not a whole number; heads
                        ' inserted before that point in the loop stay saved.
                        MyFeeAccount.accountId = Convert.ToInt32(MyFeeAccountsText)
                        ' The account row holds one instalment's amount, not the annual total:
                        ' 1000 as Quarter puts 333 here.
                        MyFeeAccount.fee = Convert.ToDouble(InstAmount)
                        myFeeAccounts.Add(MyFeeAccount)
                    End If

                    ' Each head is inserted on its own with its instalments and its account row;
                    ' isSaved becomes true if any one insert reports rows, so the message shows
                    ' even when other heads wrote nothing.
                    If FeeParticularsClass.Insert(myFeeParticulars, myFeeAccounts) > 0 Then
                        isSaved = True
                    End If
                End If
            Next

            ' When no head was complete or no insert reported rows, the label keeps its earlier
            ' text and the grids are not reloaded.
            If isSaved Then
                MessageLabel.Text = "Fee Details Saved"
                ' Reloads from the database so the grids show what was actually stored.
                FillFeeParticulars()
            End If
        End If
    End Sub

    Private Sub frmClassFeeMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The group list is loaded but the combo is kept hidden.
        Items_Add_Query("select grp from grp", GroupComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        GroupComboBox.Visible = False
        Items_Add_Query("select medium from medium", MediumComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        ' Save and Delete are hidden unless the user's permission flags hold exactly "Yes".
        If P_FeeEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
        If P_FeeDelete <> "Yes" Then
            DeleteButton.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the class's instalments through frmClassFeeConcessionMasterNew.DeleteFeeStructure.
    ''' "Transaction data exists" is shown when nothing was deleted.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If ClassComboBox.Text = "" Then
            MessageLabel.Text = "Class is required."
        ElseIf MediumComboBox.Text = "" Then
            MessageLabel.Text = "Medium is required."
        Else
            If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' DeleteFeeStructure receives the same list and tables that Save reads, together
                ' with the class and medium; a False result is reported as existing transaction
                ' data, and the grids stay as they are.
                If frmClassFeeConcessionMasterNew.DeleteFeeStructure(FeesList, FeesData_PaymentType, FeesData_FeeAnnum, FeesData_Accounts, FeesData_DueDate, ClassComboBox.Text, MediumComboBox.Text) Then
                    FillFeeParticulars()
                    MessageLabel.Text = "data deleted"
                Else
                    MessageLabel.Text = "Transaction data exists"
                End If
            End If
        End If
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Handles both combos, so choosing either one reloads the grids for the current pair.
    ''' SelectionChangeCommitted fires only on a user's choice, not when Text is set in code.
    ''' </summary>
    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted, MediumComboBox.SelectionChangeCommitted
        FillFeeParticulars()
    End Sub

    ''' <summary>
    ''' The instalments of a saved fee open in frmClassFeeDetails (Fees > Class Fee Instalments),
    ''' where a due date is changed or an instalment deleted.
    ''' </summary>
    Private Sub FeeParticulars_DetailsDataGridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FeeParticulars_DetailsDataGridView.CellContentClick
        ' Column 0 holds no fee head and is skipped; the clicked index is read straight from the
        ' four value tables, so a column counts as saved only when all four cells are filled.
        If e.ColumnIndex > 0 Then
            If (IsDBNull(FeesData_PaymentType.Rows(0)(e.ColumnIndex)) Or IsDBNull(FeesData_FeeAnnum.Rows(0)(e.ColumnIndex)) Or IsDBNull(FeesData_Accounts.Rows(0)(e.ColumnIndex)) Or IsDBNull(FeesData_DueDate.Rows(0)(e.ColumnIndex))) Then
            Else
                Dim clickedFrm As New frmClassFeeDetails
                clickedFrm.ClassName = ClassComboBox.Text
                clickedFrm.Medium = MediumComboBox.Text
                ' The payment-type table's column caption carries the fee id that the dialog loads
                ' instalments for.
                clickedFrm.FeeId = CInt(FeesData_PaymentType.Columns(e.ColumnIndex).Caption)
                clickedFrm.ShowDialog()
                FillFeeParticulars()
            End If
        End If
    End Sub

    Private Sub FeeParticulars_FeeAnumDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FeeParticulars_FeeAnumDataGridView.CellEndEdit
        Dim TotalAmount As Double = 0
        ' Adds up columns 1 onward of the single amount row and skips empty cells, so heads of
        ' 1200 and 300 with a third left blank show 1500; column 0 is left out, as in the click
        ' handler.
        For i = 1 To (FeesData_FeeAnnum.Columns.Count - 1)
            If Not IsDBNull(FeesData_FeeAnnum.Rows(0)(i)) Then
                TotalAmount = TotalAmount + Convert.ToDouble(FeesData_FeeAnnum.Rows(0)(i))
            End If
        Next
        TotalFeesTextBox.Text = CStr(TotalAmount)
    End Sub
End Class
