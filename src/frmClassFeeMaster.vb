Option Explicit On

''' <summary>
''' A class's fee structure for a medium: one column per fee head, its payment type, fee per annum,
''' account and first due date; Save splits each fee into its instalments (FeeParticularsClass).
''' The student version of this form is frmClassFeeConcessionMasterNew.
''' </summary>
Public Class frmClassFeeMaster

#Region "Declaration"

    Private FeesList As List(Of FeeMasterClass_Properties)

    Private FeesData_PaymentType As DataTable = New DataTable
    Private FeesData_FeeAnnum As DataTable = New DataTable
    Private FeesData_Accounts As DataTable = New DataTable
    Private FeesData_DueDate As DataTable = New DataTable
    Private FeesData_Details As DataTable = New DataTable

#End Region

#Region "Functions"

    Private Sub FillFeeParticulars()

        FeesList = FeeMasterClass.GetFeeList()
        FeesData_PaymentType = New DataTable
        FeesData_FeeAnnum = New DataTable
        FeesData_Accounts = New DataTable
        FeesData_DueDate = New DataTable
        FeesData_Details = New DataTable

        Dim FeeParticularsData As DataTable = FeeParticularsClass.GetFeeParticularsByClass(MediumComboBox.Text, ClassComboBox.Text)

        Dim FeeAccountsData As DataTable = FeeParticularsClass.GetFeeAccountsByClass(MediumComboBox.Text, ClassComboBox.Text)
        Dim SubHeadsTable As DataTable = SubHeadsClass.GetSubHeads(37).Tables(0)

        FeeParticularsDataGridView.Columns.Clear()
        FeeParticulars_FeeAnumDataGridView.Columns.Clear()
        FeeParticulars_AccountsDataGridView.Columns.Clear()
        FeeParticulars_DueDateDataGridView.Columns.Clear()
        FeeParticulars_DetailsDataGridView.Columns.Clear()

        FeesData_PaymentType.Columns.Add("FeeHead", GetType(System.String))
        FeeParticularsDataGridView.Columns.Add("FeeHead", "FeeHead")
        FeeParticularsDataGridView.Columns("FeeHead").DataPropertyName = "FeeHead"
        FeeParticularsDataGridView.Columns("FeeHead").ReadOnly = True
        FeeParticularsDataGridView.Columns("FeeHead").Width = 150

        FeesData_FeeAnnum.Columns.Add("FeeHead", GetType(System.String))
        FeeParticulars_FeeAnumDataGridView.Columns.Add("FeeHead", "FeeHead")
        FeeParticulars_FeeAnumDataGridView.Columns("FeeHead").DataPropertyName = "FeeHead"
        FeeParticulars_FeeAnumDataGridView.Columns("FeeHead").ReadOnly = True
        FeeParticulars_FeeAnumDataGridView.Columns("FeeHead").Width = 150

        FeesData_Accounts.Columns.Add("FeeHead", GetType(System.String))
        FeeParticulars_AccountsDataGridView.Columns.Add("FeeHead", "FeeHead")
        FeeParticulars_AccountsDataGridView.Columns("FeeHead").DataPropertyName = "FeeHead"
        FeeParticulars_AccountsDataGridView.Columns("FeeHead").ReadOnly = True
        FeeParticulars_AccountsDataGridView.Columns("FeeHead").Width = 150

        FeesData_DueDate.Columns.Add("FeeHead", GetType(System.String))
        FeeParticulars_DueDateDataGridView.Columns.Add("FeeHead", "FeeHead")
        FeeParticulars_DueDateDataGridView.Columns("FeeHead").DataPropertyName = "FeeHead"
        FeeParticulars_DueDateDataGridView.Columns("FeeHead").ReadOnly = True
        FeeParticulars_DueDateDataGridView.Columns("FeeHead").Width = 150

        FeesData_Details.Columns.Add("FeeHead", GetType(System.String))
        FeeParticulars_DetailsDataGridView.Columns.Add("FeeHead", "FeeHead")
        FeeParticulars_DetailsDataGridView.Columns("FeeHead").DataPropertyName = "FeeHead"
        FeeParticulars_DetailsDataGridView.Columns("FeeHead").ReadOnly = True
        FeeParticulars_DetailsDataGridView.Columns("FeeHead").Width = 150

        For Each myfee As FeeMasterClass_Properties In FeesList
            FeesData_PaymentType.Columns.Add(myfee.FeeName, GetType(System.String))
            ' The fee Id is kept in the column Caption so the Details click can recover it from a
            ' column index.
            FeesData_PaymentType.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            FeesData_FeeAnnum.Columns.Add(myfee.FeeName, GetType(System.Double))
            FeesData_FeeAnnum.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            FeesData_Accounts.Columns.Add(myfee.FeeName, GetType(System.String))
            FeesData_Accounts.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            FeesData_DueDate.Columns.Add(myfee.FeeName, GetType(System.DateTime))
            FeesData_DueDate.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            FeesData_Details.Columns.Add(myfee.FeeName, GetType(System.String))
            FeesData_Details.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            Dim FeeParticulars As New DataGridViewComboBoxColumn
            FeeParticulars.DataPropertyName = myfee.FeeName
            FeeParticulars.Items.Add("Annual")
            FeeParticulars.Items.Add("BiMonth")
            FeeParticulars.Items.Add("Quarter")
            FeeParticulars.Items.Add("Month")
            FeeParticulars.Width = 100
            FeeParticulars.HeaderText = myfee.FeeName
            FeeParticularsDataGridView.Columns.Add(FeeParticulars)

            FeeParticulars_FeeAnumDataGridView.Columns.Add(myfee.FeeName, myfee.FeeName)
            FeeParticulars_FeeAnumDataGridView.Columns(myfee.FeeName).Width = 100
            FeeParticulars_FeeAnumDataGridView.Columns(myfee.FeeName).DataPropertyName = myfee.FeeName

            FeeParticulars_AccountsDataGridView.Columns.Add(myfee.FeeName, myfee.FeeName)
            FeeParticulars_AccountsDataGridView.Columns(myfee.FeeName).Width = 100
            FeeParticulars_AccountsDataGridView.Columns(myfee.FeeName).DataPropertyName = myfee.FeeName

            FeeParticulars_DueDateDataGridView.Columns.Add(myfee.FeeName, myfee.FeeName)
            FeeParticulars_DueDateDataGridView.Columns(myfee.FeeName).Width = 100
            FeeParticulars_DueDateDataGridView.Columns(myfee.FeeName).DataPropertyName = myfee.FeeName

            Dim btnColumn As New DataGridViewButtonColumn
            btnColumn.DataPropertyName = myfee.FeeName
            btnColumn.Width = 100
            btnColumn.HeaderText = myfee.FeeName
            FeeParticulars_DetailsDataGridView.Columns.Add(btnColumn)
        Next

        Dim row As DataRow = FeesData_PaymentType.NewRow
        row.Item("FeeHead") = "Payment Type:"
        FeesData_PaymentType.Rows.Add(row)

        row = FeesData_FeeAnnum.NewRow
        row.Item("FeeHead") = "Fee per Annum:"
        FeesData_FeeAnnum.Rows.Add(row)

        row = FeesData_Accounts.NewRow
        row.Item("FeeHead") = "Account(s):"
        FeesData_Accounts.Rows.Add(row)

        row = FeesData_DueDate.NewRow
        row.Item("FeeHead") = "Due Date:"
        FeesData_DueDate.Rows.Add(row)

        row = FeesData_Details.NewRow
        row.Item("FeeHead") = "Details:"
        FeesData_Details.Rows.Add(row)

        ' Counter starts at 1 to skip the "FeeHead" column. It steps with FeesList, so it stays
        ' aligned with the per-fee columns added above.
        Dim Counter As Integer = 1
        Dim PaymentType As String = ""
        Dim MyFeeAccounts As String = ""
        Dim TotalFees As Double = 0
        For Each myfee As FeeMasterClass_Properties In FeesList
            ' Rows are sorted by instno, so dr(0) is the first instalment and supplies the due
            ' date shown.
            Dim dr() As DataRow = FeeParticularsData.Select("feeId=" & myfee.Id & "", "instno")
            Dim dr1() As DataRow = FeeAccountsData.Select("feeid=" & myfee.Id & "", "")

            PaymentType = ""
            MyFeeAccounts = ""
            Dim FeeAmount As Double
            ' The payment type is inferred from the stored instalment count: 1, 2, 3 or 12. Any
            ' other count leaves the type blank, and the fee is shown with only its sub-head
            ' account.
            If (dr.Length = 1) Then
                PaymentType = "Annual"
            ElseIf (dr.Length = 2) Then
                PaymentType = "BiMonth"
            ElseIf (dr.Length = 3) Then
                PaymentType = "Quarter"
            ElseIf (dr.Length = 12) Then
                PaymentType = "Month"
            End If

            For Each drw As DataRow In dr1
                ' Account ids are joined with ", " and the trailing separator is cut off. For
                ' example, accounts 5 and 7 give "5, 7".
                MyFeeAccounts &= drw("accountId") & ", "
            Next
            If MyFeeAccounts.Length > 0 Then
                MyFeeAccounts = MyFeeAccounts.Substring(0, MyFeeAccounts.Length - 2)
            End If

            If PaymentType <> "" Then
                ' The annual figure is the sum of all instalment amounts for this fee. For
                ' example, 3 instalments of 333 give 999.
                FeeAmount = CType(FeeParticularsData.Compute("Sum(amt)", "feeId=" & myfee.Id & ""), Double)
                FeesData_PaymentType.Rows(0)(Counter) = PaymentType
                FeesData_FeeAnnum.Rows(0)(Counter) = FeeAmount
                FeesData_Accounts.Rows(0)(Counter) = MyFeeAccounts
                FeesData_DueDate.Rows(0)(Counter) = Convert.ToDateTime(dr(0).Item("duedt")).ToString("dd/MM/yyyy")
                FeesData_Details.Rows(0)(Counter) = "..."
                TotalFees = TotalFees + FeeAmount
            Else
                ' Single quotes in the fee name are doubled so a name such as "Children's Fund"
                ' stays a valid Select filter.
                Dim dr2() As DataRow = SubHeadsTable.Select("SHName='" & myfee.FeeName.Replace("'", "''") & "'")
                If dr2.Length > 0 Then
                    FeesData_Accounts.Rows(0)(Counter) = dr2(0).Item("SHNo")
                End If
            End If
            Counter = Counter + 1
        Next

        FeeParticularsDataGridView.AutoGenerateColumns = False
        FeeParticularsDataGridView.DataSource = FeesData_PaymentType

        FeeParticulars_FeeAnumDataGridView.AutoGenerateColumns = False
        FeeParticulars_FeeAnumDataGridView.DataSource = FeesData_FeeAnnum

        FeeParticulars_AccountsDataGridView.AutoGenerateColumns = False
        FeeParticulars_AccountsDataGridView.DataSource = FeesData_Accounts

        FeeParticulars_DueDateDataGridView.AutoGenerateColumns = False
        FeeParticulars_DueDateDataGridView.DataSource = FeesData_DueDate

        FeeParticulars_DetailsDataGridView.AutoGenerateColumns = False
        FeeParticulars_DetailsDataGridView.DataSource = FeesData_Details

        TotalFeesTextBox.Text = CStr(TotalFees)
    End Sub

    ''' <summary>
    ''' Saves the instalments of every fee whose payment type, amount, account and due date are all
    ''' filled, for the class and medium.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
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
                    For i = 1 To NoOfInstallments
                        If (i > 1) Then
                            InstDate = InstDate.AddMonths(CInt(12 / NoOfInstallments))
                        End If

                        Dim MyFeeParticular As New FeeParticularsClass_Properties
                        MyFeeParticular.instno = i
                        MyFeeParticular.duedt = InstDate
                        MyFeeParticular.amt = InstAmount
                        MyFeeParticular.grp = "No"
                        MyFeeParticular.classfor = ClassComboBox.Text
                        MyFeeParticular.feeId = myfee.Id
                        MyFeeParticular.medium = MediumComboBox.Text
                        MyFeeParticular.academicyear = acadamicyear
                        myFeeParticulars.Add(MyFeeParticular)
                    Next

                    ' An account row is written only when the account text holds a single id.
                    If Not MyFeeAccountsText.Contains(",") Then
                        Dim MyFeeAccount As New FeeParticularsAccountsClass_Properties
                        MyFeeAccount.grp = "No"
                        MyFeeAccount.classfor = ClassComboBox.Text
                        MyFeeAccount.feeid = myfee.Id
                        MyFeeAccount.medium = MediumComboBox.Text
                        MyFeeAccount.academicyear = acadamicyear
                        MyFeeAccount.accountId = Convert.ToInt32(MyFeeAccountsText)
                        MyFeeAccount.fee = Convert.ToDouble(InstAmount)
                        myFeeAccounts.Add(MyFeeAccount)
                    End If

                    If FeeParticularsClass.Insert(myFeeParticulars, myFeeAccounts) > 0 Then
                        isSaved = True
                    End If
                End If
            Next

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
        If P_FeeEntry <> "Yes" Then
            SaveButton.Visible = False
        End If
        If P_FeeDelete <> "Yes" Then
            DeleteButton.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes each fee whose four cells are all filled, by class, medium, academic year and fee
    ''' id. "Transaction data exists" is shown when no delete call returned a positive count.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If ClassComboBox.Text = "" Then
            MessageLabel.Text = "Class is required."
        ElseIf MediumComboBox.Text = "" Then
            MessageLabel.Text = "Medium is required."
        Else
            Dim isDeleted As Boolean = False
            If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                For Each myfee As FeeMasterClass_Properties In FeesList
                    If (IsDBNull(FeesData_PaymentType.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_FeeAnnum.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_Accounts.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_DueDate.Rows(0)(myfee.FeeName))) Then
                    Else
                        Dim MyFeeParticular As New FeeParticularsClass_Properties
                        MyFeeParticular.grp = "No"
                        MyFeeParticular.classfor = ClassComboBox.Text
                        MyFeeParticular.medium = MediumComboBox.Text
                        MyFeeParticular.academicyear = acadamicyear
                        MyFeeParticular.feeId = myfee.Id
                        If FeeParticularsClass.DeleteByFeeType(MyFeeParticular) > 0 Then
                            isDeleted = True
                        End If
                    End If
                Next

                If (isDeleted) Then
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

    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted, MediumComboBox.SelectionChangeCommitted
        FillFeeParticulars()
    End Sub

    ''' <summary>
    ''' The instalments of a saved fee open in frmClassFeeDetails (Fees > Class Fee Instalments),
    ''' where a due date is changed or an instalment deleted.
    ''' </summary>
    Private Sub FeeParticulars_DetailsDataGridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FeeParticulars_DetailsDataGridView.CellContentClick
        If e.ColumnIndex > 0 Then
            If (IsDBNull(FeesData_PaymentType.Rows(0)(e.ColumnIndex)) Or IsDBNull(FeesData_FeeAnnum.Rows(0)(e.ColumnIndex)) Or IsDBNull(FeesData_Accounts.Rows(0)(e.ColumnIndex)) Or IsDBNull(FeesData_DueDate.Rows(0)(e.ColumnIndex))) Then
            Else
                Dim clickedFrm As New frmClassFeeDetails
                clickedFrm.ClassName = ClassComboBox.Text
                clickedFrm.Medium = MediumComboBox.Text
                clickedFrm.FeeId = CInt(FeesData_PaymentType.Columns(e.ColumnIndex).Caption)
                clickedFrm.ShowDialog()
                FillFeeParticulars()
            End If
        End If
    End Sub

    Private Sub FeeParticulars_FeeAnumDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FeeParticulars_FeeAnumDataGridView.CellEndEdit
        Dim TotalAmount As Double = 0
        For i = 1 To (FeesData_FeeAnnum.Columns.Count - 1)
            If Not IsDBNull(FeesData_FeeAnnum.Rows(0)(i)) Then
                TotalAmount = TotalAmount + Convert.ToDouble(FeesData_FeeAnnum.Rows(0)(i))
            End If
        Next
        TotalFeesTextBox.Text = CStr(TotalAmount)
    End Sub
End Class
