Imports System.Reflection
''' <summary>
''' Fees → Fee Collection: a student's dues up to the payment date are paid, saved as one receipt and
''' printed. The fee data (class I-A, fees Tuition and Library with their ledgers, students S1 on the
''' class's plan and S2 on a plan of its own) is entered through the program's own calls.
''' </summary>
Public Class FeeCollectionTests

    ''' <summary>
    ''' Academic year written on every student, instalment, transport and extra-fee row that Setup
    ''' creates, so all of them belong to the same year the collection reads.
    ''' </summary>
    Private Const Year As String = "2026-27"
    ''' <summary>
    ''' Payment date of every collection here: dues up to 15/06/2026 show, so class I's June
    ''' instalments and S2's May and June ones appear, while the October and February instalments
    ''' and the July bus month do not.
    ''' </summary>
    Private Shared ReadOnly PayDay As New Date(2026, 6, 15)
    ''' <summary>
    ''' Internal admission numbers returned by AddStudent, not the admission strings "S1"/"S2".
    ''' Instalment, transport, extra-fee and concession rows key on these, and Setup fills them anew
    ''' in each test.
    ''' </summary>
    Private S1, S2 As Integer

    ''' <summary>
    ''' Creates the ledger before the fee head, both under the same name, so that Ledger(name) can
    ''' find it by SHName. The new fee's Id is looked up by name, so with duplicate names the first
    ''' match wins.
    ''' </summary>
    Private Shared Function AddFee(ByVal name As String, ByVal order As Integer) As Integer
        ' Each fee ledger is a sub head under head 37, with an opening balance of 0 Cr.
        SubHeadsClass.Insert(New SubHeads_Properties With {.SHName = name, .hId = 37, .OPBal = 0, .OPBalType = "Cr"})
        FeeMasterClass.Insert(New FeeMasterClass_Properties With {.FeeName = name, .FeeFor = "All", .printName = name, .orderNo = order})
        Return FeeMasterClass.GetFeeList().First(Function(f) f.FeeName = name).Id
    End Function

    ''' <summary>
    ''' Reads SHNo from the first subheads row with that name; Rows(0) throws if no such ledger
    ''' exists.
    ''' </summary>
    Private Shared Function Ledger(ByVal name As String) As Integer
        Return CInt(StudentAdminClass.GetStudentsByQuery("Select SHNo from subheads where SHName='" & name & "'").Rows(0)(0))
    End Function

    ''' <summary>
    ''' Admits a student in class I-A for the year through StudentAdminClass.Insert and returns the
    ''' internal number that the other rows refer to.
    ''' </summary>
    Private Shared Function AddStudent(ByVal admNo As String, ByVal name As String) As Integer
        Dim s As New StudentAdminClass_Properties With {.admin_no1 = admNo, .academicyear = Year, .admindate = New Date(2026, 4, 1),
            .Admission_For = "I", .joinedclass = "I", .first_name = name, .middle_name = "", .last_name = "K", .gender = "Female",
            .dob = New Date(2018, 1, 1), .effect_date = New Date(2026, 4, 1), .grp = "No", .yea = "I", .sec = "A", .medium = "English",
            .category = "DayScholar", .status = "A", .rollNo = 1, .Photo = New Byte() {}}
        ' Fills each writable String property still left Nothing with "", so that Insert is never
        ' handed a null for a field the test does not set.
        For Each p As PropertyInfo In s.GetType().GetProperties()
            If p.PropertyType Is GetType(String) AndAlso p.GetValue(s) Is Nothing AndAlso p.CanWrite Then p.SetValue(s, "")
        Next
        StudentAdminClass.Insert(s)
        Return StudentAdminClass.GetAdminNoByAdmNo(admNo)
    End Function

    ''' <summary>Class I's instalments of one fee (FeeParticularsClass), or a student's own (FeeParticularsConcessionClass).</summary>
    Private Shared Sub Instalments(ByVal adminNo As Integer, ByVal feeId As Integer, ByVal ledgerNo As Integer, ByVal amt As Double, ByVal ParamArray dues() As Date)
        ' adminNo 0 selects the class plan, anything else the student's own plan. Instalment
        ' numbers run from 1 in the order the dates are given, and every instalment carries the
        ' same amt. The single accounts row ties the fee to its ledger with fee = amt.
        If adminNo = 0 Then
            FeeParticularsClass.Insert(dues.Select(Function(d, i) New FeeParticularsClass_Properties With {.grp = "No", .classfor = "I", .feeId = feeId, .medium = "English", .instno = i + 1, .duedt = d, .amt = amt, .academicyear = Year}).ToList(),
                New List(Of FeeParticularsAccountsClass_Properties) From {New FeeParticularsAccountsClass_Properties With {.grp = "No", .classfor = "I", .feeid = feeId, .medium = "English", .academicyear = Year, .accountId = ledgerNo, .fee = amt}})
        Else
            ' Same rows for one student's own plan, keyed by adminNo, in the concession tables.
            FeeParticularsConcessionClass.Insert(dues.Select(Function(d, i) New FeeParticularsConcessionClass_Properties With {.adminNo = adminNo, .grp = "No", .classfor = "I", .feeId = feeId, .medium = "English", .instno = i + 1, .duedt = d, .amt = amt, .academicyear = Year}).ToList(),
                New List(Of FeeParticularsConcessionAccountsClass_Properties) From {New FeeParticularsConcessionAccountsClass_Properties With {.adminNo = adminNo, .grp = "No", .classfor = "I", .feeid = feeId, .medium = "English", .academicyear = Year, .accountId = ledgerNo, .fee = amt}})
        End If
    End Sub

    ''' <summary>
    ''' Class I pays Tuition in three instalments of 1000 (June, October, February) and Library once
    ''' 600 (June); S2 pays Tuition by its own plan, 800 in May, June and October, a bus fare of 200
    ''' a month from April and an excursion of 300 on 10/06/2026.
    ''' </summary>
    Private Function Setup() As MainMenuForm
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim cls As DataSet = ClsClass.GetClasses()
        cls.Tables(0).Rows.Add("I")
        ClsClass.SaveClasses(cls)
        ' Section A is saved the same way.
        Dim sec As DataSet = ClsClass.GetSections()
        sec.Tables(0).Rows.Add("A")
        ClsClass.SaveSections(sec)
        ' The order numbers put Tuition (1) before Library (2); the S1 dues assertion expects that
        ' order for dues on the same date.
        Dim tuition As Integer = AddFee("Tuition", 1), library As Integer = AddFee("Library", 2)
        S1 = AddStudent("S1", "Asha") : S2 = AddStudent("S2", "Ravi")
        ' Class I Tuition is 3 × 1000. Only the 01/06/2026 instalment is due on PayDay, and the
        ' other two are still owed in the class-wise dues (2000).
        Instalments(0, tuition, Ledger("Tuition"), 1000, New Date(2026, 6, 1), New Date(2026, 10, 1), New Date(2027, 2, 1))
        Instalments(0, library, Ledger("Library"), 600, New Date(2026, 6, 1))
        ' S2's own plan: 3 × 800. In the S2 dues assertion only these Tuition rows appear, and no
        ' class Library, so the test expects the own plan to stand in for the class plan.
        Instalments(S2, tuition, Ledger("Tuition"), 800, New Date(2026, 5, 1), New Date(2026, 6, 1), New Date(2026, 10, 1))
        ' The transport rows below refer to route 1 and point 1, so these must be the first rows
        ' in fresh tables.
        Sql("insert into routeMaster (routeName) values ('North')").ExecuteNonQuery()
        Sql("insert into pointMaster (pointName, routeId, amount) values ('Market', 1, 200)").ExecuteNonQuery()
        ' Four bus months of 200 each. PayDay falls in June, so April, May and June are listed as
        ' dues and July is not.
        Transport_FeeClass.Insert_TransportDetails({"April", "May", "June", "July"}.Select(Function(m) New Transport_FeeClass_Properties With {.adminNo = S2, .tMonth = m, .status = "Running", .route = 1, .point = 1, .academicYear = Year, .amount = 200}).ToList())
        ' The excursion is due 10/06/2026, before PayDay, so it is listed after the bus months.
        Extra_FeeClass.Insert_ExtraFeeDetails(New List(Of Extra_FeeClass_Properties) From {New Extra_FeeClass_Properties With {.adminNo = S2, .dueDate = New Date(2026, 6, 10), .status = "Running", .particulars = "Excursion", .academicYear = Year, .amount = 300}})
        Return menu
    End Function

    ''' <summary>The collection of 15/06/2026 with the student picked in PickStudentsForm.</summary>
    Private Shared Function Collect(ByVal menu As MainMenuForm, ByVal admNo As String) As FeeCollectionForm
        ' The form is opened through the menu, as a user would open it.
        Dim f As FeeCollectionForm = OpenFromMenu(Of FeeCollectionForm)(menu, "Fees", "Fee Collection")
        ' Set before picking, because the dues are loaded for the picked student up to this date.
        f.tDateTimePicker.Value = PayDay
        Pick(f, admNo)
        Return f
    End Function

    Private Shared Sub Pick(ByVal f As FeeCollectionForm, ByVal admNo As String)
        ' The first lambda works the PickStudentsForm that the click on PickButton opens.
        Dialogs(Sub(d)
                    Dim p As PickStudentsForm = CType(d, PickStudentsForm)
                    ' Setting Text alone does not raise SelectionChangeCommitted, so the event is
                    ' raised by hand to fill the student list for I-A.
                    p.ClassComboBox.Text = "I" : p.SectionComboBox.Text = "A"
                    Raise(p.SectionComboBox, "OnSelectionChangeCommitted")
                    ' First throws if the admission number is not in the list.
                    p.StudentsListView.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = admNo).Selected = True
                    Raise(p.StudentsListView, "OnDoubleClick")
                End Sub, Sub() f.PickButton.PerformClick())
    End Sub

    ''' <summary>
    ''' Formats each due as "date-or-month fee amount", for example "01/06/2026 Tuition 1000" or
    ''' "April Transport 200".
    ''' </summary>
    Private Shared Function Dues(ByVal f As FeeCollectionForm) As String()
        Return f.DuesListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text & " " & i.Text & " " & i.SubItems(2).Text).ToArray()
    End Function

    ''' <summary>
    ''' One fee_trans_main row is written per saved receipt.
    ''' </summary>
    Private Shared Function Receipts() As Integer
        Return CInt(StudentAdminClass.GetStudentsByQuery("Select count(*) from fee_trans_main").Rows(0)(0))
    End Function

    <Fact>
    Public Sub TwoStudentsPayAndTheReportsShowIt()
        Dim menu As MainMenuForm = Setup()
        Dim settings As FeeSettingsForm = OpenFromMenu(Of FeeSettingsForm)(menu, "Fees", "Fee Settings")
        ' Sets the next receipt number to 100 and the Day-ReceiptNo format, so the first receipt
        ' becomes "dd-100".
        settings.ReceiptNoTextBox.Text = "100"
        For Each item As ListViewItem In settings.ReceiptFormatListView.Items
            item.Selected = (item.Text = "Day-ReceiptNo")
        Next
        ' Saves the fee settings.
        settings.Button3.PerformClick()
        ' An open concession of 100 (no receipt number yet), dated before PayDay, is offered when
        ' S1 is collected.
        ConcessionsClass.Insert(New Concessions_Properties With {.admin_No = S1, .tDate = New Date(2026, 6, 1), .concessionAmount = 100, .remarks = "Sibling", .academicyear = Year})
        ' The log is cleared so that the count of printer lines covers only this test's two
        ' receipts.
        IO.File.Delete(AppFile("desktop.log"))
        ' The day part of the receipt number comes from the date the test runs, not from PayDay.
        Dim dd As String = Date.Now.ToString("dd")
        ' S1 pays the class's dues of June less its concession; printed through the "print" verb (Window).
        Dim f As FeeCollectionForm = Collect(menu, "S1")
        ' The receipt number is shown before anything is saved.
        Assert.Equal(dd & "-100", f.ReceiptNoTextBox.Text)
        Assert.Equal({"01/06/2026 Tuition 1000", "01/06/2026 Library 600"}, Dues(f))
        Assert.Equal({"100", "Sibling"}, {f.ConcessionTextBox.Text, f.RemarksTextBox.Text})
        For Each item As ListViewItem In f.DuesListView.Items
            item.Checked = True
        Next
        ' 1000 + 600 less the concession of 100 = 1500.
        Assert.Equal("1500", f.TotalTextBox.Text)
        LaserPrint = True
        f.SaveButton.PerformClick()
        Assert.Equal("Receipt " & dd & "-100 Saved", f.MessageLabel.Text)
        ' Both dues are paid, so the list is empty after the save.
        Assert.Empty(Dues(f))
        Dim printed As String = IO.File.ReadAllText(AppFile("Report.txt"))
        Assert.Contains("Receipt No: " & dd & "-100", printed)
        Assert.Contains("Library", printed)
        ' S2 pays part of its dues: the first instalment of its own plan, April's bus and the excursion;
        ' printed as "type > prn" (Dos).
        Pick(f, "S2")
        Assert.Equal({"01/05/2026 Tuition 800", "01/06/2026 Tuition 800", "April Transport 200", "May Transport 200", "June Transport 200", "10/06/2026 Excursion 300"}, Dues(f))
        ' Ticks May Tuition 800, April Transport 200 and the Excursion 300, together 1300, which
        ' Daily Collection expects for S2.
        For Each i As Integer In {0, 2, 5}
            f.DuesListView.Items(i).Checked = True
        Next
        LaserPrint = False
        f.SaveButton.PerformClick()
        ' The next receipt takes the following number, 101.
        Assert.Equal("Receipt " & dd & "-101 Saved", f.MessageLabel.Text)
        ' The unticked dues stay listed after the save.
        Assert.Equal({"01/06/2026 Tuition 800", "May Transport 200", "June Transport 200"}, Dues(f))
        Assert.Contains("Receipt No: " & dd & "-101", IO.File.ReadAllText(AppFile("Report.txt")))
        Dim printer As String = "lp " & AppFile("Report.txt")
        ' Waits up to 50 × 100 ms for both printouts to reach desktop.log, then checks that there
        ' are exactly two lines for Report.txt.
        For i As Integer = 1 To 50
            If IO.File.Exists(AppFile("desktop.log")) AndAlso IO.File.ReadAllLines(AppFile("desktop.log")).Count(Function(l) l = printer) = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(2, IO.File.ReadAllLines(AppFile("desktop.log")).Count(Function(l) l = printer))
        ' Student Receipts, Daily Collection and Class Wise Dues show the payments.
        Dim view As FeeTransViewForm = OpenFromMenu(Of FeeTransViewForm)(menu, "Fees", "Student Receipts")
        view.AdminNoTextBox.Text = "S1"
        ' Leaving the box loads the student for that admission number before Show.
        Raise(view.AdminNoTextBox, "OnLeave")
        view.ShowButton.PerformClick()
        Dim paid As DataRow = CType(view.FeeDataGridView.DataSource, DataSet).Tables("FeeTransactions").Rows(0)
        ' The saved receipt holds the net amount, 1500, and the concession, 100.
        Assert.Equal({dd & "-100", "1500", "100"}, {CStr(paid("ReceiptNo")), CStr(paid("Amount")), CStr(paid("Concession"))})
        Dim daily As FeeDailyTransForm = OpenFromMenu(Of FeeDailyTransForm)(menu, "Fees", "Daily Collection")
        daily.tDateTimePicker.Value = PayDay
        daily.ShowButton.PerformClick()
        Dim dt As DataTable = CType(daily.DailyFeesDataGridView.DataSource, DataTable)
        ' S1 1500 and S2 1300, the ticked 800 + 200 + 300.
        Assert.Equal({1500.0, 1300.0}, {CDbl(dt.Select("AdminNo='S1'")(0)("Amount")), CDbl(dt.Select("AdminNo='S2'")(0)("Amount"))})
        Dim classDues As ClassWiseStudentDuesForm = OpenFromMenu(Of ClassWiseStudentDuesForm)(menu, "Fees", "Class Wise Dues")
        ' Classes are listed as class-section, here "I-A".
        classDues.ClassComboBox.SelectedIndex = classDues.ClassComboBox.FindStringExact("I-A")
        classDues.ToMonthPicker.Value = New Date(2027, 3, 31)
        classDues.ShowButton.PerformClick()
        ' S1 still owes Tuition of October and February, 2 × 1000, since June's Tuition and the
        ' Library fee are paid.
        Assert.Equal(2000.0, CDbl(CType(classDues.DuesDataGridView.DataSource, DataTable).Select("AdminNo='S1'")(0)("Total Fee")))
    End Sub

    <Fact>
    Public Sub NothingTickedIsNotSaved()
        Dim f As FeeCollectionForm = Collect(Setup(), "S1")
        ' Saving with no due ticked is refused.
        f.SaveButton.PerformClick()
        Assert.Equal("Tick the dues to pay", f.MessageLabel.Text)
        ' No receipt row is written.
        Assert.Equal(0, Receipts())
    End Sub

    <Fact>
    Public Sub ASecondReceiptOnTheSameDayIsRefused()
        Dim f As FeeCollectionForm = Collect(Setup(), "S1")
        ' Ticks June's Tuition and saves, which takes it off the list.
        f.DuesListView.Items(0).Checked = True
        f.SaveButton.PerformClick()
        ' Items(0) is now the Library due; the second save for the same student and date is
        ' refused.
        f.DuesListView.Items(0).Checked = True
        f.SaveButton.PerformClick()
        Assert.Equal("A receipt of this student is saved on this date", f.MessageLabel.Text)
        Assert.Equal(1, Receipts())
    End Sub

    <Fact>
    Public Sub FeeCollectionsCountTheTransportAndExtraFeePaid()
        Dim menu As MainMenuForm = Setup()
        ' Ledger for bus fees, made the same way as a fee ledger.
        SubHeadsClass.Insert(New SubHeads_Properties With {.SHName = "Bus Fees", .hId = 37, .OPBal = 0, .OPBalType = "Cr"})
        ' Transport settings for the year naming the Bus Fees ledger, so that paid bus months are
        ' credited to it.
        Sql("insert into transport_settings (AcademicYear, StartMonth, EndMonth, TrasnportAccount) values (?, 'April', 'March', ?)", Year, Ledger("Bus Fees")).ExecuteNonQuery()
        Dim f As FeeCollectionForm = Collect(menu, "S2")
        ' April's bus (200) and the excursion (300).
        f.DuesListView.Items(2).Checked = True : f.DuesListView.Items(5).Checked = True
        f.SaveButton.PerformClick()
        ' The bus month is received in cash into the transport account of the year.
        Assert.Equal(200.0, CDbl(Sql("select sum(amount) from Vouchers where transType='Receipt' and debit=26 and credit=?", Ledger("Bus Fees")).ExecuteScalar()))
        Dim view As frmfeeTransView = OpenFromMenu(Of frmfeeTransView)(menu, "Fees", "Fee Collections")
        view.ListBox1.SelectedItem = "Fee Between Dates"
        Raise(view.ListBox1, "OnLeave")
        view.dtfr.Value = PayDay : view.dtto.Value = PayDay
        view.ButSearch.PerformClick()
        ' The bus month and the excursion, 200 + 300 = 500, are counted in the collections of
        ' 15/06/2026.
        Assert.Equal("500", view.txtt.Text)
    End Sub

    <Fact>
    Public Sub WithoutFeeEntryThereIsNoSave()
        ' A new database with no admin start; the clerk's feeentry is 'No'.
        FreshDatabase()
        Sql("insert into login (userid, pwd, feeentry) values ('clerk', 'clerk', 'No')").ExecuteNonQuery()
        Dim f As FeeCollectionForm = OpenFromMenu(Of FeeCollectionForm)(Login("clerk", "clerk"), "Fees", "Fee Collection")
        ' Without fee entry the form hides Save.
        Assert.False(f.SaveButton.Visible)
    End Sub
End Class
