Imports System.Reflection
''' <summary>
''' Fees: student fee structures, receipt numbers, receipts and the collection and dues views.
''' The data (two classes, three students, two fees in instalments, a concession, two receipts) is
''' entered through the program's own calls in Setup.
''' </summary>
Public Class FeesTests

    ''' <summary>
    ''' Academic year stamped on every student, class instalment, own instalment, receipt and
    ''' concession these helpers create. Receipt numbering and the dues and paid-list queries are
    ''' all asked for this year, so data made with another year would not be found.
    ''' </summary>
    Private Const Year As String = "2026-27"
    ''' <summary>
    ''' Date of every receipt made by Receipt and of its vouchers and concession. Daily Collection
    ''' and FindRecord look up exactly this day.
    ''' </summary>
    Private Shared ReadOnly PayDay As New Date(2026, 6, 15)
    ''' <summary>
    ''' Filled by Setup. TuitionId and LibraryId are adm_feemaster IDs, the two ledgers are subheads
    ''' SHNo values, and S1 to S3 are the integer keys GetAdminNoByAdmNo returns for admission
    ''' numbers "S1" to "S3". xUnit makes a fresh instance for each test, so each test's Setup fills
    ''' them again.
    ''' </summary>
    Private TuitionId, LibraryId, TuitionLedger, LibraryLedger, S1, S2, S3 As Integer

    ''' <summary>Once a visible form that matches shows (a dialog the code opens modally), runs act on it.</summary>
    Private Shared Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        ' Declared as Nothing first so the lambda can refer to itself and unsubscribe.
        Dim h As EventHandler = Nothing
        h = Sub(sender, e)
                ' Application.Idle fires whenever the message loop runs dry, including the loop a
                ' modal dialog runs. The check is therefore repeated on every idle pass until a
                ' visible form passes match; open but hidden forms are skipped.
                Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                If f IsNot Nothing Then
                    ' Detached before act runs, so the handler fires for the first matching form
                    ' only. It also cannot re-enter while act closes the form or pumps messages.
                    ' Until some form matches, it stays attached.
                    RemoveHandler Application.Idle, h
                    act(f)
                End If
            End Sub
        ' Callers must register this before the click that opens the dialog. ShowDialog blocks the
        ' test until the dialog closes, and only this handler, running inside the dialog's loop,
        ' can reach it.
        AddHandler Application.Idle, h
    End Sub

    ''' <summary>
    ''' Any SELECT the assertions need, run through StudentAdminClass.GetStudentsByQuery and
    ''' returned as a DataTable.
    ''' </summary>
    Private Shared Function Table(ByVal sql As String) As DataTable
        Return StudentAdminClass.GetStudentsByQuery(sql)
    End Function

    Private Shared Function Scalar(ByVal sql As String) As Object
        ' First column of the first row; an empty result throws instead of giving Nothing.
        Return Table(sql).Rows(0)(0)
    End Function

    Private Shared Function AddFee(ByVal name As String, ByVal order As Integer) As Integer
        ' Each fee gets a ledger of the same name. Receipt later joins subheads to adm_feemaster
        ' on SHName=feename, so the two names must match exactly for the voucher's credit ledger
        ' to be found.
        Dim ledger As New SubHeads_Properties With {.SHName = name, .hId = 37, .OPBal = 0, .OPBalType = "Cr"}
        SubHeadsClass.Insert(ledger)
        FeeMasterClass.Insert(New FeeMasterClass_Properties With {.FeeName = name, .FeeFor = "All", .printName = name, .orderNo = order})
        ' Insert does not hand back the new ID, so it is found by name; First throws if the fee is
        ' missing, and with duplicate names it takes the first match.
        Return FeeMasterClass.GetFeeList().First(Function(f) f.FeeName = name).Id
    End Function

    Private Shared Function AddStudent(ByVal admNo As String, ByVal name As String, ByVal cls As String) As Integer
        ' Only the fields the fee screens and queries use are set; the admission number is the
        ' string the forms look students up by.
        Dim s As New StudentAdminClass_Properties With {.admin_no1 = admNo, .academicyear = Year, .admindate = New Date(2026, 4, 1),
            .Admission_For = cls, .joinedclass = cls, .first_name = name, .middle_name = "", .last_name = "K", .gender = "Female",
            .dob = New Date(2018, 1, 1), .effect_date = New Date(2026, 4, 1), .grp = "No", .yea = cls, .sec = "A", .medium = "English",
            .category = "DayScholar", .status = "A", .rollNo = 1, .Photo = New Byte() {}}
        ' Every writable String property still Nothing becomes "" before Insert, so the insert
        ' gets empty strings rather than nulls for all fields not set above.
        For Each p As PropertyInfo In s.GetType().GetProperties()
            If p.PropertyType Is GetType(String) AndAlso p.GetValue(s) Is Nothing AndAlso p.CanWrite Then p.SetValue(s, "")
        Next
        StudentAdminClass.Insert(s)
        ' The integer key, not the admission string, is what the adminNo and admin_no columns hold
        ' and what Receipt and the queries filter on.
        Return StudentAdminClass.GetAdminNoByAdmNo(admNo)
    End Function

    ''' <summary>A class's instalments of one fee through FeeParticularsClass.Insert.</summary>
    Private Shared Sub ClassFee(ByVal cls As String, ByVal feeId As Integer, ByVal ledger As Integer, ByVal amt As Double, ByVal ParamArray dues() As Date)
        ' One instalment per due date, numbered from 1 in the order given, each for the full amt.
        ' For example, class I Tuition with three dates gives instno 1, 2, 3 at 1000 each.
        Dim insts As New List(Of FeeParticularsClass_Properties)
        For i As Integer = 0 To dues.Length - 1
            insts.Add(New FeeParticularsClass_Properties With {.grp = "No", .classfor = cls, .feeId = feeId, .medium = "English", .instno = i + 1, .duedt = dues(i), .amt = amt, .academicyear = Year})
        Next
        ' One account row for the fee, tying it to its ledger, with the per-instalment amount as
        ' its fee.
        Dim accounts As New List(Of FeeParticularsAccountsClass_Properties) From {
            New FeeParticularsAccountsClass_Properties With {.grp = "No", .classfor = cls, .feeid = feeId, .medium = "English", .academicyear = Year, .accountId = ledger, .fee = amt}}
        ' Instalments and account row are saved together in one call.
        FeeParticularsClass.Insert(insts, accounts)
    End Sub

    ''' <summary>
    ''' One receipt through Fee_TransactionClass.Insert, as the fee collection would make it: the
    ''' given instalments (Adm_classfeemaster or Adm_ClassFee_Concession IDs), a cash voucher per
    ''' fee ledger (named by the receipt: a student's admission number marks only a due) and a concession.
    ''' </summary>
    Private Shared Function Receipt(ByVal adminNo As Integer, ByVal cls As String, ByVal tbl As String, ByVal concession As Double, ByVal ParamArray ids() As Integer) As String
        Dim lines As New List(Of Fee_TransactionClass_Properties)
        Dim vouchers As New List(Of VouchersClass_Properties)
        ' Taken before the insert, so it is the next number for the year, not the last one used.
        ' The FeeSettings test shows "dd-100" becoming "dd-101" once a receipt is saved. The same
        ' number goes into main, the concession and every voucher narration.
        Dim no As String = Fee_TransactionClass.GetMaxReceiptNo(Year)
        For Each id As Integer In ids
            ' tbl is either the class instalment table or the student's own instalment table; both
            ' carry ID, feeId, instno and amt. The joins fetch the fee's ledger SHNo by name, and
            ' Rows(0) throws if the ID is not in tbl.
            Dim r As DataRow = Table("Select f.*, s.SHNo from (" & tbl & " f INNER JOIN adm_feemaster m ON f.feeId=m.Id) INNER JOIN subheads s ON s.SHName=m.feename where f.ID=" & id).Rows(0)
            ' ParticularId records which instalment row this line pays. The dues queries then
            ' leave that instalment out: after S1's receipt, only Tuition 2 and 3 are due.
            lines.Add(New Fee_TransactionClass_Properties With {.admin_No = adminNo, .grp = "No", .classfor = cls, .feeId = CInt(r("feeId")), .medium = "English",
                      .academicyear = Year, .instno = CInt(r("instno")), .amt = CDbl(r("amt")), .tDate = PayDay, .ParticularId = id})
            ' One voucher per line, credited to the fee's ledger for the full instalment amount;
            ' the concession is not taken off here but travels in its own record.
            vouchers.Add(New VouchersClass_Properties With {.TransType = "Receipt", .tDate = PayDay, .Debit = 26, .Credit = CInt(r("SHNo")), .Amount = CDbl(r("amt")),
                         .PaymentMode = "Cash", .BankName = "", .ChqDDNo = "", .ChqDDDate = PayDay, .Narration = "Receipt " & no})
        Next
        ' No fine, cash mode; the cheque date is set to PayDay only because a value is expected.
        Dim main As New fee_trans_main_Properties With {.admin_no = adminNo, .tDate = PayDay, .fine = 0, .payMode = "Cash", .chqDDNo = "", .chqDDDate = PayDay, .receiptNo = no, .academicyear = Year}
        ' RecordType "Save" makes this concession belong to this receipt. A zero concession, as
        ' for S2, is still passed. OpenConcessionIsSettledByTheNextReceipt uses "Modify" instead
        ' to settle an earlier open one.
        Dim con As New Concessions_Properties With {.admin_No = adminNo, .tDate = PayDay, .recDate = PayDay, .concessionAmount = concession, .receiptNo = no, .remarks = "Sibling", .academicyear = Year, .RecordType = "Save"}
        ' Insert returns 1 when the receipt is saved, so a failed save stops the test here. No
        ' transport or extra fee lines are sent.
        Assert.Equal(1, Fee_TransactionClass.Insert(lines, vouchers, New List(Of Transport_FeeClass_Properties), New List(Of Extra_FeeClass_Properties), main, Nothing, con))
        Return no
    End Function

    Private Function ConcessionIds(ByVal adminNo As Integer) As Integer()
        ' The student's own instalment IDs ordered by fee, then instalment. For S2, who only has
        ' its own Tuition, index 0 is Tuition 1 at 800.
        Return Table("Select ID from Adm_ClassFee_Concession where adminNo=" & adminNo & " order by feeId, instno").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray()
    End Function

    Private Function ClassFeeId(ByVal cls As String, ByVal feeId As Integer, ByVal instno As Integer) As Integer
        ' ID of one class instalment; Scalar throws if the class has no such instalment.
        Return CInt(Scalar("Select ID from Adm_classfeemaster where classfor='" & cls & "' and feeId=" & feeId & " and instno=" & instno))
    End Function

    ''' <summary>
    ''' Classes I and II (section A), medium English (Setup > Settings), fees Tuition and Library with
    ''' their ledgers, students S1, S2 (class I) and S3 (class II); class I pays Tuition in three
    ''' instalments of 1000 and Library once 600, class II Tuition in two of 1500.
    ''' </summary>
    Private Function Setup() As MainMenuForm
        ' Steps run in order because the fee rows below need the classes, section, fees and
        ' ledgers to exist first.
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim settings As frmschoolname = OpenFromMenu(Of frmschoolname)(menu, "Setup", "Settings")
        ' Every fee row made later uses medium "English", so the school's medium is set to match
        ' before anything else; Button6 stores it.
        settings.txtmedium.Text = "English"
        settings.Button6.PerformClick()
        settings.Dispose()
        Dim cls As DataSet = ClsClass.GetClasses()
        ' Classes and sections are added as rows to the datasets read back and then saved whole.
        cls.Tables(0).Rows.Add("I") : cls.Tables(0).Rows.Add("II")
        ClsClass.SaveClasses(cls)
        Dim sec As DataSet = ClsClass.GetSections()
        sec.Tables(0).Rows.Add("A")
        ClsClass.SaveSections(sec)
        ' Tuition gets order 1 and Library 2.
        TuitionId = AddFee("Tuition", 1) : LibraryId = AddFee("Library", 2)
        ' SubHeadsClass.Insert gives no number back, so each ledger's SHNo is read by the name
        ' AddFee gave it.
        TuitionLedger = CInt(Scalar("Select SHNo from subheads where SHName='Tuition'"))
        LibraryLedger = CInt(Scalar("Select SHNo from subheads where SHName='Library'"))
        S1 = AddStudent("S1", "Asha", "I") : S2 = AddStudent("S2", "Ravi", "I") : S3 = AddStudent("S3", "Mina", "II")
        ' Class I Tuition: three instalments of 1000, so 3000 a year, due 1 June, 1 October and 1
        ' February.
        ClassFee("I", TuitionId, TuitionLedger, 1000, New Date(2026, 6, 1), New Date(2026, 10, 1), New Date(2027, 2, 1))
        ClassFee("I", LibraryId, LibraryLedger, 600, New Date(2026, 6, 1))
        ' Class II Tuition: 2 × 1500 = 3000; class II has no Library fee.
        ClassFee("II", TuitionId, TuitionLedger, 1500, New Date(2026, 6, 1), New Date(2026, 12, 1))
        Return menu
    End Function

    ''' <summary>S2's (or the given student's) own fee structure through frmClassFeeConcessionMasterNew: Tuition by quarter, 2400 a year; with library, also Library by quarter, 1500 a year from 01/07/2026.</summary>
    Private Function StudentStructure(ByVal menu As MainMenuForm, Optional ByVal admNo As String = "S2", Optional ByVal library As Boolean = False) As frmClassFeeConcessionMasterNew
        ' Works on row 0 of the three grids, whose columns are named after the fees.
        Dim f As frmClassFeeConcessionMasterNew = OpenFromMenu(Of frmClassFeeConcessionMasterNew)(menu, "Fees", "Student Fee Structure")
        f.AdminNoTextBox.Text = admNo
        ' Leaving the admission box looks the student up, sets the class and loads the grids; the
        ' cells below are written only after that load.
        Raise(f.AdminNoTextBox, "OnLeave")
        ' "Quarter" at 2400 a year from 1 June is saved as three instalments of 800 (2400 / 3),
        ' due 1 June, 1 October and 1 February, as the structure test checks.
        CType(f.FeeParticularsDataGridView.DataSource, DataTable).Rows(0)("Tuition") = "Quarter"
        CType(f.FeeParticulars_FeeAnumDataGridView.DataSource, DataTable).Rows(0)("Tuition") = 2400
        CType(f.FeeParticulars_DueDateDataGridView.DataSource, DataTable).Rows(0)("Tuition") = New Date(2026, 6, 1)
        If library Then
            CType(f.FeeParticularsDataGridView.DataSource, DataTable).Rows(0)("Library") = "Quarter"
            CType(f.FeeParticulars_FeeAnumDataGridView.DataSource, DataTable).Rows(0)("Library") = 1500
            CType(f.FeeParticulars_DueDateDataGridView.DataSource, DataTable).Rows(0)("Library") = New Date(2026, 7, 1)
        End If
        ' The form is returned undisposed so callers can read its message and grids or save again;
        ' those that don't need it dispose it.
        f.SaveButton.PerformClick()
        Return f
    End Function

    ''' <summary>Setup, S2's structure and the two receipts of 15/06/2026.</summary>
    Private Function WithReceipts() As MainMenuForm
        Dim menu As MainMenuForm = Setup()
        ' Only S2 gets its own structure here; S1 and S3 stay on their class fees.
        StudentStructure(menu).Dispose()
        ' S1 pays Tuition 1 and Library (1600) less a concession of 100; S2 pays its first quarter (800).
        Receipt(S1, "I", "Adm_classfeemaster", 100, ClassFeeId("I", TuitionId, 1), ClassFeeId("I", LibraryId, 1))
        ' S2 pays from its own instalment table: the first own instalment, 800, with no
        ' concession.
        Receipt(S2, "I", "Adm_ClassFee_Concession", 0, ConcessionIds(S2)(0))
        Return menu
    End Function

    <Fact>
    Public Sub StudentFeeStructureSavesInstalmentsAndAccount()
        ' With Library as well, S2 has Tuition 2400 and Library 1500 a year.
        Dim f As frmClassFeeConcessionMasterNew = StudentStructure(Setup(), library:=True)
        Assert.Equal("Fee Details Saved", f.MessageLabel.Text)
        Assert.Equal("I", f.ClassComboBox.Text)
        ' 2400 + 1500 = 3900.
        Assert.Equal("3900", f.TotalFeesTextBox.Text)
        Assert.Equal("Quarter", CType(f.FeeParticularsDataGridView.DataSource, DataTable).Rows(0)("Tuition"))
        Dim insts As DataTable = Table("Select instno, duedt, amt from Adm_ClassFee_Concession where adminNo=" & S2 & " and feeId=" & TuitionId & " order by instno")
        Assert.Equal({New Date(2026, 6, 1), New Date(2026, 10, 1), New Date(2027, 2, 1)}, insts.Rows.Cast(Of DataRow)().Select(Function(r) CDate(r("duedt"))).ToArray())
        ' Each quarterly Tuition instalment is 2400 / 3 = 800.
        Assert.All(insts.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(800.0, CDbl(r("amt"))))
        ' Saving also writes the account row tying S2's Tuition to the Tuition ledger.
        Assert.Equal(TuitionLedger, CInt(Scalar("Select accountId from FeeMasterAccounts_Concession where adminNo=" & S2 & " and feeId=" & TuitionId)))
        ' Library, now paid once, keeps one instalment, though Tuition is saved before it.
        CType(f.FeeParticularsDataGridView.DataSource, DataTable).Rows(0)("Library") = "Annual"
        f.SaveButton.PerformClick()
        Assert.Equal(1, CInt(Scalar("Select count(*) from Adm_ClassFee_Concession where adminNo=" & S2 & " and feeId=" & LibraryId)))
        Assert.Equal(3, CInt(Scalar("Select count(*) from Adm_ClassFee_Concession where adminNo=" & S2 & " and feeId=" & TuitionId)))
        ' Read back on a month-first machine, Library's due date is still 1 July.
        InCulture("en-US", Sub()
                               ' Leaving the admission box again reloads the grids from the saved
                               ' rows, so this reads back the stored date under the month-first
                               ' culture.
                               Raise(f.AdminNoTextBox, "OnLeave")
                               Assert.Equal(New Date(2026, 7, 1), CType(f.FeeParticulars_DueDateDataGridView.DataSource, DataTable).Rows(0)("Library"))
                           End Sub)
        ' A fee whose instalments have no account row is saved again without one.
        Sql("delete from FeeMasterAccounts_Concession where adminNo=? and feeId=?", S2, LibraryId).ExecuteNonQuery()
        ' Reloaded after the account row is deleted, so the save below starts from a fee with
        ' instalments but no account.
        Raise(f.AdminNoTextBox, "OnLeave")
        CType(f.FeeParticularsDataGridView.DataSource, DataTable).Rows(0)("Library") = "BiMonth"
        f.SaveButton.PerformClick()
        ' The new period replaces the single Library instalment with two.
        Assert.Equal(2, CInt(Scalar("Select count(*) from Adm_ClassFee_Concession where adminNo=" & S2 & " and feeId=" & LibraryId)))
    End Sub

    <Fact>
    Public Sub ConcessionDetailsChangeAnInstalmentsDate()
        Dim menu As MainMenuForm = Setup()
        StudentStructure(menu).Dispose()
        ' The details form reads its class, medium, fee and student from these properties when
        ' shown, so they are set before Show.
        Dim details As New frmClassFeeConcessionDetails With {.ClassName = "I", .Medium = "English", .FeeId = TuitionId, .AdminNo = S2}
        details.Show()
        Assert.Equal(3, details.InstsDataGridView.Rows.Count)
        ' The second instalment; on this grid cell 0 holds the instalment number, cell 1 the due
        ' date and cell 3 the row ID.
        Dim row As DataGridViewRow = details.InstsDataGridView.Rows(1)
        ' Concession True makes the change land in the student's own table,
        ' Adm_ClassFee_Concession, as the last assertion reads it.
        Dim modify As New ClassFeeInstModifyForm With {.Id = CInt(row.Cells(3).Value), .InstNo = CInt(row.Cells(0).Value), .tDate = CDate(row.Cells(1).Value), .Concession = True}
        modify.Show()
        Assert.Equal("2", modify.InstNoTextBox.Text)
        modify.tDateTimePicker.Value = New Date(2026, 11, 5)
        modify.ModifyButton.PerformClick()
        ' A successful modify closes with DialogResult.OK.
        Assert.Equal(DialogResult.OK, modify.DialogResult)
        Assert.Equal(New Date(2026, 11, 5), CDate(Scalar("Select duedt from Adm_ClassFee_Concession where ID=" & CInt(row.Cells(3).Value))))
    End Sub

    <Fact>
    Public Sub ClassFeeConcessionSavesEqualInstalments()
        Dim menu As MainMenuForm = Setup()
        Dim f As ClassFeeConcessionMasterForm = OpenFromMenu(Of ClassFeeConcessionMasterForm)(menu, "Fees", "Class Fee Concession")
        ' Library for S3, whose class II has no Library fee of its own.
        f.FeeNameComboBox.SelectedValue = LibraryId
        f.AdminNoTextBox.Text = "S3"
        Raise(f.AdminNoTextBox, "OnLeave")
        ' Leaving the admission box fills in the student's class.
        Assert.Equal("II", f.ClassComboBox.Text)
        f.NoofInstTextBox.Text = "2"
        f.FirstInstDatePicker.Value = New Date(2026, 7, 1)
        ' The account fee and the instalment amount are both set to 250.
        CType(f.AccountsDataGridView.DataSource, DataTable).Rows(0)("fee") = 250
        f.InstAmountTextBox.Text = "250"
        f.SaveButton.PerformClick()
        Assert.Equal("Fee Details Saved", f.MessageLabel.Text)
        Assert.Equal(2, f.InstsDataGridView.Rows.Count)
        ' With two instalments from 1 July 2026, the second falls on 1 January 2027, six months
        ' later.
        Assert.Equal(New Date(2027, 1, 1), CDate(Scalar("Select duedt from Adm_ClassFee_Concession where adminNo=" & S3 & " and instno=2")))
        Assert.Equal(250.0, CDbl(Scalar("Select fee from FeeMasterAccounts_Concession where adminNo=" & S3 & " and accountId=" & LibraryLedger)))
    End Sub

    <Fact>
    Public Sub FeeSettingsSetTheNextReceiptNumber()
        Dim menu As MainMenuForm = Setup()
        Dim f As FeeSettingsForm = OpenFromMenu(Of FeeSettingsForm)(menu, "Fees", "Fee Settings")
        ' With no receipts yet, the number starts at 1.
        Assert.Equal("1", f.ReceiptNoTextBox.Text)
        f.ReceiptNoTextBox.Text = "100"
        ' Month-Day-ReceiptNo is the format selected on opening.
        Assert.True(f.ReceiptFormatListView.SelectedItems(0).Text = "Month-Day-ReceiptNo")
        For Each item As ListViewItem In f.ReceiptFormatListView.Items
            ' Exactly one item is left selected, Day-ReceiptNo.
            item.Selected = (item.Text = "Day-ReceiptNo")
        Next
        ' Button3 saves the settings and closes the form.
        f.Button3.PerformClick()
        Assert.True(f.IsDisposed)
        ' The prefix comes from today's date, not from PayDay, so the expected value is built from
        ' Date.Now.
        Dim dd As String = Date.Now.ToString("dd")
        Assert.Equal(dd & "-100", Fee_TransactionClass.GetMaxReceiptNo(Year))
        Receipt(S3, "II", "Adm_classfeemaster", 0, ClassFeeId("II", TuitionId, 1))
        ' One saved receipt moves the next number from 100 to 101 under the same prefix.
        Assert.Equal(dd & "-101", Fee_TransactionClass.GetMaxReceiptNo(Year))
    End Sub

    ''' <summary>Student Receipts of S1 shown, its receipt (1500 after a concession of 100) current.</summary>
    Private Function StudentReceipts(ByVal menu As MainMenuForm) As FeeTransViewForm
        Dim f As FeeTransViewForm = OpenFromMenu(Of FeeTransViewForm)(menu, "Fees", "Student Receipts")
        f.AdminNoTextBox.Text = "S1"
        Raise(f.AdminNoTextBox, "OnLeave")
        f.ShowButton.PerformClick()
        ' The print and delete menu items act on the current row, so the first receipt is made
        ' current.
        f.FeeDataGridView.CurrentCell = f.FeeDataGridView.Rows(0).Cells(0)
        Return f
    End Function

    <Fact>
    Public Sub StudentReceiptsShowLinesAndDelete()
        Dim f As FeeTransViewForm = StudentReceipts(WithReceipts())
        Dim receipts As DataTable = CType(f.FeeDataGridView.DataSource, DataSet).Tables("FeeTransactions")
        ' The table holds two rows for S1's one receipt; after the delete below only one remains.
        Assert.Equal(2, receipts.Rows.Count)
        ' 1000 + 600 − 100 = 1500.
        Assert.Equal(1500.0, CDbl(receipts.Rows(0)("Amount")))
        Assert.Equal(100.0, CDbl(receipts.Rows(0)("Concession")))
        ' Details: the lines of the receipt.
        Dim lines As DataTable = Nothing
        ' Registered before the click, because the details form opens modally and would block the
        ' test; the handler keeps its lines and closes it.
        WhenShown(Function(x) TypeOf x Is FeeTransViewDetailsForm, Sub(x)
                                                                         lines = CType(x, FeeTransViewDetailsForm).myFeesData
                                                                         x.Close()
                                                                     End Sub)
        ' OnCellContentClick is protected, so it is reached by reflection on the grid, as a click
        ' on column 3 of the first row.
        GetType(GridFix.EntryGrid).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.FeeDataGridView, {New DataGridViewCellEventArgs(3, 0)})
        ' The concession shows as a negative line and the last row totals them: 1000 + 600 − 100 =
        ' 1500.
        Assert.Equal({"Tuition 1000", "Library 600", "Concession -100", "Total: 1500"}, lines.Rows.Cast(Of DataRow)().Select(Function(r) r("Particulars") & " " & r("Fee")).ToArray())
        Dim no As String = CStr(Scalar("Select receiptNo from fee_trans_main where admin_no=" & S1))
        ' The total row carries the same "Receipt" narration the vouchers were written with.
        Assert.Equal("Receipt " & no, lines.Rows(3)("MonthName"))
        ' Reprint: the receipt goes to Report.txt and the printer.
        Assert.Same(f.ContextMenuStrip1, f.FeeDataGridView.ContextMenuStrip)
        f.PRINTToolStripMenuItem.PerformClick()
        ' The reprint is read back from the Report.txt file the form writes.
        Dim printed As String = IO.File.ReadAllText(AppFile("Report.txt"))
        Assert.Contains("Fee Receipt", printed)
        Assert.Matches("Receipt Amount +1500", printed)
        Assert.Contains("Receipt No: " & no, printed)
        ' Deletes the current receipt: its main row, its lines and its vouchers.
        f.DELETEToolStripMenuItem.PerformClick()
        Assert.Equal(0, CInt(Scalar("Select count(*) from fee_trans_main where admin_no=" & S1)))
        Assert.Equal(0, CInt(Scalar("Select count(*) from fee_transaction where admin_No=" & S1)))
        ' Of the three cash vouchers (two from S1's receipt, one from S2's), only S2's remains: 3
        ' − 2 = 1.
        Assert.Equal(1, CInt(Scalar("Select count(*) from Vouchers")))
        ' The grid is refreshed after the delete.
        Assert.Equal(1, CType(f.FeeDataGridView.DataSource, DataSet).Tables("FeeTransactions").Rows.Count)
    End Sub

    <Fact>
    Public Sub ConcessionDetailsDeleteOneInstalment()
        Dim menu As MainMenuForm = Setup()
        StudentStructure(menu).Dispose()
        Dim details As New frmClassFeeConcessionDetails With {.ClassName = "I", .Medium = "English", .FeeId = TuitionId, .AdminNo = S2}
        details.Show()
        ' The third instalment is made current; the delete acts on the current row.
        details.InstsDataGridView.CurrentCell = details.InstsDataGridView.Rows(2).Cells(0)
        ' Answering replies Yes to the confirmation the delete asks for.
        Answering(Sub() details.DeleteToolStripMenuItem.PerformClick(), DialogResult.Yes)
        Assert.Equal(2, details.InstsDataGridView.Rows.Count)
        ' S2 had three own Tuition instalments; one is gone.
        Assert.Equal(2, CInt(Scalar("Select count(*) from Adm_ClassFee_Concession where adminNo=" & S2)))
        ' The class's own instalments stay.
        Assert.Equal(3, CInt(Scalar("Select count(*) from Adm_classfeemaster where classfor='I' and feeId=" & TuitionId)))
    End Sub

    <Fact>
    Public Sub DailyCollectionWithChosenColumns()
        Dim menu As MainMenuForm = WithReceipts()
        Dim f As FeeDailyTransForm = OpenFromMenu(Of FeeDailyTransForm)(menu, "Fees", "Daily Collection")
        f.tDateTimePicker.Value = PayDay
        f.ShowButton.PerformClick()
        Dim dt As DataTable = CType(f.DailyFeesDataGridView.DataSource, DataTable)
        ' One row each for S1 and S2, plus the totals row.
        Assert.Equal(3, dt.Rows.Count)
        Dim s1Row As DataRow = dt.Select("AdminNo='S1'")(0)
        ' S1's line shows each fee, the concession and the net amount: 1000 + 600 − 100 = 1500.
        Assert.Equal({1000.0, 600.0, 100.0, 1500.0}, {CDbl(s1Row("Tuition")), CDbl(s1Row("Library")), CDbl(s1Row("Concession")), CDbl(s1Row("Amount"))})
        Assert.Equal(800.0, CDbl(dt.Select("AdminNo='S2'")(0)("Amount")))
        ' 1500 + 800 = 2300.
        Assert.Equal(2300.0, CDbl(dt.Select("StudentName='Totals:'")(0)("Amount")))
        ' Set before the checkbox is ticked, since ticking it opens the column chooser modally;
        ' the handler checks only three columns and applies them.
        WhenShown(Function(x) TypeOf x Is FeeDailyTransReqColumnsForm,
                  Sub(x)
                      Dim cols As FeeDailyTransReqColumnsForm = CType(x, FeeDailyTransReqColumnsForm)
                      For Each item As ListViewItem In cols.ColumnsListView.Items
                          item.Checked = {"AdminNo", "StudentName", "Amount"}.Contains(item.Text)
                      Next
                      cols.ShowButton.PerformClick()
                  End Sub)
        f.ReqColumnsCheckBox.Checked = True
        ' The choice is saved under the report name DailyFeeStatement as a comma-terminated list.
        Assert.Equal("AdminNo,StudentName,Amount,", ColumnsClass.GetColumns("DailyFeeStatement"))
        ' Kept for the next time the form opens.
        f.Dispose()
        ' A new instance of the form reads the saved choice back.
        f = OpenFromMenu(Of FeeDailyTransForm)(menu, "Fees", "Daily Collection")
        f.tDateTimePicker.Value = PayDay
        f.ShowButton.PerformClick()
        Assert.Equal({"AdminNo", "StudentName", "Amount"}, f.DailyFeesDataGridView.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).ToArray())
    End Sub

    <Fact>
    Public Sub ClassWiseDuesOfAClass()
        Dim menu As MainMenuForm = WithReceipts()
        Dim f As ClassWiseStudentDuesForm = OpenFromMenu(Of ClassWiseStudentDuesForm)(menu, "Fees", "Class Wise Dues")
        ' The from-month starts at 1 April 2026.
        Assert.Equal(New Date(2026, 4, 1), f.FromMonthPicker.Value.Date)
        ' Classes are listed as class-section, so "I-A".
        f.ClassComboBox.SelectedIndex = f.ClassComboBox.FindStringExact("I-A")
        f.ToMonthPicker.Value = New Date(2027, 3, 31)
        f.ShowButton.PerformClick()
        Dim dt As DataTable = CType(f.DuesDataGridView.DataSource, DataTable)
        ' S1 owes Tuition 2 and 3; S2 the class's fees (its own structure is not read here).
        Assert.Equal(2000.0, CDbl(dt.Select("AdminNo='S1'")(0)("Total Fee")))
        ' 3000 Tuition + 600 Library = 3600. S2's receipt was against its own instalment, so
        ' nothing is taken off the class fees.
        Assert.Equal(3600.0, CDbl(dt.Select("AdminNo='S2'")(0)("Total Fee")))
        Dim totals As DataRow = dt.Select("StudentName='Totals:'")(0)
        ' Tuition 2000 + 3000 = 5000, Library 0 + 600 = 600, and the total is 5600.
        Assert.Equal({5000.0, 600.0, 5600.0}, {CDbl(totals("Tuition")), CDbl(totals("Library")), CDbl(totals("Total Fee"))})
        ' Saving a column choice directly takes effect at the next Show.
        ColumnsClass.Insert_Modify(New Columns_Properties With {.ReportName = "DuesStatement", .Columns = "AdminNo,StudentName,Total Fee,"})
        f.ShowButton.PerformClick()
        Assert.Equal({"AdminNo", "StudentName", "Total Fee"}, f.DuesDataGridView.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).ToArray())
    End Sub

    <Fact>
    Public Sub ConsolidatedPendingFeesOfTheYear()
        Dim menu As MainMenuForm = WithReceipts()
        Dim f As ConsolidatedFeeForm = OpenFromMenu(Of ConsolidatedFeeForm)(menu, "Fees", "Consolidated Fee")
        f.FromMonthPicker.Value = New Date(2026, 4, 1)
        f.ToMonthPicker.Value = New Date(2027, 3, 1)
        f.ShowButton.PerformClick()
        ' Each row is flattened to its cell values joined by "|".
        Dim rows As String() = CType(f.FeesDataGridView.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
        ' Class I Tuition: S1 at the class fee (3000) and S2 at its own (2400); received 1000 + 800.
        Assert.Equal({"I|Tuition|5400|1800|3600", "|Library|600|600|0", "II|Tuition|3000|0|3000", "|Totals:|9000|2400|6600"}, rows)
    End Sub

    <Fact>
    Public Sub DuesOfAStudentLeaveOutWhatIsPaid()
        Dim menu As MainMenuForm = WithReceipts()
        Dim accounts As DataTable = Nothing
        ' Class-fee dues up to 31 March 2027; the account rows of the fees still due come back
        ' through the accounts argument.
        Dim dues As List(Of FeeParticularsClass_Properties) = Fee_TransactionClass.GetFeeDuesByStudent(S1, "No", "I", "English", Year, New Date(2027, 3, 31), True, accounts)
        ' Tuition 1 and Library were paid on S1's receipt, so only Tuition 2 and 3 remain.
        Assert.Equal({"Tuition 2 1000", "Tuition 3 1000"}, dues.Select(Function(d) d.FeeName & " " & d.instno & " " & d.amt).ToArray())
        ' Only Tuition is still due, so the one account row left is the Tuition ledger's.
        Assert.Equal(TuitionLedger, CInt(accounts.Rows.Cast(Of DataRow)().Single()("accountId")))
        ' Own-structure dues of S2; the same accounts variable is overwritten.
        Dim own As List(Of FeeParticularsConcessionClass_Properties) = Fee_TransactionClass.GetFeeDuesByStudentConcession(S2, "No", "I", "English", Year, New Date(2027, 3, 31), True, accounts)
        ' Of S2's three own instalments of 800, the first was paid.
        Assert.Equal({800.0, 800.0}, own.Select(Function(d) d.amt).ToArray())
        Assert.Equal(TuitionLedger, CInt(accounts.Rows.Cast(Of DataRow)().Single()("accountId")))
        ' FindRecord tells whether the student has a receipt on the date: S1 has one, S3 none.
        Assert.True(Fee_TransactionClass.FindRecord(S1, PayDay))
        Assert.False(Fee_TransactionClass.FindRecord(S3, PayDay))
    End Sub

    <Fact>
    Public Sub OpenConcessionIsSettledByTheNextReceipt()
        Dim menu As MainMenuForm = Setup()
        ' An open concession with no receipt number.
        Assert.Equal(1, ConcessionsClass.Insert(New Concessions_Properties With {.admin_No = S3, .tDate = New Date(2026, 6, 1), .concessionAmount = 250, .remarks = "Merit", .academicyear = Year}))
        ' A second concession for S3 while the first is still open gives −1.
        Assert.Equal(-1, ConcessionsClass.Insert(New Concessions_Properties With {.admin_No = S3, .tDate = New Date(2026, 6, 2), .concessionAmount = 10, .remarks = "", .academicyear = Year}))
        Dim remarks As String = ""
        ' The open amount is returned, and its remarks come back through the ByRef argument.
        Assert.Equal(250.0, ConcessionsClass.GetConcessionAmount(S3, PayDay, Year, remarks))
        Assert.Equal("Merit", remarks)
        ' The receipt takes the open concession (RecordType other than "Save").
        Dim lines As New List(Of Fee_TransactionClass_Properties) From {
            New Fee_TransactionClass_Properties With {.admin_No = S3, .grp = "No", .classfor = "II", .feeId = TuitionId, .medium = "English", .academicyear = Year, .instno = 1, .amt = 1500, .tDate = PayDay, .ParticularId = ClassFeeId("II", TuitionId, 1)}}
        Dim no As String = Fee_TransactionClass.GetMaxReceiptNo(Year)
        Dim main As New fee_trans_main_Properties With {.admin_no = S3, .tDate = PayDay, .payMode = "Cash", .chqDDNo = "", .chqDDDate = PayDay, .receiptNo = no}
        Dim con As New Concessions_Properties With {.admin_No = S3, .tDate = PayDay, .recDate = PayDay, .concessionAmount = 250, .receiptNo = no, .RecordType = "Modify"}
        ' Only the fee line and main are sent; there are no vouchers.
        Assert.Equal(1, Fee_TransactionClass.Insert(lines, New List(Of VouchersClass_Properties), New List(Of Transport_FeeClass_Properties), New List(Of Extra_FeeClass_Properties), main, Nothing, con))
        ' The open concession now carries this receipt's number.
        Assert.Equal(no, ConcessionsClass.GetConcessionsByAdminNo(S3, Year).Rows(0)("receiptNo"))
        ' Once settled, nothing is left open.
        Assert.Equal(0.0, ConcessionsClass.GetConcessionAmount(S3, PayDay, Year, remarks))
        Dim paid As DataTable = Fee_TransactionClass.GetPaidListByStudent(S3, Year).Tables("FeeTransactions")
        ' 1500 − 250 = 1250.
        Assert.Equal(1250.0, CDbl(paid.Rows(0)("Amount")))
    End Sub

    <Fact>
    Public Sub ExtraFeeIsDueUntilAReceiptSettlesIt()
        Dim menu As MainMenuForm = Setup()
        ' A running extra fee of 300 for S1, due 10 July.
        Extra_FeeClass.Insert_ExtraFeeDetails(New List(Of Extra_FeeClass_Properties) From {
            New Extra_FeeClass_Properties With {.adminNo = S1, .dueDate = New Date(2026, 7, 10), .status = "Running", .particulars = "Excursion", .academicYear = Year, .amount = 300}})
        Assert.Equal(1, Extra_FeeClass.GetStudents("I", "A", Year).Rows.Count)
        ' Found by a due date inside July.
        Assert.Equal("Excursion", Extra_FeeClass.GetStudentsByMonth("I", "A", Year, New Date(2026, 7, 1), New Date(2026, 7, 31)).Rows(0)("particulars"))
        Dim due As DataTable = Extra_FeeClass.GetFeeDueExtraMonths(S1, Year, New Date(2026, 7, 31))
        ' The due row's ID, with the amount raised to 350.
        Dim extra As New Extra_FeeClass_Properties With {.ID = CInt(due.Rows(0)("ID")), .status = "Running", .particulars = "Excursion", .amount = 350}
        Assert.Equal(1, Extra_FeeClass.Modify_SingleRecord(extra))
        Dim main As New fee_trans_main_Properties With {.admin_no = S1, .tDate = New Date(2026, 7, 20), .payMode = "Cash", .chqDDNo = "", .chqDDDate = PayDay, .receiptNo = Fee_TransactionClass.GetMaxReceiptNo(Year), .academicyear = Year}
        ' A receipt made of the extra fee alone; the concession record carries only RecordType
        ' "Save".
        Fee_TransactionClass.Insert(New List(Of Fee_TransactionClass_Properties), New List(Of VouchersClass_Properties), New List(Of Transport_FeeClass_Properties),
                                    New List(Of Extra_FeeClass_Properties) From {extra}, main, Nothing, New Concessions_Properties With {.RecordType = "Save"})
        ' Being in a receipt marks the extra fee Completed.
        Assert.Equal("Completed", Extra_FeeClass.GetExtraFeeMonths("S1", Year).Rows(0)("status"))
        Assert.Equal(0, Extra_FeeClass.GetFeeDueExtraMonths(S1, Year, New Date(2026, 7, 31)).Rows.Count)
        ' The receipt shows the modified amount, 350, not the original 300.
        Assert.Equal(350.0, CDbl(Fee_TransactionClass.GetPaidListByStudent(S1, Year).Tables("FeeTransactions").Rows(0)("Amount")))
        ' Once settled, the extra fee is not deleted: the call gives −1.
        Assert.Equal(-1, Extra_FeeClass.Delete_ExtraFeeByStudent(S1, Year))
        ' Deleting the receipt in Student Receipts makes the extra fee due again.
        StudentReceipts(menu).DELETEToolStripMenuItem.PerformClick()
        ' The delete sets the extra fee back to Running.
        Assert.Equal("Running", Extra_FeeClass.GetExtraFeeMonths("S1", Year).Rows(0)("status"))
    End Sub

    <Fact>
    Public Sub IntimationSlipsFromTheFeesMenu()
        Dim menu As MainMenuForm = WithReceipts()
        ' Removed first, so the checks below only see files this test writes.
        IO.File.Delete(AppFile("Report.pdf")) : IO.File.Delete(AppFile("IntimationSlips.doc"))
        ' A mistyped date asks for nothing more and makes no slips.
        For Each format As String In {"", "PDF", "Word"}
            ' Answers to the prompts in the order they come. For the "" pass, the to-date has
            ' month 13, which is invalid.
            Dim typed As New Queue(Of String)({"I", "A", "01/04/2026", If(format = "", "31/13/2027", "31/03/2027"), "FEE DUES", "Note 1", "Principal", format})
            Dialogs(Sub(f)
                        ' Each prompt has exactly one TextBox; the next queued answer goes into
                        ' it.
                        f.Controls.OfType(Of TextBox)().Single().Text = typed.Dequeue()
                        f.DialogResult = DialogResult.OK
                    End Sub, Sub() menu.MenuStrip1.Items.Cast(Of ToolStripMenuItem)().First(Function(i) i.Text = "Fees").DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Fee Intimation Slips").PerformClick())
            ' Eight answers were queued and four are left, so only four prompts came, up to the
            ' bad date, and no PDF was made.
            If format = "" Then Assert.Equal(4, typed.Count) : Assert.False(IO.File.Exists(AppFile("Report.pdf")))
        Next
        ' The PDF pass wrote a file starting with the PDF header.
        Assert.StartsWith("%PDF", IO.File.ReadAllText(AppFile("Report.pdf")))
        ' The Word pass wrote the slips as a .doc file.
        Dim doc As String = IO.File.ReadAllText(AppFile("IntimationSlips.doc"))
        Assert.Contains("FEE DUES", doc)
        ' S1 owes Tuition 2 and 3, S2 its own Tuition 2 and 3: one slip each.
        Assert.Contains("Asha", doc)
        Assert.Contains("Ravi", doc)
    End Sub

    ' The old-style fee screens read the receipts and class fees through the names SMGS.sql joins.

    <Fact>
    Public Sub FeeCollectionsShowTheReceipts()
        Dim menu As MainMenuForm = WithReceipts()
        Dim view As frmfeeTransView = OpenFromMenu(Of frmfeeTransView)(menu, "Fees", "Fee Collections")
        ' The search type takes effect when the list box is left.
        view.ListBox1.SelectedItem = "Fee Between Dates"
        Raise(view.ListBox1, "OnLeave")
        view.dtfr.Value = New Date(2026, 6, 1) : view.dtto.Value = New Date(2026, 6, 30)
        view.ButSearch.PerformClick()
        ' S1's Tuition 1000 and Library 600 less the concession of 100, and S2's 800.
        Assert.Equal("2300", view.txtt.Text)
        view.cmbaccounts.SelectedItem = "Tuition"
        view.ButSearch.PerformClick()
        ' Filtered to the Tuition account: 1000 + 800 = 1800.
        Assert.Equal("1800", view.txtt.Text)
        ' The first listed receipt is S1's.
        Assert.Equal(Scalar("Select receiptNo from fee_trans_main where admin_no=" & S1), view.ListView3.Items(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub FeeReportShowsWhatIsStillDue()
        Dim menu As MainMenuForm = WithReceipts()
        Dim f As frmFeeReport = OpenFromMenu(Of frmFeeReport)(menu, "Fees", "Fee Report")
        ' Every combo is set; without them the form asks for the missing fields, as
        ' FeeReportOffersTheLoginYearAndAsksForTheRest shows.
        f.cmbgrp.Text = "No" : f.cmbclass.Text = "I" : f.cmbsec.Text = "A" : f.cmbmedium.Text = "English"
        f.cmbreptype.Text = "SectionWise Dues"
        ' Up to 31 December 2026.
        f.dttill.Value = New Date(2026, 12, 31)
        f.Button1.PerformClick()
        Dim s1 As DataRow = CType(f.DataGridView1.DataSource, DataTable).Select("AdmNo='S1'")(0)
        ' Tuition 2, due 1 October, is owed; Tuition 3, due 1 February 2027, falls after the date.
        ' Library is paid.
        Assert.Equal({1000.0, 0.0, 1000.0}, {CDbl(s1("Tuition")), CDbl(s1("Library")), CDbl(s1("TOTAL"))})
        ' The summary printed with no Show of its own is built for the print.
        f.cmbreptype.Text = "Total Dues Summary"
        ' Deleted so the check below reads only this print.
        IO.File.Delete(AppFile("Report.txt"))
        ' Button3 prints the chosen summary without Show having been clicked first.
        f.Button3.PerformClick()
        Assert.Contains("GROUP", IO.File.ReadAllText(AppFile("Report.txt")))
    End Sub

    <Fact>
    Public Sub StudentPerformanceListsTheClassFees()
        Dim menu As MainMenuForm = WithReceipts()
        Dim f As frmStufeeTransView = OpenFromMenu(Of frmStufeeTransView)(menu, "Admissions", "Student Performance")
        f.txtadmin.Text = "S1"
        Raise(f.txtadmin, "OnLeave")
        ' Ticking CheckBox1 before Button4 lists the fees.
        f.CheckBox1.Checked = True
        f.Button4.PerformClick()
        Assert.Contains("Tuition", f.ListView3.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
        ' A month's working days are its days less its Sundays (27 in October 2026), under a Monday-first culture too.
        f.CheckBox1.Checked = False : f.CheckBox2.Checked = True
        f.Button4.PerformClick()
        ' Months are counted from the academic year's start date.
        Dim start As Date = CDate(Scalar("Select STDATE from academic where ACADEMIC='" & Year & "'"))
        For i As Integer = 0 To f.ListView1.Items.Count - 1
            Dim first As Date = New Date(start.Year, start.Month, 1).AddMonths(i)
            ' The expected count is every day of the month that is not a Sunday: October 2026 has
            ' 31 days and 4 Sundays, giving 27. DayOfWeek does not depend on the culture's first
            ' day of the week.
            Assert.Equal(Enumerable.Range(0, Date.DaysInMonth(first.Year, first.Month)).Count(Function(d) first.AddDays(d).DayOfWeek <> DayOfWeek.Sunday).ToString(), f.ListView1.Items(i).SubItems(1).Text)
        Next
    End Sub

    ' Plain slips of the fee screens.

    <Fact>
    Public Sub StudentReceiptsPrintTotalsTheAmounts()
        Dim menu As MainMenuForm = WithReceipts()
        ' A report printed before marks columns of its own to total: they are not this one's.
        Dim dayBook As DayBookForm = OpenFromMenu(Of DayBookForm)(menu, "Accounts", "Day Book")
        CType(dayBook.Controls.Find("tDateTimePicker", True)(0), DateTimePicker).Value = PayDay
        dayBook.PrintButton.PerformClick()
        StudentReceipts(menu).PrintButton.PerformClick()
        ' Both prints write Report.txt; this reads the receipts print, which came last.
        Dim lines As String() = IO.File.ReadAllLines(AppFile("Report.txt"))
        ' The totals line stands above the closing rule.
        Assert.Equal("1500", lines(Array.FindLastIndex(lines, Function(l) l.StartsWith("---")) - 1).Trim())
    End Sub

    <Fact>
    Public Sub DeletingAReceiptKeepsOtherVoucherTypes()
        Dim f As FeeTransViewForm = StudentReceipts(WithReceipts())
        ' A Payment voucher on the same day, beside the receipt's vouchers.
        VouchersClass.Insert(New VouchersClass_Properties With {.TransType = "Payment", .tDate = PayDay, .Debit = LibraryLedger, .Credit = 26, .Amount = 50,
                             .PaymentMode = "Cash", .BankName = "", .ChqDDNo = "", .ChqDDDate = PayDay, .Narration = "Books"})
        f.DELETEToolStripMenuItem.PerformClick()
        ' Only Receipt vouchers of the deleted receipt go; the Payment stays.
        Assert.Equal(1, CInt(Scalar("Select count(*) from Vouchers where transType='Payment'")))
    End Sub

    <Fact>
    Public Sub DailyCollectionPrintsTheChosenColumns()
        Dim menu As MainMenuForm = WithReceipts()
        ' Saved before the form opens, so the first Show already uses it.
        ColumnsClass.Insert_Modify(New Columns_Properties With {.ReportName = "DailyFeeStatement", .Columns = "AdminNo,StudentName,Amount,"})
        Dim f As FeeDailyTransForm = OpenFromMenu(Of FeeDailyTransForm)(menu, "Fees", "Daily Collection")
        f.tDateTimePicker.Value = PayDay
        f.ShowButton.PerformClick()
        f.PrintButton.PerformClick()
        ' The printed headers follow the chosen columns, including Student Name.
        Assert.Contains("Student Name", IO.File.ReadAllText(AppFile("Report.txt")))
        ColumnsClass.Insert_Modify(New Columns_Properties With {.ReportName = "DailyFeeStatement", .Columns = "AdminNo,Amount,"})
        ' Shown again so the new choice applies before printing.
        f.ShowButton.PerformClick()
        IO.File.Delete(AppFile("Report.txt"))
        f.PrintButton.PerformClick()
        ' S2's admission number and amount appear with only whitespace between them.
        Assert.Matches("S2\s+800", IO.File.ReadAllText(AppFile("Report.txt")))
    End Sub

    <Fact>
    Public Sub ClassWiseDuesPrint()
        Dim menu As MainMenuForm = WithReceipts()
        Dim f As ClassWiseStudentDuesForm = OpenFromMenu(Of ClassWiseStudentDuesForm)(menu, "Fees", "Class Wise Dues")
        ' Class I, section A, up to 31 March 2027, as in ClassWiseDuesOfAClass.
        f.ClassComboBox.SelectedIndex = f.ClassComboBox.FindStringExact("I-A")
        f.ToMonthPicker.Value = New Date(2027, 3, 31)
        f.ShowButton.PerformClick()
        f.PrintButton.PerformClick()
        Assert.Contains("Dues Statement", IO.File.ReadAllText(AppFile("Report.txt")))
        ' A saved choice without the name column, which holds the totals row's label.
        ColumnsClass.Insert_Modify(New Columns_Properties With {.ReportName = "DuesStatement", .Columns = "AdminNo,Total Fee,"})
        IO.File.Delete(AppFile("Report.txt"))
        f.PrintButton.PerformClick()
        ' The header comes before S2's row with its total of 3600; [\s\S] lets the match span
        ' lines.
        Assert.Matches("Total Fee[\s\S]*S2\s+3600", IO.File.ReadAllText(AppFile("Report.txt")))
    End Sub

    <Fact>
    Public Sub ConsolidatedFeeCountsEachOwnPlanOnce()
        Dim menu As MainMenuForm = Setup()
        ' S2 and then S1 each get their own Tuition of 2400.
        StudentStructure(menu).Dispose()
        StudentStructure(menu, "S1").Dispose()
        Dim f As ConsolidatedFeeForm = OpenFromMenu(Of ConsolidatedFeeForm)(menu, "Fees", "Consolidated Fee")
        f.FromMonthPicker.Value = New Date(2026, 4, 1)
        f.ToMonthPicker.Value = New Date(2027, 3, 1)
        f.ShowButton.PerformClick()
        Dim tuition As DataRow = CType(f.FeesDataGridView.DataSource, DataTable).Rows(0)
        Assert.Equal({"I", "Tuition", "4800"}, {tuition(0), tuition(1), tuition(2).ToString()})
    End Sub

    <Fact>
    Public Sub StudentFeeStructureAsksForTheStudent()
        Dim f As frmClassFeeConcessionMasterNew = OpenFromMenu(Of frmClassFeeConcessionMasterNew)(Setup(), "Fees", "Student Fee Structure")
        ' A class is chosen but no student is entered.
        f.ClassComboBox.Text = "I"
        f.SaveButton.PerformClick()
        Assert.Equal("Student Name required.", f.MessageLabel.Text)
    End Sub

    <Fact>
    Public Sub FeeReportOffersTheLoginYearAndAsksForTheRest()
        ' Only started as admin: no classes, fees or students exist.
        Dim f As frmFeeReport = OpenFromMenu(Of frmFeeReport)(StartAsAdmin(), "Fees", "Fee Report")
        ' The academic year is preselected.
        Assert.Equal(Year, f.cmbacademicyear.Text)
        f.cmbreptype.Text = "SectionWise Dues"
        f.Button1.PerformClick()
        ' With only the report type chosen, Show stops with this message.
        Assert.Equal("Please Select Above All Fields", f.MessageLabel.Text)
    End Sub

    <Fact>
    Public Sub InstalmentDateModifyCancels()
        ' No Concession flag is set.
        Dim modify As New ClassFeeInstModifyForm With {.Id = 1, .InstNo = 1, .tDate = PayDay}
        modify.Show()
        modify.CancelButton.PerformClick()
        ' Cancel closes and disposes the form.
        Assert.True(modify.IsDisposed)
    End Sub

End Class
