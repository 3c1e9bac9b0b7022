' Edits one student's fee concession. Picking a student, by typed admission number or through a
' picker dialog, loads that student's instalment and account rows for the chosen class and medium.
' It lays them out as five one-row tables, each bound to its own grid, with one column per fee
' from FeeMasterClass.GetFeeList. Column 0 of every table is the "FeeHead" label, and columns 1 to
' n follow FeesList order. Save turns each fully filled fee into instalment rows, inserts them for
' the picked student, repeats the insert for every student in AdminNosListView, then reloads.
' Save, Delete, the details click and the total recalculation all index Rows(0) and FeesList, so
' FillFeeParticulars must have run before them.
Option Explicit On

Public Class frmClassFeeConcessionMasterNew

#Region "Declaration"

    ''' <summary>
    ''' Built by FillGrid at load with accountId, fee and ID columns; no other shown code reads or
    ''' fills it.
    ''' </summary>
    Private myAccounts As DataTable
    ''' <summary>
    ''' Set by FillFeeGrids; its order fixes the column order of the five tables, so table column i
    ''' (i &gt;= 1) belongs to FeesList(i - 1).
    ''' </summary>
    Private FeesList As List(Of FeeMasterClass_Properties)

    ''' <summary>
    ''' Replaced rather than cleared on each reload (FillFeeGrids takes them ByRef), so the grids
    ''' always bind to the tables built for the current fee list.
    ''' </summary>
    Private FeesData_PaymentType As DataTable = New DataTable
    Private FeesData_FeeAnnum As DataTable = New DataTable
    Private FeesData_Accounts As DataTable = New DataTable
    Private FeesData_DueDate As DataTable = New DataTable
    Private FeesData_Details As DataTable = New DataTable

#End Region

#Region "Functions"

    ''' <summary>
    ''' Reads the rows for the current medium, class and the student id held in AdminNoTextBox.Tag;
    ''' a Tag of Nothing converts to 0, and a non-numeric Tag makes CType throw.
    ''' </summary>
    Private Sub FillFeeParticulars()
        Dim FeeParticularsData As DataTable = FeeParticularsConcessionClass.GetFeeParticularsByClass(MediumComboBox.Text, ClassComboBox.Text, CType(AdminNoTextBox.Tag, Integer))

        Dim FeeAccountsData As DataTable = FeeParticularsConcessionClass.GetFeeAccountsByClass(MediumComboBox.Text, ClassComboBox.Text, CType(AdminNoTextBox.Tag, Integer))
        FillFeeGrids(FeeParticularsData, FeeAccountsData, FeesList, FeesData_PaymentType, FeesData_FeeAnnum, FeesData_Accounts, FeesData_DueDate, FeesData_Details, _
                     FeeParticularsDataGridView, FeeParticulars_FeeAnumDataGridView, FeeParticulars_AccountsDataGridView, FeeParticulars_DueDateDataGridView, FeeParticulars_DetailsDataGridView, TotalFeesTextBox)
    End Sub

    ''' <summary>
    ''' The grids of a fee structure from its instalment and account rows: a student's here, a
    ''' class's in frmClassFeeMaster, whose fields and grids have the same names.
    ''' </summary>
    Friend Shared Sub FillFeeGrids(ByVal FeeParticularsData As DataTable, ByVal FeeAccountsData As DataTable, ByRef FeesList As List(Of FeeMasterClass_Properties), _
            ByRef FeesData_PaymentType As DataTable, ByRef FeesData_FeeAnnum As DataTable, ByRef FeesData_Accounts As DataTable, ByRef FeesData_DueDate As DataTable, ByRef FeesData_Details As DataTable, _
            ByVal FeeParticularsDataGridView As DataGridView, ByVal FeeParticulars_FeeAnumDataGridView As DataGridView, ByVal FeeParticulars_AccountsDataGridView As DataGridView, _
            ByVal FeeParticulars_DueDateDataGridView As DataGridView, ByVal FeeParticulars_DetailsDataGridView As DataGridView, ByVal TotalFeesTextBox As TextBox)

        ' New table instances drop any columns left from an earlier fee list, so a fee added or
        ' removed in the master shows up on the next reload.
        FeesList = FeeMasterClass.GetFeeList()
        FeesData_PaymentType = New DataTable
        FeesData_FeeAnnum = New DataTable
        FeesData_Accounts = New DataTable
        FeesData_DueDate = New DataTable
        FeesData_Details = New DataTable
        ' Sub-head rows used only to prefill the account cell of fees that have no instalments,
        ' matched by SHName against the fee name.
        Dim SubHeadsTable As DataTable = SubHeadsClass.GetSubHeads(37).Tables(0)

        ' Grid columns are rebuilt from scratch; because AutoGenerateColumns is turned off before
        ' binding, only the columns added here appear.
        FeeParticularsDataGridView.Columns.Clear()
        FeeParticulars_FeeAnumDataGridView.Columns.Clear()
        FeeParticulars_AccountsDataGridView.Columns.Clear()
        FeeParticulars_DueDateDataGridView.Columns.Clear()
        FeeParticulars_DetailsDataGridView.Columns.Clear()

        ' The read-only label column sits at index 0 in every table and grid, which is why the fee
        ' columns and the Counter below start at 1.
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

        ' One column per fee in each table, named by FeeName, so two fees with the same name would
        ' make Columns.Add throw; the Caption keeps the fee Id as text for the details click to
        ' read back.
        For Each myfee As FeeMasterClass_Properties In FeesList
            FeesData_PaymentType.Columns.Add(myfee.FeeName, GetType(System.String))
            FeesData_PaymentType.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            ' Typed Double and DateTime so the amount and due-date cells hold numbers and dates,
            ' while the account cell is a string because it can hold a comma-joined list.
            FeesData_FeeAnnum.Columns.Add(myfee.FeeName, GetType(System.Double))
            FeesData_FeeAnnum.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            FeesData_Accounts.Columns.Add(myfee.FeeName, GetType(System.String))
            FeesData_Accounts.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            FeesData_DueDate.Columns.Add(myfee.FeeName, GetType(System.DateTime))
            FeesData_DueDate.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            FeesData_Details.Columns.Add(myfee.FeeName, GetType(System.String))
            FeesData_Details.Columns(myfee.FeeName).Caption = CStr(myfee.Id)

            ' The payment-type combo offers exactly the four words Save maps to instalment counts
            ' (1, 2, 3 and 12).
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

            ' Button cells show the "..." text set below; clicking one opens the details form for
            ' that fee.
            Dim btnColumn As New DataGridViewButtonColumn
            btnColumn.DataPropertyName = myfee.FeeName
            btnColumn.Width = 100
            btnColumn.HeaderText = myfee.FeeName
            FeeParticulars_DetailsDataGridView.Columns.Add(btnColumn)
        Next

        ' Each table gets exactly one row, and all reading and writing code addresses it as
        ' Rows(0).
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

        ' Counter advances once per fee in FeesList order, so it always equals that fee's column
        ' index in the five tables.
        Dim Counter As Integer = 1
        Dim PaymentType As String = ""
        Dim MyFeeAccounts As String = ""
        Dim TotalFees As Double = 0
        For Each myfee As FeeMasterClass_Properties In FeesList
            ' Instalments are sorted by instno so dr(0) is the first one, whose due date is shown;
            ' dr1 holds the fee's account rows.
            Dim dr() As DataRow = FeeParticularsData.Select("feeId=" & myfee.Id & "", "instno")
            Dim dr1() As DataRow = FeeAccountsData.Select("feeid=" & myfee.Id & "", "")

            PaymentType = ""
            MyFeeAccounts = ""
            Dim FeeAmount As Double
            ' The payment type is inferred from the instalment count: 3 rows give "Quarter", 12
            ' give "Month"; any other count (0, 4, 6 …) leaves it empty and the fee is shown as
            ' unset.
            If (dr.Length = 1) Then
                PaymentType = "Annual"
            ElseIf (dr.Length = 2) Then
                PaymentType = "BiMonth"
            ElseIf (dr.Length = 3) Then
                PaymentType = "Quarter"
            ElseIf (dr.Length = 12) Then
                PaymentType = "Month"
            End If

            ' Account ids are joined with ", " and the trailing separator is trimmed, so ids 5 and
            ' 8 become "5, 8"; Save writes an account row only when exactly one id remains.
            For Each drw As DataRow In dr1
                MyFeeAccounts &= drw("accountId") & ", "
            Next
            If MyFeeAccounts.Length > 0 Then
                MyFeeAccounts = MyFeeAccounts.Substring(0, MyFeeAccounts.Length - 2)
            End If

            ' For a recognised type the amount cell holds the sum of amt over all of the fee's
            ' rows, i.e. the annual total, and only these fees count toward TotalFees.
            If PaymentType <> "" Then
                FeeAmount = CType(FeeParticularsData.Compute("Sum(amt)", "feeId=" & myfee.Id & ""), Double)
                FeesData_PaymentType.Rows(0)(Counter) = PaymentType
                FeesData_FeeAnnum.Rows(0)(Counter) = FeeAmount
                FeesData_Accounts.Rows(0)(Counter) = MyFeeAccounts
                FeesData_DueDate.Rows(0)(Counter) = Convert.ToDateTime(dr(0).Item("duedt"))
                FeesData_Details.Rows(0)(Counter) = "..."
                TotalFees = TotalFees + FeeAmount
            Else
                ' A fee with no recognised structure gets only its account cell, taken from the
                ' sub-head of the same name with quotes doubled for the filter; its other cells
                ' stay DBNull, so Save and Delete skip it until the user fills them.
                Dim dr2() As DataRow = SubHeadsTable.Select("SHName='" & myfee.FeeName.Replace("'", "''") & "'")
                If dr2.Length > 0 Then
                    FeesData_Accounts.Rows(0)(Counter) = dr2(0).Item("SHNo")
                End If
            End If
            Counter = Counter + 1
        Next

        ' AutoGenerateColumns is set before DataSource so binding does not add columns of its own;
        ' the hand-built columns bind through DataPropertyName.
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

        ' Shows the sum of recognised fees; FeeParticulars_FeeAnumDataGridView_CellEndEdit
        ' recomputes it after edits.
        TotalFeesTextBox.Text = CStr(TotalFees)
    End Sub

    ''' <summary>
    ''' Writes the grids as concession rows for the picked student, then for each listed student. A
    ''' Tag of Nothing fails the String.Empty test too, because VB string comparison treats Nothing
    ''' as empty.
    ''' </summary>
    Private Sub ButReSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If ClassComboBox.Text = "" Then
            MessageLabel.Text = "Class is required."
        ElseIf CStr(AdminNoTextBox.Tag) = String.Empty Then
            MessageLabel.Text = "Student Name required."
        ElseIf MediumComboBox.Text = "" Then
            MessageLabel.Text = "Medium is required."
        Else
            Dim myFeeParticulars As New List(Of FeeParticularsConcessionClass_Properties)
            Dim myFeeAccounts As New List(Of FeeParticularsConcessionAccountsClass_Properties)

            Dim PaymentType As String = ""
            Dim TotalAmount As Double = 0
            Dim MyFeeAccountsText As String = ""
            Dim NoOfInstallments As Integer = 0
            Dim InstAmount As Double = 0

            Dim InstDate As Date
            Dim isSaved As Boolean = False
            For Each myfee As FeeMasterClass_Properties In FeesList
                ' A fee is saved only when its payment type, amount, account and due-date cells
                ' are all non-null; the details cell is not checked.
                If (IsDBNull(FeesData_PaymentType.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_FeeAnnum.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_Accounts.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_DueDate.Rows(0)(myfee.FeeName))) Then
                Else
                    ' Each fee is inserted on its own, so the lists hold this fee's rows only.
                    myFeeParticulars.Clear()
                    myFeeAccounts.Clear()
                    PaymentType = CStr(FeesData_PaymentType.Rows(0)(myfee.FeeName))
                    TotalAmount = CDbl(FeesData_FeeAnnum.Rows(0)(myfee.FeeName))
                    MyFeeAccountsText = CStr(FeesData_Accounts.Rows(0)(myfee.FeeName))
                    InstDate = CDate(FeesData_DueDate.Rows(0)(myfee.FeeName))

                    ' The payment word is mapped back to an instalment count, reversing the
                    ' mapping FillFeeGrids uses when loading.
                    If PaymentType = "Annual" Then
                        NoOfInstallments = 1
                    ElseIf PaymentType = "BiMonth" Then
                        NoOfInstallments = 2
                    ElseIf PaymentType = "Quarter" Then
                        NoOfInstallments = 3
                    ElseIf PaymentType = "Month" Then
                        NoOfInstallments = 12
                    End If
                    ' Each instalment is the annual amount divided by the count, rounded to a
                    ' whole number by Convert.ToInt32, so parts need not add up: 1000 as "Quarter"
                    ' gives 333.33, stored as 333 three times (999).
                    InstAmount = Convert.ToInt32(TotalAmount / NoOfInstallments)
                    ' The first instalment falls on the entered due date and each later one
                    ' CInt(12 / count) months after the previous: "Quarter" gives +0, +4 and +8
                    ' months, "BiMonth" +0 and +6.
                    For i = 1 To NoOfInstallments
                        If (i = 1) Then
                            InstDate = InstDate
                        Else
                            InstDate = InstDate.AddMonths(CInt(12 / NoOfInstallments))
                        End If

                        ' One row per instalment for the picked student, stamped with group "No",
                        ' the current class, medium and the shared acadamicyear value.
                        Dim MyFeeParticular As New FeeParticularsConcessionClass_Properties
                        MyFeeParticular.instno = i
                        MyFeeParticular.duedt = InstDate
                        MyFeeParticular.amt = InstAmount
                        MyFeeParticular.grp = "No"
                        MyFeeParticular.classfor = ClassComboBox.Text
                        MyFeeParticular.feeId = myfee.Id
                        MyFeeParticular.medium = MediumComboBox.Text
                        MyFeeParticular.academicyear = acadamicyear
                        MyFeeParticular.adminNo = CInt(AdminNoTextBox.Tag)
                        myFeeParticulars.Add(MyFeeParticular)
                    Next

                    ' An account row is written only when the account text holds a single id; an
                    ' empty text (a fee with no account row) writes none. The id must parse as an
                    ' integer, otherwise Convert.ToInt32 throws.
                    If MyFeeAccountsText <> "" And Not MyFeeAccountsText.Contains(",") Then
                        Dim MyFeeAccount As New FeeParticularsConcessionAccountsClass_Properties
                        MyFeeAccount.grp = "No"
                        MyFeeAccount.classfor = ClassComboBox.Text
                        MyFeeAccount.feeid = myfee.Id
                        MyFeeAccount.medium = MediumComboBox.Text
                        MyFeeAccount.academicyear = acadamicyear
                        MyFeeAccount.accountId = Convert.ToInt32(MyFeeAccountsText)
                        ' The account row carries one instalment amount, not the annual total.
                        MyFeeAccount.fee = Convert.ToDouble(InstAmount)
                        MyFeeAccount.adminNo = CInt(AdminNoTextBox.Tag)
                        myFeeAccounts.Add(MyFeeAccount)
                    End If

                    ' One Insert per fee, holding only that fee's rows; only a positive result
                    ' marks the save as done and copies the fee to the listed students.
                    Dim iVal As Integer = FeeParticularsConcessionClass.Insert(myFeeParticulars, myFeeAccounts)

                    If iVal > 0 Then
                        isSaved = True

                        ' The same property objects are rewritten with each listed student's class
                        ' (sub-item 3), medium (4) and id (2) and inserted again; those inserts'
                        ' results do not affect isSaved. Sub-item order matches what
                        ' Button1_Click_1 adds, and a student listed twice is inserted twice.
                        For Each studentItem As ListViewItem In AdminNosListView.Items
                            For Each parti As FeeParticularsConcessionClass_Properties In myFeeParticulars
                                parti.classfor = studentItem.SubItems(3).Text
                                parti.medium = studentItem.SubItems(4).Text
                                parti.adminNo = CInt(studentItem.SubItems(2).Text)
                            Next

                            For Each parti As FeeParticularsConcessionAccountsClass_Properties In myFeeAccounts
                                parti.classfor = studentItem.SubItems(3).Text
                                parti.medium = studentItem.SubItems(4).Text
                                parti.adminNo = CInt(studentItem.SubItems(2).Text)
                            Next

                            FeeParticularsConcessionClass.Insert(myFeeParticulars, myFeeAccounts)
                        Next
                    End If
                End If
            Next

            ' The grids reload only after at least one fee was inserted, so they show the stored
            ' rows; the button text is reset either way.
            If isSaved Then
                MessageLabel.Text = "Fee Details Saved"
                FillFeeParticulars()
            End If
            SaveButton.Text = "Save"
        End If
    End Sub

    ''' <summary>
    ''' Fills the group, medium and class combos from their lookup tables; the group combo is filled
    ''' but hidden, and the fee grids stay unbuilt until a student or class is chosen.
    ''' </summary>
    Private Sub frmClassFeeMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select grp from grp", GroupComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        GroupComboBox.Visible = False
        Items_Add_Query("select medium from medium", MediumComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        FillGrid()
    End Sub

    Private Sub FillGrid()
        myAccounts = New DataTable
        myAccounts.Columns.Add("accountId", GetType(System.Int32))
        myAccounts.Columns.Add("fee", GetType(System.Double))
        myAccounts.Columns.Add("ID", GetType(System.Int32))
    End Sub

    ''' <summary>
    ''' Unlike Save, no student is required here, because DeleteFeeStructure is keyed on class and
    ''' medium only.
    ''' </summary>
    Private Sub ButClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If ClassComboBox.Text = "" Then
            MessageLabel.Text = "Class is required."
        ElseIf MediumComboBox.Text = "" Then
            MessageLabel.Text = "Medium is required."
        Else
            If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' On success the grids reload, so the deleted fees show as unset.
                If DeleteFeeStructure(FeesList, FeesData_PaymentType, FeesData_FeeAnnum, FeesData_Accounts, FeesData_DueDate, ClassComboBox.Text, MediumComboBox.Text) Then
                    FillFeeParticulars()
                    MessageLabel.Text = "data deleted"
                Else
                    ' Shown whenever no delete call returned a positive count, which also covers
                    ' the case where no fee had all four cells filled.
                    MessageLabel.Text = "Transaction data exists"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The delete of ButClear_Click (and of frmClassFeeMaster): the class instalments of each fee whose
    ''' four cells are all filled; True when a delete call returned a positive count.
    ''' </summary>
    Friend Shared Function DeleteFeeStructure(ByVal FeesList As List(Of FeeMasterClass_Properties), ByVal FeesData_PaymentType As DataTable, ByVal FeesData_FeeAnnum As DataTable, _
            ByVal FeesData_Accounts As DataTable, ByVal FeesData_DueDate As DataTable, ByVal ClassName As String, ByVal Medium As String) As Boolean
        Dim isDeleted As Boolean = False
        ' The loop runs over every fee even after one delete has succeeded; a single positive
        ' count is enough for True.
        For Each myfee As FeeMasterClass_Properties In FeesList
            If (IsDBNull(FeesData_PaymentType.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_FeeAnnum.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_Accounts.Rows(0)(myfee.FeeName)) Or IsDBNull(FeesData_DueDate.Rows(0)(myfee.FeeName))) Then
            Else
                Dim MyFeeParticular As New FeeParticularsClass_Properties
                MyFeeParticular.grp = "No"
                MyFeeParticular.classfor = ClassName
                MyFeeParticular.medium = Medium
                MyFeeParticular.academicyear = acadamicyear
                MyFeeParticular.feeId = myfee.Id

                Dim iVal As Integer = FeeParticularsClass.DeleteByFeeType(MyFeeParticular)
                If iVal > 0 Then
                    isDeleted = True
                Else
                End If
            End If
        Next
        Return isDeleted
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

#End Region

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click

    End Sub

    Private Sub MediumComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles MediumComboBox.SelectionChangeCommitted

    End Sub

    Private Sub GroupComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupComboBox.SelectionChangeCommitted

    End Sub

    ''' <summary>
    ''' Reloads for the current student; with no student picked the Tag converts to 0.
    ''' </summary>
    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        FillFeeParticulars()
    End Sub

    Private Sub AcademicYearComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub FeeNameComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub InstsDataGridView_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs)

    End Sub

    Private Sub AccountsDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub ModifyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyToolStripMenuItem.Click

    End Sub

    Private Sub FeeParticulars_DetailsDataGridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FeeParticulars_DetailsDataGridView.CellContentClick
        ' Column 0 is the label column; fee columns share their index with the table columns, so
        ' e.ColumnIndex reads the same fee's cells.
        If e.ColumnIndex > 0 Then
            If (IsDBNull(FeesData_PaymentType.Rows(0)(e.ColumnIndex)) Or IsDBNull(FeesData_FeeAnnum.Rows(0)(e.ColumnIndex)) Or IsDBNull(FeesData_Accounts.Rows(0)(e.ColumnIndex)) Or IsDBNull(FeesData_DueDate.Rows(0)(e.ColumnIndex))) Then
            Else
                Dim clickedFrm As New frmClassFeeConcessionDetails
                clickedFrm.ClassName = ClassComboBox.Text
                clickedFrm.Medium = MediumComboBox.Text
                ' Looking the column up by its own name returns the same column; its Caption holds
                ' the fee Id written in FillFeeGrids.
                clickedFrm.FeeId = CInt(FeesData_PaymentType.Columns(FeesData_PaymentType.Columns(e.ColumnIndex).ColumnName).Caption)
                clickedFrm.AdminNo = CInt(AdminNoTextBox.Tag)
                ' The details form opens modally for this class, medium, fee and student; nothing
                ' is reloaded after it closes.
                clickedFrm.ShowDialog()
            End If
        End If
    End Sub


    Private Sub FeeParticulars_FeeAnumDataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FeeParticulars_FeeAnumDataGridView.CellEndEdit
        Dim TotalAmount As Double = 0
        ' Every non-null amount cell from column 1 onward counts, even for a fee with no payment
        ' type, so the total can include amounts FillFeeGrids left out.
        For i = 1 To (FeesData_FeeAnnum.Columns.Count - 1)
            If Not IsDBNull(FeesData_FeeAnnum.Rows(0)(i)) Then
                TotalAmount = TotalAmount + Convert.ToDouble(FeesData_FeeAnnum.Rows(0)(i))
            End If
        Next
        TotalFeesTextBox.Text = CStr(TotalAmount)
    End Sub

    ''' <summary>
    ''' Sets the main student from the picker: sub-item 1 is the name, 2 the id kept in Tag, 4 the
    ''' class and 7 the medium; the grids then reload for that student.
    ''' </summary>
    Private Sub PickStudentsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickStudentsButton.Click
        Dim pickStudentsFrm As New PickStudentsForm
        Dim selectedStudent As New ListViewItem
        pickStudentsFrm.StudentsSelected = selectedStudent
        If (pickStudentsFrm.ShowDialog = Windows.Forms.DialogResult.OK) Then
            AdminNoTextBox.Text = pickStudentsFrm.StudentsSelected.Text
            StudentNameTextBox.Text = pickStudentsFrm.StudentsSelected.SubItems(1).Text
            AdminNoTextBox.Tag = pickStudentsFrm.StudentsSelected.SubItems(2).Text

            ClassComboBox.Text = pickStudentsFrm.StudentsSelected.SubItems(4).Text
            MediumComboBox.Text = pickStudentsFrm.StudentsSelected.SubItems(7).Text

            FillFeeParticulars()
        End If
    End Sub

    ''' <summary>
    ''' Adds a picked student to AdminNosListView with sub-items name, id, class and medium in that
    ''' order, so Save finds them at indexes 1 to 4; duplicates are not checked.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim pickStudentsFrm As New PickStudentsForm
        Dim selectedStudent As New ListViewItem
        pickStudentsFrm.StudentsSelected = selectedStudent
        If (pickStudentsFrm.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Dim newListItem As ListViewItem = AdminNosListView.Items.Add(pickStudentsFrm.StudentsSelected.Text)
            newListItem.SubItems.Add(pickStudentsFrm.StudentsSelected.SubItems(1).Text)
            newListItem.SubItems.Add(pickStudentsFrm.StudentsSelected.SubItems(2).Text)
            newListItem.SubItems.Add(pickStudentsFrm.StudentsSelected.SubItems(4).Text)
            newListItem.SubItems.Add(pickStudentsFrm.StudentsSelected.SubItems(7).Text)
        End If
    End Sub

    ''' <summary>
    ''' An empty box returns early and leaves any earlier Tag in place.
    ''' </summary>
    Private Sub AdminNoTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdminNoTextBox.Leave
        If AdminNoTextBox.Text = "" Then
            Return
        End If

        ' A found student fills the name, class (from yea), medium and Tag and reloads the grids;
        ' otherwise the Tag is cleared, so Save refuses with "Student Name required."
        Dim newStudent As StudentAdminClass_Properties = StudentAdminClass.GetStudentNormalByAdmNo(AdminNoTextBox.Text)
        If newStudent IsNot Nothing Then
            StudentNameTextBox.Text = newStudent.first_name
            ClassComboBox.Text = newStudent.yea
            MediumComboBox.Text = newStudent.medium
            AdminNoTextBox.Tag = newStudent.admin_no
            FillFeeParticulars()
        Else
            AdminNoTextBox.Tag = Nothing
            MessageLabel.Text = "Invalid Admission Number"
        End If
    End Sub
End Class
