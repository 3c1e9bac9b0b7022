''' <summary>
''' Fees set-up through its forms: fee heads, class fee structures, concessions, transport and
''' extra fees, each read back where the fee screens read it. Classes I and II (section A),
''' medium English and students 101 (class I) and 102 (class II) are entered in Setup.
''' </summary>
Public Class FeeSetupTests

    ''' <summary>
    ''' Year the fee rows are read back under.
    ''' </summary>
    Private Const Year As String = "2026-27"

    Private Shared Function Setup() As MainMenuForm
        Dim menu As MainMenuForm = StartAsAdmin()
        ' Saves medium English through Settings (Button6), so the medium combos offer it.
        Dim settings As frmschoolname = OpenFromMenu(Of frmschoolname)(menu, "Setup", "Settings")
        settings.txtmedium.Text = "English"
        settings.Button6.PerformClick()
        settings.Dispose()
        Dim cls As DataSet = ClsClass.GetClasses()
        cls.Tables(0).Rows.Add("I") : cls.Tables(0).Rows.Add("II")
        ClsClass.SaveClasses(cls)
        Dim sec As DataSet = ClsClass.GetSections()
        sec.Tables(0).Rows.Add("A")
        ClsClass.SaveSections(sec)
        ' Admits both students through the Admission Register form.
        Dim adm As frmAdminRegister = OpenFromMenu(Of frmAdminRegister)(menu, "Admissions", "Admission Register")
        For Each s As String() In {New String() {"101", "Asha", "I"}, New String() {"102", "Binu", "II"}}
            ' Clear before each student, so the second save does not keep fields of the first.
            adm.ClearButton.PerformClick()
            adm.AdminNoTextBox.Text = s(0) : adm.FirstNameTextBox.Text = s(1) : adm.FatNameTextBox.Text = "Ravi"
            adm.ClassComboBox.Text = s(2) : adm.SectionComboBox.Text = "A" : adm.MediumComboBox.Text = "English" : adm.GroupComboBox.Text = "No"
            adm.SaveButton.PerformClick()
        Next
        adm.Dispose()
        Return menu
    End Function

    <Fact>
    Public Sub FeeHeadIsSavedWithItsLedgerChangedAndDeleted()
        Dim f As FeeMasterForm = OpenFromMenu(Of FeeMasterForm)(Setup(), "Fees", "Fee Heads")
        f.FeeNameTextBox.Text = "Tuition"
        f.PrintNameTextBox.Text = "Tuition Fee"
        f.OrderNoTextBox.Text = "1"
        ' Saving a fee head also makes its ledger.
        f.SaveButton.PerformClick()
        Assert.Equal("Fee Information Saved", f.MessageLabel.Text)
        ' Single asserts that exactly one fee head exists.
        Dim fee As FeeMasterClass_Properties = FeeMasterClass.GetFeeList().Single()
        Assert.Equal({"Tuition", "All", "Tuition Fee"}, {fee.FeeName, fee.FeeFor, fee.printName})
        ' The fee's SHNo is the one sub head under head 37, the ledger made by the save.
        Assert.Equal(fee.SHNo, SubHeadsClass.GetSubHeadsListByHead(37).Single().SHNo)
        Assert.NotEqual(0, fee.SHNo)

        ' Making a row current and clicking fsButton1 loads that fee for editing, which turns Save
        ' into Modify.
        f.FeeHeadsDataGridView.CurrentCell = f.FeeHeadsDataGridView.Rows(0).Cells(0)
        f.fsButton1.PerformClick()
        Assert.Equal("Modify", f.SaveButton.Text)
        f.PrintNameTextBox.Text = "Tuition"
        ' In edit mode Save changes the print name of the same fee Id.
        f.SaveButton.PerformClick()
        Assert.Equal("Tuition", FeeMasterClass.GetFeeById(fee.Id).printName)

        f.FeeHeadsDataGridView.CurrentCell = f.FeeHeadsDataGridView.Rows(0).Cells(0)
        f.fsButton1.PerformClick()
        ' In edit mode ClearButton deletes the loaded fee.
        f.ClearButton.PerformClick()
        Assert.Equal("Fee Information Deleted", f.MessageLabel.Text)
        Assert.Empty(FeeMasterClass.GetFeeList())
        ' The fee's ledger is deleted with it.
        Assert.Empty(SubHeadsClass.GetSubHeadsListByHead(37))

        ' A fee head named like the Bank ledger is saved without a ledger of its own; it is still deleted.
        f.FeeNameTextBox.Text = "Bank"
        ' Answering returns the texts of the message boxes raised during the save; the save still
        ' stores the fee head.
        Assert.Equal({"Sub Head Name already exists"}, Answering(Sub() f.SaveButton.PerformClick()))
        ' The fee head is kept with SHNo 0, having no ledger of its own.
        Assert.Equal(0, FeeMasterClass.GetFeeList().Single().SHNo)
        f.FeeHeadsDataGridView.CurrentCell = f.FeeHeadsDataGridView.Rows(0).Cells(0)
        f.fsButton1.PerformClick()
        f.ClearButton.PerformClick()
        Assert.Equal("Fee Information Deleted", f.MessageLabel.Text)
        Assert.Empty(FeeMasterClass.GetFeeList())
    End Sub

    <Fact>
    Public Sub ClassFeeStructureSplitsAFeeIntoInstalments()
        Dim menu As MainMenuForm = Setup()
        ' The same object fills the fee head and its ledger, both named Tuition under head 37.
        Dim fee As New FeeMasterClass_Properties With {.FeeName = "Tuition", .FeeFor = "All", .printName = "Tuition", .orderNo = 1, .SHName = "Tuition", .hId = 37, .OPBalType = ""}
        FeeMasterClass.Insert(fee)
        SubHeadsClass.Insert(fee)
        ' Read back to get the stored Id and SHNo.
        fee = FeeMasterClass.GetFeeList().Single()
        Dim f As frmClassFeeMaster = OpenFromMenu(Of frmClassFeeMaster)(menu, "Fees", "Class Fee Structure")
        f.ClassComboBox.Text = "I"
        f.MediumComboBox.Text = "English"
        ' Setting Text does not raise SelectionChangeCommitted, so it is raised to load the grids
        ' for I-English.
        Raise(f.MediumComboBox, "OnSelectionChangeCommitted")
        ' The fee's ledger is its account.
        Assert.Equal(CStr(fee.SHNo), CType(f.FeeParticulars_AccountsDataGridView.DataSource, DataTable).Rows(0)("Tuition").ToString())
        ' Quarter, 3000 a year and the first due on 01/06/2026 give three instalments of 3000 / 3
        ' = 1000, due 01/06/2026, 01/10/2026 and 01/02/2027.
        CType(f.FeeParticularsDataGridView.DataSource, DataTable).Rows(0)("Tuition") = "Quarter"
        CType(f.FeeParticulars_FeeAnumDataGridView.DataSource, DataTable).Rows(0)("Tuition") = 3000
        CType(f.FeeParticulars_DueDateDataGridView.DataSource, DataTable).Rows(0)("Tuition") = New Date(2026, 6, 1)
        f.SaveButton.PerformClick()
        Assert.Equal("Fee Details Saved", f.MessageLabel.Text)
        ' The total is the yearly fee, 3000.
        Assert.Equal("3000", f.TotalFeesTextBox.Text)
        ' Fees > Class Fee Instalments shows them.
        Dim details As New frmClassFeeDetails With {.ClassName = "I", .Medium = "English", .FeeId = fee.Id}
        details.Show()
        Dim insts As List(Of FeeParticularsClass_Properties) = CType(details.InstsDataGridView.DataSource, List(Of FeeParticularsClass_Properties))
        Assert.Equal({New Date(2026, 6, 1), New Date(2026, 10, 1), New Date(2027, 2, 1)}, insts.Select(Function(i) i.duedt).ToArray())
        Assert.All(insts, Sub(i) Assert.Equal(1000.0, i.amt))
    End Sub

    <Fact>
    Public Sub ConcessionIsSavedForAPickedStudentAndFound()
        Dim f As ConcessionsForm = OpenFromMenu(Of ConcessionsForm)(Setup(), "Fees", "Concessions")
        ' The admin login sees Save.
        Assert.True(f.SaveButton.Visible)
        Dialogs(Sub(d)
                    Dim p As PickStudentsForm = CType(d, PickStudentsForm)
                    p.ClassComboBox.Text = "I"
                    ' Choosing the class is enough to list its students; 101 is the only student
                    ' in class I.
                    Raise(p.ClassComboBox, "OnSelectionChangeCommitted")
                    p.StudentsListView.Items(0).Selected = True
                    Raise(p.StudentsListView, "OnDoubleClick")
                End Sub, Sub() f.PickStudentsButton.PerformClick())
        ' Double-clicking the student fills the concession form with admission number 101.
        Assert.Equal("101", f.AdminNoTextBox.Text)
        f.tDateTimePicker.Value = New Date(2026, 6, 1)
        f.ConcessionAmountTextBox.Text = "250"
        f.RemarksTextBox.Text = "Sibling"
        f.SaveButton.PerformClick()
        Assert.Equal("Concession Saved", f.MessageLabel.Text)
        Dim remarks As String = ""
        ' Asked on 15/06/2026, the concession dated 01/06/2026 gives 250, and the remarks come
        ' back through the ByRef argument.
        Assert.Equal(250.0, ConcessionsClass.GetConcessionAmount(StudentAdminClass.GetAdminNoByAdmNo("101"), New Date(2026, 6, 15), Year, remarks))
        Assert.Equal("Sibling", remarks)
    End Sub

    <Fact>
    Public Sub TransportIsGivenToAClassesStudentsForTheMonths()
        Dim menu As MainMenuForm = Setup()
        ' Route North becomes route 1; point Mill on it charges 300.
        RouteMasterClass.Insert(New RouteMasterClass_Properties With {.routeName = "North"})
        PointMasterClass.Insert(New PointMasterClass_Properties With {.pointName = "Mill", .routeId = 1, .amount = 300})
        Dim f As TransportFeeForm = OpenFromMenu(Of TransportFeeForm)(menu, "Transport", "Student Transport")
        ' Saves the transport settings of the year, which cover 12 months.
        f.SaveSettingsButton.PerformClick()
        Assert.Equal("Settings Saved", f.MessageLabel.Text)
        Assert.Equal(12, Transport_SettingsClass.GetMonthsByAcademicYears(Year).Length)
        f.ClassComboBox.Text = "I" : f.SectionComboBox.Text = "A"
        f.ShowButton.PerformClick()
        ' Selects the first student listed for I-A, here 101.
        f.StudentsDataGridView.Rows(0).Selected = True
        ' Unticks months 2 to 11, leaving the first two ticked, which are read back as APRIL and
        ' MAY.
        For i As Integer = 2 To 11
            f.MonthsCheckedListBox.SetItemChecked(i, False)
        Next
        f.SaveButton.PerformClick()
        Assert.Equal("Transport Saved", f.MessageLabel.Text)
        ' Students given transport leave the grid; 101 was the only student in I-A.
        Assert.Equal(0, f.StudentsDataGridView.Rows.Count)
        ' Transport > Student Transport Month reads these rows.
        Dim months As DataTable = Transport_FeeClass.GetTransportMonths("101", Year)
        ' Months are read back in upper case, with the route, point and amount of the row.
        Assert.Equal({"APRIL", "MAY"}, months.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("tMonth"))).ToArray())
        Assert.Equal({"North", "Mill", "300"}, {months.Rows(0)("routeName"), months.Rows(0)("pointName"), months.Rows(0)("amount").ToString()})
        f.MonthComboBox.Text = "MAY"
        ' Viewing MAY lists 101.
        f.ViewButton.PerformClick()
        Assert.Equal("101", f.TransportDataGridView.Rows(0).Cells("admin_no1").Value)
    End Sub

    <Fact>
    Public Sub ExtraFeeIsGivenToStudentsAndChanged()
        Dim f As ExtraFeeForm = OpenFromMenu(Of ExtraFeeForm)(Setup(), "Fees", "Extra Fees")
        f.ClassComboBox.Text = "I" : f.SectionComboBox.Text = "A"
        f.ShowButton.PerformClick()
        ' Selects 101, the only student in I-A.
        f.StudentsDataGridView.Rows(0).Selected = True
        f.ParticularsTextBox.Text = "Excursion"
        f.AmountTextBox.Text = "450"
        f.DueDatePicker.Value = New Date(2026, 8, 15)
        f.SaveButton.PerformClick()
        Assert.Equal("Extra Fee Saved", f.MessageLabel.Text)
        ' The view covers August, where the due date 15/08/2026 falls.
        f.FromDatePicker.Value = New Date(2026, 8, 1)
        f.ToDatePicker.Value = New Date(2026, 8, 31)
        f.ViewButton.PerformClick()
        Assert.Equal("Excursion", f.ExtraFeesDataGridView.Rows(0).Cells("particulars").Value)
        ' Double-clicking row 0 loads that extra fee into the fields so it can be changed.
        Raise(f.ExtraFeesDataGridView, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
        f.ExtraFeesDataGridView.CurrentCell = f.ExtraFeesDataGridView.Rows(0).Cells(1)
        f.AmountTextBox.Text = "500"
        ' Modify updates the loaded row with the new amount.
        f.ModifyButton.PerformClick()
        Assert.Equal("Extra Fee Modified", f.MessageLabel.Text)
        ' The dues up to 31/08/2026 show the changed amount of 500.
        Dim due As DataTable = Extra_FeeClass.GetFeeDueExtraMonths(StudentAdminClass.GetAdminNoByAdmNo("101"), Year, New Date(2026, 8, 31))
        Assert.Equal({"Excursion", "500"}, {due.Rows(0)("particulars"), due.Rows(0)("amount").ToString()})
    End Sub

End Class
