Imports System.Drawing
Imports System.IO
Imports System.Reflection
''' <summary>
''' Forms the main menu joins with their data (marks graph, class fee instalments, a transport
''' month), backups through clsZip as RestoreForm calls it, and a numeric box. Student 101 of
''' class VI-A, English medium, is admitted through the program's own calls.
''' </summary>
Public Class MiscTests

    ''' <summary>Answers the student picker with the first student of VI-A and each input box with the next of the texts.</summary>
    Private Shared Function PickAndType(ByVal ParamArray texts() As String) As Action(Of Form)
        ' Each plain input box takes the next text in the order given, so the texts must follow
        ' the order in which the boxes appear; one box more than there are texts makes Dequeue
        ' throw InvalidOperationException.
        Dim typed As New Queue(Of String)(texts)
        Return Sub(f)
                   If TypeOf f Is PickStudentsForm Then
                       Dim p As PickStudentsForm = CType(f, PickStudentsForm)
                       ' Setting Text does not raise SelectionChangeCommitted, so the event is
                       ' raised by hand; only then is the student list filled for VI-A.
                       p.ClassComboBox.Text = "VI" : p.SectionComboBox.Text = "A"
                       Raise(p.SectionComboBox, "OnSelectionChangeCommitted", EventArgs.Empty)
                       ' Items(0) needs at least one student in VI-A; with an empty list this
                       ' throws ArgumentOutOfRangeException.
                       p.StudentsListView.Items(0).Selected = True
                       ' The double click is what hands the selected student back to the form that
                       ' opened the picker.
                       Raise(p.StudentsListView, "OnDoubleClick", EventArgs.Empty)
                   ElseIf f.GetType() Is GetType(Form) Then
                       ' The exact-type test matches only plain Form instances built at run time,
                       ' not designer subclasses such as the picker. Single requires exactly one
                       ' TextBox on that form.
                       f.Controls.OfType(Of TextBox)().Single().Text = typed.Dequeue()
                       ' Setting DialogResult on a modal form closes it and returns OK to the
                       ' ShowDialog caller.
                       f.DialogResult = DialogResult.OK
                   End If
               End Sub
    End Function

    ''' <summary>Fresh database, admin logged in, class VI, section A and student 101 (admin_no) of VI-A.</summary>
    Private Shared Function SchoolWithStudent(ByRef adminNo As Integer) As MainMenuForm
        ' Every later call writes through the session that StartAsAdmin opens, so it comes first.
        Dim menu As MainMenuForm = StartAsAdmin()
        ' The class and section lists are read, extended and saved back whole, so VI and A exist
        ' before a student refers to them.
        Dim classes As DataSet = ClsClass.GetClasses()
        classes.Tables(0).Rows.Add("VI")
        ClsClass.SaveClasses(classes)
        Dim sections As DataSet = ClsClass.GetSections()
        sections.Tables(0).Rows.Add("A")
        ClsClass.SaveSections(sections)
        ' Medium, class and section must match the later subject, fee and picker lookups (English,
        ' VI, A), or those lookups find nothing.
        Dim st As New StudentAdminClass_Properties With {.admin_no1 = "101", .first_name = "Anu", .middle_name = "", .last_name = "K", .academicyear = acadamicyear,
            .Admission_For = "VI", .joinedclass = "VI", .yea = "VI", .sec = "A", .grp = "Gen", .medium = "English", .status = "A", .rollNo = 1,
            .admindate = New Date(2026, 6, 1), .effect_date = New Date(2026, 6, 1), .dob = New Date(2015, 6, 1), .Photo = New Byte() {}, .Email = "", .Mobile = ""}
        StudentAdminClass.Insert(st)
        ' Maps the typed admission number "101" to the numeric admin_no that the marks and
        ' transport calls take, and hands it back through ByRef.
        adminNo = StudentAdminClass.GetAdminNoByAdmNo("101")
        Return menu
    End Function

    <Fact>
    Public Sub MarksGraphDrawsAPickedStudentsExamsAsBars()
        Dim adminNo As Integer
        Dim menu As MainMenuForm = SchoolWithStudent(adminNo)
        ' The returned table serves as the row template, so new rows get the same columns as the
        ' stored subjects.
        Dim subjects As DataTable = SubjectListClass.GetSubjectsByClass("English", "VI")
        For Each name As String In {"Mathematics", "Science"}
            Dim s As DataRow = subjects.NewRow()
            ' orderNo counts up from the rows already present. With none, Mathematics gets 1 and
            ' Science 2, which fixes the bar order checked below.
            s("YR") = "VI" : s("SUBJECT") = name : s("passMarks") = 35 : s("MaxMarks") = 100 : s("orderNo") = subjects.Rows.Count + 1
            s("IncInPer") = "Y" : s("MEDIUM") = "English" : s("acyear") = acadamicyear
            subjects.Rows.Add(s)
        Next
        SubjectListClass.SaveSubjects(subjects)
        ' The table is read back after the save so that its ID column holds the stored subject IDs
        ' the mark sheets refer to.
        subjects = SubjectListClass.GetSubjectsByClass("English", "VI")
        ' Unit 1: 90 and 80. Unit 2: 70 and absent in Science.
        Dim marks As Object()() = {New Object() {90, "P", 80, "P"}, New Object() {70, "P", DBNull.Value, "A"}}
        For e As Integer = 0 To 1
            ' orderNo e + 1 puts Unit 1 before Unit 2, and the x-axis labels are asserted in that
            ' order.
            Dim exam As New ExamNamesClass_Properties With {.acyear = acadamicyear, .cls = "VI", .examName = "Unit " & (e + 1), .medium = "English", .maxmarks = 100, .orderNo = e + 1}
            Dim examId As Integer = ExamNamesClass.Insert(exam, ExamNamesClass.ExamGrades_Blank())
            Dim sheet As New DataTable
            ' The marks column is typed Object so that it can hold either an Integer or DBNull.
            sheet.Columns.Add("ID") : sheet.Columns.Add("marks", GetType(Object)) : sheet.Columns.Add("attn")
            ' subjects.Rows(0) is taken as Mathematics and Rows(1) as Science, following the
            ' read-back order.
            sheet.Rows.Add(subjects.Rows(0)("ID"), marks(e)(0), marks(e)(1))
            sheet.Rows.Add(subjects.Rows(1)("ID"), marks(e)(2), marks(e)(3))
            MarksClass.InsertExamByStudent(examId, adminNo, sheet)
        Next

        Dim graph As MarksGraphForm = Nothing
        ' PickAndType is given no texts, so only the student picker is answered; any input box
        ' opened here would fail on an empty queue.
        Dialogs(PickAndType(), Sub() graph = OpenFromMenu(Of MarksGraphForm)(menu, "Marks", "Marks Graph"))
        Assert.Equal("Student Marks", graph.Text)
        Dim bars As List(Of ZedGraph.BarItem) = graph.ZedGraphControl1.GraphPane.CurveList.OfType(Of ZedGraph.BarItem)().ToList()
        Assert.Equal({"Mathematics", "Science"}, bars.Select(Function(b) b.Label.Text).ToArray())
        ' bars(0) is Mathematics: point 0 is Unit 1 (90) and point 1 is Unit 2 (70).
        Assert.Equal({90.0, 70.0}, Enumerable.Range(0, 2).Select(Function(i) bars(0).Points(i).Y).ToArray())
        ' Science's Unit 2 absence, stored as DBNull, is plotted at height 0.
        Assert.Equal({80.0, 0.0}, Enumerable.Range(0, 2).Select(Function(i) bars(1).Points(i).Y).ToArray())
        Assert.Equal({"Unit 1", "Unit 2"}, graph.ZedGraphControl1.GraphPane.XAxis.Scale.TextLabels)
        ' Drawn (libgdiplus): the Mathematics bars are red, the Science bars blue.
        Using img As Bitmap = CType(graph.ZedGraphControl1.GraphPane.GetImage(), Bitmap)
            Dim red, blue As Integer
            ' Step 2 in both directions samples a quarter of the pixels, which is enough to count
            ' coloured bar areas.
            For x As Integer = 0 To img.Width - 1 Step 2
                For y As Integer = 0 To img.Height - 1 Step 2
                    Dim c As Color = img.GetPixel(x, y)
                    ' A pixel counts as red only when red is strong and the other two channels are
                    ' weak; anti-aliased edges and grey axes fall outside both tests.
                    If c.R > 200 AndAlso c.G < 80 AndAlso c.B < 80 Then red += 1
                    If c.B > 200 AndAlso c.R < 80 AndAlso c.G < 80 Then blue += 1
                Next
            Next
            ' The blue threshold is lower than the red one because Science has only one bar of
            ' nonzero height, while Mathematics has two.
            Assert.True(red > 100 AndAlso blue > 50, "red " & red & ", blue " & blue)
        End Using
    End Sub

    <Fact>
    Public Sub ClassFeeInstalmentDateIsChanged()
        Dim menu As MainMenuForm = StartAsAdmin()
        ' The sub head is the ledger that the fee's account row points to; its SHNo is read back
        ' below.
        SubHeadsClass.Insert(New SubHeads_Properties With {.SHName = "Tuition", .hId = 37, .OPBal = 0, .OPBalType = "Cr"})
        FeeMasterClass.Insert(New FeeMasterClass_Properties With {.FeeName = "Tuition", .FeeFor = "All", .printName = "Tuition", .orderNo = 1})
        ' Single asserts that exactly one fee exists after the insert and gives its Id for the
        ' instalments.
        Dim fee As FeeMasterClass_Properties = FeeMasterClass.GetFeeList().Single()
        ' GetStudentsByQuery runs arbitrary SQL here, which is used only to read the new ledger's
        ' SHNo.
        Dim ledger As Integer = CInt(StudentAdminClass.GetStudentsByQuery("Select SHNo from subheads where SHName='Tuition'").Rows(0)(0))
        Dim insts As New List(Of FeeParticularsClass_Properties)
        For i As Integer = 1 To 2
            ' 4 + 4 * i gives due months 8 and 12 of 2026 for instalments 1 and 2, each of 1000.
            insts.Add(New FeeParticularsClass_Properties With {.grp = "No", .classfor = "VI", .feeId = fee.Id, .medium = "English", .instno = i, .duedt = New Date(2026, 4 + 4 * i, 1), .amt = 1000, .academicyear = acadamicyear})
        Next
        ' Instalments and the fee-to-ledger account row are saved together, keyed by the same
        ' group, class, fee, medium and year.
        FeeParticularsClass.Insert(insts, New List(Of FeeParticularsAccountsClass_Properties) From {
            New FeeParticularsAccountsClass_Properties With {.grp = "No", .classfor = "VI", .feeid = fee.Id, .medium = "English", .academicyear = acadamicyear, .accountId = ledger, .fee = 1000}})

        Dim details As frmClassFeeDetails = Nothing
        ' The three input boxes take class, medium and fee name in that order. The fee name is
        ' typed in lower case and still finds the two Tuition instalments.
        Dialogs(PickAndType("VI", "English", "tuition"), Sub() details = OpenFromMenu(Of frmClassFeeDetails)(menu, "Fees", "Class Fee Instalments"))
        Assert.Equal(2, details.InstsDataGridView.Rows.Count)
        ' Selecting row 1 makes the second instalment, due in month 12, the one the Modify menu
        ' item edits.
        details.InstsDataGridView.CurrentCell = details.InstsDataGridView.Rows(1).Cells(0)
        Dialogs(Sub(f)
                      Dim m As ClassFeeInstModifyForm = CType(f, ClassFeeInstModifyForm)
                      ' Moves instalment 2 from month 12 of 2026 to 15 January 2027; instalment 1
                      ' must stay untouched.
                      m.tDateTimePicker.Value = New Date(2027, 1, 15)
                      m.ModifyButton.PerformClick()
                  End Sub, Sub() details.ModifyToolStripMenuItem.PerformClick())
        Dim cond As New FeeParticularsClass_Properties With {.grp = "No", .classfor = "VI", .medium = "English", .academicyear = acadamicyear, .feeId = fee.Id}
        ' .Date drops any time part, so the comparison is with dates only.
        Dim dues As Date() = FeeParticularsClass.GetInstallmentsByFeeType(cond, Nothing).Select(Function(p) p.duedt.Date).ToArray()
        Assert.Equal({New Date(2026, 8, 1), New Date(2027, 1, 15)}, dues)
        ' The grid is expected to show the new due date in column 1 without being reopened.
        Assert.Equal(New Date(2027, 1, 15), CDate(details.InstsDataGridView.Rows(1).Cells(1).Value).Date)
    End Sub

    <Fact>
    Public Sub StudentTransportMonthIsChanged()
        Dim adminNo As Integer
        Dim menu As MainMenuForm = SchoolWithStudent(adminNo)
        RouteMasterClass.Insert(New RouteMasterClass_Properties With {.routeName = "North"})
        ' routeId 1 is the North route just inserted into the fresh database. Mill (300) and Park
        ' (450) become points 1 and 2.
        PointMasterClass.Insert(New PointMasterClass_Properties With {.pointName = "Mill", .routeId = 1, .amount = 300})
        PointMasterClass.Insert(New PointMasterClass_Properties With {.pointName = "Park", .routeId = 1, .amount = 450})
        Dim settings As DataSet = Transport_SettingsClass.GetSettings()
        ' The row columns are the id (left Nothing), year, first month, last month and account id.
        ' June to March gives ten months.
        settings.Tables(0).Rows.Add(Nothing, acadamicyear, "June", "March", 37)
        Transport_SettingsClass.SaveSettings(settings)
        Dim list As New List(Of Transport_FeeClass_Properties)
        ' One transport row per academic month, all at Mill for 300.
        For Each m As String In Transport_SettingsClass.GetMonthsByAcademicYears(acadamicyear)
            list.Add(New Transport_FeeClass_Properties With {.adminNo = adminNo, .tMonth = m, .status = "Running", .route = 1, .point = 1, .academicYear = acadamicyear, .amount = 300})
        Next
        Transport_FeeClass.Insert_TransportDetails(list)

        Dim f As frmFeeTransportModify = Nothing
        ' The picker chooses student 101, then the single input box takes the month.
        Dialogs(PickAndType("July"), Sub() f = OpenFromMenu(Of frmFeeTransportModify)(menu, "Transport", "Student Transport Month"))
        ' Controls.Find with True searches nested containers, since the combo box is not a direct
        ' child of the form.
        Dim point As ComboBox = CType(f.Controls.Find("PointComboBox", True).Single(), ComboBox)
        ' The month typed as "July" is shown upper-cased, matching the stored tMonth values.
        Assert.Equal("JULY", f.Controls.Find("MonthComboBox", True).Single().Text)
        ' The name joins first, middle and last names with spaces; the empty middle name leaves
        ' two spaces.
        Assert.Equal("Anu  K", f.StudentNameTextBox.Text)
        Assert.Equal("Mill", point.Text)
        ' SelectedValue 2 is Park, the second point inserted.
        point.SelectedValue = 2
        f.AmountTextBox.Text = "450"
        f.ModifyButton.PerformClick()
        ' GetTransportMonths is keyed by the admission number "101", not by admin_no.
        Dim months As DataTable = Transport_FeeClass.GetTransportMonths("101", acadamicyear)
        Dim july As DataRow = months.Select("tMonth='JULY'")(0)
        Assert.Equal({"Park", "450"}, {CStr(july("pointName")), CStr(july("amount"))})
        ' Only July changed; the other 9 of the 10 months still name Mill.
        Assert.Equal(9, months.Select("pointName='Mill'").Length)
    End Sub

    <Fact>
    Public Sub PointAmountBoxRefusesALetter()
        Dim p As PointMasterForm = OpenFromMenu(Of PointMasterForm)(StartAsAdmin(), "Transport", "Points")
        ' Each key as the window system hands it to the box (WM_CHAR); the amount takes no decimal point.
        For Each c As Char In "4a5.b0"
            ' The character code travels in WParam, which is what a KeyPress handler on the box
            ' sees.
            Dim m As Message = Message.Create(p.AmountTextBox.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
            Dim args As Object() = {m}
            ' WndProc is Protected, so it is reached by reflection. Invoke dispatches virtually,
            ' so the box's own key handling runs. In "4a5.b0" the letters and the point are
            ' dropped, leaving "450".
            GetType(TextBox).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(p.AmountTextBox, args)
        Next
        Assert.Equal("450", p.AmountTextBox.Text)
    End Sub

    ''' <summary>RestoreForm closes the shared connection while open and opens a new one as it closes: forms that fill lists through the shared command still work.</summary>
    <Fact>
    Public Sub FormsFillTheirListsAfterRestoreFormIsClosed()
        Dim adminNo As Integer
        Dim menu As MainMenuForm = SchoolWithStudent(adminNo)
        ' The restore form is opened and closed at once; only its effect on the shared connection
        ' matters here.
        OpenFromMenu(Of RestoreForm)(menu, "Setup", "Restore Backup").Close()
        Dim p As New PickStudentsForm With {.StudentsSelected = New ListViewItem}
        p.Show()
        ' Section "A" comes from SchoolWithStudent. Finding it shows that the picker's list query
        ' ran on the connection reopened after RestoreForm closed.
        Assert.Contains("A", p.SectionComboBox.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
        p.Close()
    End Sub

    ''' <summary>Setup > Backup saves the zip where the save dialog says; Restore Backup's unzip takes it back as the database.</summary>
    <Fact>
    Public Sub BackupFromTheSetupMenuIsTheZipThatRestoreTakes()
        Dim adminNo As Integer
        Dim menu As MainMenuForm = SchoolWithStudent(adminNo)
        ' The zip is deleted first so that a file from an earlier run cannot satisfy the
        ' assertions.
        Dim zip As String = Path.Combine(Path.GetTempPath(), "misc_backup.zip")
        File.Delete(zip)
        Dim texts As List(Of String) = Nothing
        ' The save dialog: its file name box holds the offered name; then its Save button.
        Dim all As New List(Of Control), walk As Action(Of Control) = Nothing
        ' walk collects every control at any depth, because the save dialog's name box and buttons
        ' sit inside nested containers.
        walk = Sub(c)
                   all.Add(c)
                   For Each k As Control In c.Controls : walk(k) : Next
               End Sub
        Dialogs(Sub(f)
                    ' Dialogs calls this handler for each form that appears, so the list is
                    ' rebuilt every time.
                    all.Clear() : walk(f)
                    ' Only the save dialog has a combo box whose text ends in ".zip" (the offered
                    ' name). Every other form returns unanswered.
                    Dim box As ComboBox = all.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Text.EndsWith(".zip"))
                    If box Is Nothing Then Return
                    box.Text = zip
                    ' The "&" mnemonic marker is stripped so that a caption such as "&Save" still
                    ' matches.
                    all.OfType(Of Button)().First(Function(c) c.Text.Replace("&", "") = "Save").PerformClick()
                End Sub, Sub() texts = Answering(Sub() OpenFromMenu(Of Form)(menu, "Setup", "Backup")))
        ' Exactly one message is expected, and it names the full path typed into the dialog.
        Assert.Equal({"Backup saved: " & zip}, texts.ToArray())
        ' tempDb.mdb is removed so that only the unzip below can produce it.
        File.Delete(AppFile("tempDb.mdb"))
        Assert.True(clsZip.UnzipIT(zip, Application.StartupPath + "\"))
        ' The unpacked tempDb.mdb must be byte-for-byte the live database.
        Assert.Equal(File.ReadAllBytes(AppFile("SMGS.mdb")), File.ReadAllBytes(AppFile("tempDb.mdb")))
        File.Delete(AppFile("tempDb.mdb"))
    End Sub

    ''' <summary>A backup as clsZip.ZipIT makes it (the folder holding SMGS.mdb), unpacked to tempDb.mdb; other files are refused.</summary>
    <Fact>
    Public Sub UnzipTakesABackupAndRefusesOtherFiles()
        StartAsAdmin()
        ' The shared connection is closed before the database file is copied, so the copy is taken
        ' while the program holds it open nowhere.
        myCon.Close()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "misc_backup")
        ' Delete with True removes the folder and everything left in it from an earlier run.
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(Path.Combine(dir, "db"))
        ' The db folder holds only SMGS.mdb, shaped like the folder ZipIT backs up.
        File.Copy(AppFile("SMGS.mdb"), Path.Combine(dir, "db", "SMGS.mdb"))
        clsZip.ZipIT(Path.Combine(dir, "db"), Path.Combine(dir, "backup.zip"))
        File.Delete(AppFile("tempDb.mdb"))
        Assert.True(clsZip.UnzipIT(Path.Combine(dir, "backup.zip"), Application.StartupPath + "\"))
        Assert.Equal(File.ReadAllBytes(AppFile("SMGS.mdb")), File.ReadAllBytes(AppFile("tempDb.mdb")))
        File.Delete(AppFile("tempDb.mdb"))

        ' Four refusals follow: a zip holding only a text file, a plain text file, a zip of an
        ' empty folder and an empty .bak file.
        File.WriteAllText(Path.Combine(dir, "notes.txt"), "not a backup")
        Directory.CreateDirectory(Path.Combine(dir, "txt"))
        File.Copy(Path.Combine(dir, "notes.txt"), Path.Combine(dir, "txt", "notes.txt"))
        clsZip.ZipIT(Path.Combine(dir, "txt"), Path.Combine(dir, "other.zip"))
        Directory.CreateDirectory(Path.Combine(dir, "none"))
        clsZip.ZipIT(Path.Combine(dir, "none"), Path.Combine(dir, "empty.zip"))
        File.WriteAllBytes(Path.Combine(dir, "empty.bak"), New Byte() {})
        For Each other As String In {"other.zip", "notes.txt", "empty.zip", "empty.bak"}
            ' result starts True, so the Assert.False below proves that UnzipIT itself returned
            ' False.
            Dim result As Boolean = True
            Assert.Equal({"Invalid BackUp File"}, Answering(Sub() result = clsZip.UnzipIT(Path.Combine(dir, other), Application.StartupPath + "\")).ToArray())
            Assert.False(result)
            ' A refused file must leave no tempDb.mdb behind.
            Assert.False(File.Exists(AppFile("tempDb.mdb")))
        Next
    End Sub
End Class
