''' <summary>
''' The main menu after login: one entry for each form that no other form opens, under its area.
''' </summary>
Public Class MainMenuForm

    ''' <summary>
    ''' Builds the menu at run time. The first AddMenu call that names an area creates that area, so
    ''' the order of calls sets the order of the areas on the strip and of the entries within each
    ''' one. An entry given a form Type opens that form; an entry given an EventHandler runs that
    ''' handler instead.
    ''' </summary>
    Private Sub MainMenuForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title joins three values with " - ", in the order school name, academic year and
        ' login user.
        Me.Text = SchoolInfo.SchoolName & " - " & acadamicyear & " - " & m_LoginUser
        ' DataTablePrint gets this form's status label and progress bar here on load, before any
        ' menu entry exists that could be clicked.
        DataTablePrint.StatusLabel = StatusLabel
        DataTablePrint.StatusProgressBar = StatusProgressBar
        ' The strip is drawn by BaseRender, which reads the skin's resources.
        MenuStrip1.Renderer = New BaseRender
        ' Setup is created by this first call, so it is the leftmost area.
        AddMenu("Setup", "Settings", GetType(frmschoolname), "Religions", GetType(ReligionForm), "Restore Backup", GetType(RestoreForm))
        ' Both sides go through UCase, so the Users entry is added for the login name admin in any
        ' letter case, such as "Admin" or "ADMIN".
        If UCase(m_LoginUser) = UCase("admin") Then AddMenu("Setup", "Users", GetType(frmUsers))
        ' Setup already exists by now, so Backup is appended below Restore Backup, or below Users
        ' when that entry was added.
        AddMenu("Setup", "Backup", New EventHandler(AddressOf BackupItem_Click))
        AddMenu("Admissions", "Admission Register", GetType(frmAdminRegister), "Change Admission Numbers", GetType(AdminNochangeForm), "Sections and Roll Numbers", GetType(SectionRollNoAllotmentForm), _
                "Year End Process", GetType(frmPromotion), "Course Completed List", GetType(frmCC), "Admission Reports", GetType(AdmissionReportsForm), _
                "Class Wise Strength", GetType(ClassWiseStrengthForm), "Birthday List", GetType(frmBirthdaylist), "Student Performance", GetType(frmStufeeTransView))
        AddMenu("Certificates", "Study Certificate", GetType(Study), "Transfer Certificate", GetType(TC), "Conduct Certificate", GetType(Conduct), "Withdrawals", GetType(frmWithDrawal))
        AddMenu("Fees", "Student Fee Structure", GetType(frmClassFeeConcessionMasterNew), "Class Fee Concession", GetType(ClassFeeConcessionMasterForm), _
                "Fee Settings", GetType(FeeSettingsForm), "Student Receipts", GetType(FeeTransViewForm), "Fee Collections", GetType(frmFeeTransView), _
                "Daily Collection", GetType(FeeDailyTransForm), "Class Wise Dues", GetType(ClassWiseStudentDuesForm), "Consolidated Fee", GetType(ConsolidatedFeeForm), _
                "Fee Report", GetType(frmFeeReport), "Fee Due Slips", GetType(frmFeeDueSlip))
        ' Fees is already on the strip, so this call appends to its drop-down: Fee Collection
        ' comes after Fee Due Slips, and the Fee Heads group follows it.
        AddMenu("Fees", "Fee Collection", GetType(FeeCollectionForm))
        AddMenu("Fees", "Fee Heads", GetType(FeeMasterForm), "Class Fee Structure", GetType(frmClassFeeMaster), "Concessions", GetType(ConcessionsForm), "Extra Fees", GetType(ExtraFeeForm))
        AddMenu("Attendance", "Attendance Entry", GetType(frmAttendance), "Attendance By Class", GetType(AttendanceByClassForm), _
                "Attendance By Student", GetType(AttendanceByStudentForm), "Today Absents", GetType(TodayAbsentsForm), _
                "Attendance Between Dates", GetType(frmAttendanceView), "Holidays List", GetType(frmCalander))
        AddMenu("Attendance", "Absents Between Dates", GetType(AbsentsBetweenDatesForm))
        AddMenu("Marks", "Marks View", GetType(MarksEntryViewForm), "Marks Grades", GetType(MarksGradesForm), "Progress Cards", GetType(MarksProgressCardForm), _
                "Exam Entry", GetType(frmExamEntry), "Marks Entry", GetType(frmMarksEntry), "Progress Reports", GetType(frmProgressView))
        AddMenu("SMS / E-mail", "SMS Templates", GetType(MobileSMSSettingsForm), "E-mail Accounts", GetType(EmailSettingsForm), "SMS Sent List", GetType(AbsentsSMSSentListForm))
        AddMenu("Stores", "Units", GetType(UnitsForm), "Item Groups", GetType(ItemGroupsForm), "Items", GetType(ItemMasterForm), "Suppliers", GetType(SupplierMasterForm), _
                "Purchase", GetType(PurchaseForm), "Purchase Reports", GetType(PurchaseReportsForm), "Stores Issue", GetType(StoresForm))
        AddMenu("Stores", "Stores By Date", New EventHandler(AddressOf StoresReportItem_Click), "Stores Summary", New EventHandler(AddressOf StoresReportItem_Click), _
                "Stores By Bill", New EventHandler(AddressOf StoresReportItem_Click), "Stores Stock", New EventHandler(AddressOf StoresReportItem_Click))
        AddMenu("Accounts", "Over Heads", GetType(OverHeadsForm), "Heads", GetType(HeadsForm), "Sub Heads", GetType(SubHeadsForm), "Receipt", GetType(ReceiptForm), _
                "Payment", GetType(PaymentForm), "Journal", GetType(JVForm), "Contra", GetType(ContraForm), "Day Book", GetType(DayBookForm), "Ledger", GetType(LedgerForm))
        AddMenu("Payroll", "Employees", GetType(EmployeeEntryForm), "Employee Attendance", GetType(EmployeeAttendanceForm), _
                "Attendance By Employee", GetType(EmployeeAttendanceByIdForm), "Attendance Report", GetType(EmployeeAttendanceReportForm), _
                "Employee Holidays", GetType(EmployeeHolidaysForm), "Salaries", GetType(EmployeeSalaryForm))
        AddMenu("Transport", "Routes", GetType(RouteMasterForm), "Points", GetType(PointMasterForm))
        AddMenu("Transport", "Student Transport", GetType(TransportFeeForm))
        ' No earlier call names Reports, so this call creates the Reports area after Transport.
        AddMenu("Reports", "Report Viewer", New EventHandler(AddressOf ReportViewerItem_Click))
        ' Forms whose opener is lost: an entry that must fill the form's fields first names its handler.
        AddMenu("Marks", "Marks Graph", New EventHandler(AddressOf MarksGraphItem_Click))
        ' Each of these entries has a handler that asks for class, medium and exam or section
        ' before it draws or prints anything.
        AddMenu("Marks", "Sections Average Graph", New EventHandler(AddressOf SectionsAverageItem_Click), "Exams Average Graph", New EventHandler(AddressOf ExamsAverageItem_Click), _
                "Exam-wise Progress Cards", New EventHandler(AddressOf ExamWiseProgressCardsItem_Click))
        ' These entries reach their forms only through the handlers below, which set the forms'
        ' fields before showing them.
        AddMenu("Fees", "Class Fee Instalments", New EventHandler(AddressOf ClassFeeItem_Click), "Fee Intimation Slips", New EventHandler(AddressOf IntimationSlipsItem_Click))
        AddMenu("Transport", "Student Transport Month", New EventHandler(AddressOf TransportMonthItem_Click))
        ' Background is an ordinary form entry, added last under Setup.
        AddMenu("Setup", "Background", GetType(Form1))
        ' Exit is a top-level item with no drop-down. It is added after every area, so it ends the
        ' strip.
        Dim ExitItem As New ToolStripMenuItem("Exit")
        AddHandler ExitItem.Click, AddressOf ExitItem_Click
        MenuStrip1.Items.Add(ExitItem)
    End Sub

    ''' <summary>
    ''' Items holds caption and form type pairs; they go under the area's menu, made on first use.
    ''' </summary>
    Private Sub AddMenu(ByVal Area As String, ByVal ParamArray Items() As Object)
        ' AreaItem stays Nothing unless a top-level item's text equals Area exactly. The match is
        ' case-sensitive, so "fees" would start a second area next to "Fees".
        Dim AreaItem As ToolStripMenuItem = Nothing
        For Each mi As ToolStripMenuItem In MenuStrip1.Items
            If mi.Text = Area Then AreaItem = mi
        Next
        If AreaItem Is Nothing Then
            AreaItem = New ToolStripMenuItem(Area)
            MenuStrip1.Items.Add(AreaItem)
        End If
        ' Items is read in pairs, with the caption at i and the target at i + 1. For example,
        ' three pairs give i = 0, 2 and 4. With an odd count, the last Items(i + 1) falls outside
        ' the array.
        For i As Integer = 0 To Items.Length - 1 Step 2
            Dim Item As New ToolStripMenuItem(CStr(Items(i)))
            ' The Tag keeps the target, so FormItem_Click can find out which Type to create.
            ' Handler entries also store their delegate here, but nothing reads it.
            Item.Tag = Items(i + 1)
            ' A delegate is wired to the entry directly. Any other target is treated as a form
            ' Type when clicked, so a wrong kind of object only fails at click time, where
            ' FormItem_Click catches the error.
            If TypeOf Items(i + 1) Is EventHandler Then AddHandler Item.Click, CType(Items(i + 1), EventHandler) Else AddHandler Item.Click, AddressOf FormItem_Click
            AreaItem.DropDownItems.Add(Item)
        Next
    End Sub

    Private Sub FormItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Each click creates a new instance from the Tag's Type, so clicking twice opens two
            ' windows. A Tag that is not a Type or not a Form, or a constructor that throws, ends
            ' up in the Catch below.
            Dim frm As Form = CType(Activator.CreateInstance(CType(CType(sender, ToolStripMenuItem).Tag, Type)), Form)
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>A student's marks in each exam of the class, as bars; the student is picked as the marks entry picks one.</summary>
    Private Sub MarksGraphItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Student starts as an empty item, and PickStudentsForm fills it when the user picks a
        ' student. Below, sub-item 7 is read as the medium, 4 as the class, 5 as the section and 2
        ' as an integer.
        Dim Student As New ListViewItem
        Dim Pick As New PickStudentsForm
        Pick.StudentsSelected = Student
        ' Any result other than OK, including closing the picker, leaves without building a graph.
        If Pick.ShowDialog <> DialogResult.OK Then Exit Sub
        Dim Medium As String = Student.SubItems(7).Text, ClassName As String = Student.SubItems(4).Text
        Dim Graph As New MarksGraphForm
        Graph._GraphType = GraphType.StudentExams
        ' The subject and exam id lists are both built from the picked student's class and medium.
        ' Note the argument order: SubjectIds takes the medium first, ExamIds takes the class
        ' first.
        Graph.StudentExams = MarksClass.ExamWiseStudentAverage_Report(Medium, ClassName, Student.SubItems(5).Text, CInt(Student.SubItems(2).Text), True, SubjectIds(Medium, ClassName), ExamIds(ClassName, Medium))
        Graph.Show()
    End Sub

    ''' <summary>Each section's average in each subject of one exam of a class, as bars (class, medium and exam asked for).</summary>
    Private Sub SectionsAverageItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' All three prompts are always shown. InputBox returns "" on Cancel, and an empty answer
        ' to any one of them ends the command after the third prompt.
        Dim ClassName As String = InputBox("Class", Me.Text), Medium As String = InputBox("Medium", Me.Text), ExamName As String = InputBox("Exam", Me.Text)
        If ClassName = "" Or Medium = "" Or ExamName = "" Then Exit Sub
        ' Sections lists every section that ClsClass returns, comma-joined. The call takes no
        ' class, so the list is not limited to the class asked for.
        Dim Sections As String = Join((From s As DataRow In ClsClass.GetSections().Tables(0).Rows Select CStr(s("SEC"))).ToArray(), ",")
        For Each Exam As DataRow In ExamNamesClass.ExamNamesByClass(ClassName, Medium).Rows
            ' Exam names are compared ignoring case. The first match draws the graph and Exit Sub
            ' stops, so the message below appears only when no exam matched.
            If UCase(Exam("examName")) = UCase(ExamName) Then
                Dim Graph As New MarksGraphForm
                Graph._GraphType = GraphType.SectionAverage
                Graph.StudentExams = MarksClass.ClassSectionsAverage_Report(Medium, ClassName, CInt(Exam("id")), True, SubjectIds(Medium, ClassName), Sections)
                Graph.Show()
                Exit Sub
            End If
        Next
        MessageBox.Show("No exam " & ExamName & " found for class " & ClassName & " (" & Medium & ")", Me.Text)
    End Sub

    ''' <summary>A section's average in each subject of each exam of its class, as bars (class, medium and section asked for).</summary>
    Private Sub ExamsAverageItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ClassName As String = InputBox("Class", Me.Text), Medium As String = InputBox("Medium", Me.Text), Section As String = InputBox("Section", Me.Text)
        If ClassName = "" Or Medium = "" Or Section = "" Then Exit Sub
        Dim Exams As String = ExamIds(ClassName, Medium)
        ' An empty id list means the class has no exams in that medium. The command stops here
        ' instead of passing an empty list on.
        If Exams = "" Then MessageBox.Show("No exam found for class " & ClassName & " (" & Medium & ")", Me.Text) : Exit Sub
        Dim Graph As New MarksGraphForm
        Graph._GraphType = GraphType.ExamsAverage
        Graph.StudentExams = MarksClass.ExamWiseAverage_Report(Medium, ClassName, Section, True, SubjectIds(Medium, ClassName), Exams)
        Graph.Show()
    End Sub

    ''' <summary>A card per student of a section with the marks of every exam of the class, printed (a PDF with the Window print type); class, medium and section asked for.</summary>
    Private Sub ExamWiseProgressCardsItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ClassName As String = InputBox("Class", Me.Text), Medium As String = InputBox("Medium", Me.Text), Section As String = InputBox("Section", Me.Text)
        If ClassName = "" Or Medium = "" Or Section = "" Then Exit Sub
        Dim Exams As String = ExamIds(ClassName, Medium)
        If Exams = "" Then MessageBox.Show("No exam found for class " & ClassName & " (" & Medium & ")", Me.Text) : Exit Sub
        ' The section is passed inside single quotes, for example 'A', while the graph commands
        ' pass it bare. The report is made at once and no form is shown.
        MarksClass.ExamWiseAllStudentsAverage_Report(Medium, ClassName, "'" & Section & "'", Exams, "Rank", True, SubjectIds(Medium, ClassName), True, ReportType.Both)
    End Sub

    Private Function SubjectIds(ByVal Medium As String, ByVal ClassName As String) As String
        ' Joins the ID column of the class's subjects with commas. For example, ids 3, 5 and 8
        ' give "3,5,8", and no subjects give "".
        Return Join((From s As DataRow In SubjectListClass.GetSubjectsByClass(Medium, ClassName).Rows Select CStr(s("ID"))).ToArray(), ",")
    End Function

    Private Function ExamIds(ByVal ClassName As String, ByVal Medium As String) As String
        ' Joins the class's exam ids the same way. It returns "" when there are none, and the exam
        ' commands test for that.
        Return Join((From x As DataRow In ExamNamesClass.ExamNamesByClass(ClassName, Medium).Rows Select CStr(x("id"))).ToArray(), ",")
    End Function

    ''' <summary>The instalments of one fee of a class (class, medium and fee name asked for).</summary>
    Private Sub ClassFeeItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Class and medium go to the form exactly as typed. Neither is checked against any list.
        Dim Details As New frmClassFeeDetails
        Details.ClassName = InputBox("Class", Me.Text)
        Details.Medium = InputBox("Medium", Me.Text)
        Dim FeeName As String = InputBox("Fee", Me.Text)
        ' Fee names are compared ignoring case, and the last match wins. If no fee matches, FeeId
        ' keeps the value the new form starts with, and the form is shown anyway.
        For Each Fee As FeeMasterClass_Properties In FeeMasterClass.GetFeeList()
            If UCase(Fee.FeeName) = UCase(FeeName) Then Details.FeeId = Fee.Id
        Next
        Details.Show()
    End Sub

    ''' <summary>Fee dues intimation slips of a class and section between two dates, as a PDF or a Word document (all asked for).</summary>
    Private Sub IntimationSlipsItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ClassName As String = InputBox("Class", Me.Text)
        Dim Section As String = InputBox("Section", Me.Text)
        Dim FromText As String = InputBox("Dues from (dd/mm/yyyy)", Me.Text, Today.ToString("dd/MM/yyyy"))
        Dim ToText As String = InputBox("Dues to (dd/mm/yyyy)", Me.Text, Today.ToString("dd/MM/yyyy"))
        ' IsDate and CDate read the text in the current culture. The dd/mm/yyyy default is
        ' therefore read as day first only where the culture puts the day first.
        If Not IsDate(FromText) OrElse Not IsDate(ToText) Then Exit Sub
        Dim FromDate As Date = CDate(FromText), ToDate As Date = CDate(ToText)
        Dim Header As String = InputBox("Heading", Me.Text, "FEE DUES")
        Dim Note As String = InputBox("Note", Me.Text)
        Dim Signature As String = InputBox("Signed", Me.Text, "Principal")
        ' Class and section are passed as one-element arrays, so the slips cover exactly one class
        ' and one section.
        Dim Dues As DataTable = Fee_TransactionClass.GetStudentDuesforIntimationSlips({ClassName}, {Section}, FromDate, ToDate, acadamicyear)
        ' The slips print every column after the four student columns as a fee.
        Dues.Columns.Remove("Email") : Dues.Columns.Remove("Mobile")
        ' Only the answer "Word", in any case, makes Word slips. Anything else, including the
        ' empty answer on Cancel, makes the PDF.
        If UCase(InputBox("PDF or Word", Me.Text, "PDF")) = "WORD" Then
            IntimationSlips_WordClass.GenerateSlips(Dues, Header, Note, "", "", Signature)
        Else
            IntimationSlips_PDFClass.GenerateSlips(Dues, Header, Note, "", "", Signature)
        End If
    End Sub

    ''' <summary>A stores report of StoreUsageClass: sale account (item group for the stock; All for every one) and dates asked for.</summary>
    Private Sub StoresReportItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' One handler serves all four stores entries. The clicked entry's caption chooses both the
        ' prompt and the report, so renaming one of those captions in Load needs the same change
        ' here.
        Dim Report As String = CType(sender, ToolStripMenuItem).Text
        Dim Name As String = InputBox(If(Report = "Stores Stock", "Item Group", "Sale Account"), Me.Text, "All")
        Dim FromText As String = InputBox("From Date", Me.Text, Today.ToShortDateString())
        Dim ToText As String = InputBox("To Date", Me.Text, Today.ToShortDateString())
        If Not IsDate(FromText) OrElse Not IsDate(ToText) Then Exit Sub
        ' Id stays -1 when no group or account matches the name. That is what happens with the
        ' default answer All, unless a group or account is named that way. The name itself is
        ' passed on as well.
        Dim Id As Integer = -1
        If Report = "Stores Stock" Then
            ' Group names are compared ignoring case, and the last match sets Id.
            For Each Group As Item_GroupsClass_Properties In Item_GroupsClass.GetGroupsList()
                If UCase(Group.GroupName) = UCase(Name) Then Id = Group.GroupID
            Next
            StoreUsageClass.StoresStock(Id, Name, CDate(FromText), CDate(ToText), StatusLabel, StatusProgressBar)
            Exit Sub
        End If
        ' Sale accounts are looked for among the sub-heads of head 30, ignoring case, and the last
        ' match wins.
        For Each Account As SubHeads_Properties In SubHeadsClass.GetSubHeadsListByHead(30)
            If UCase(Account.SHName) = UCase(Name) Then Id = Account.SHNo
        Next
        ' The three captions differ, so at most one of these three reports runs for a click.
        If Report = "Stores By Date" Then StoreUsageClass.StoresDateWiseItem(Id, Name, CDate(FromText), CDate(ToText), StatusLabel, StatusProgressBar)
        If Report = "Stores Summary" Then StoreUsageClass.StoresSummary(Id, Name, CDate(FromText), CDate(ToText), StatusLabel, StatusProgressBar)
        If Report = "Stores By Bill" Then StoreUsageClass.StoresBook(Id, Name, CDate(FromText), CDate(ToText), StatusLabel, StatusProgressBar)
    End Sub

    ''' <summary>One month of a picked student's transport, changed in frmFeeTransportModify.</summary>
    Private Sub TransportMonthItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Student As New ListViewItem
        Dim Pick As New PickStudentsForm
        Pick.StudentsSelected = Student
        If Pick.ShowDialog <> DialogResult.OK Then Exit Sub
        ' The transport months are looked up by the item's Text. The modify form, however, gets
        ' sub-item 2 as its admission number.
        Dim Months As DataTable = Transport_FeeClass.GetTransportMonths(Student.Text, acadamicyear)
        If Months.Rows.Count = 0 Then MessageBox.Show("No data found") : Exit Sub
        ' The month offered by default is the first row's tMonth.
        Dim MonthName As String = InputBox("Month", Me.Text, Months.Rows(0)("tMonth"))
        For Each Month As DataRow In Months.Rows
            ' Each row whose month matches, ignoring case, opens its own modify form. A month that
            ' matches nothing opens no form and shows no message.
            If UCase(Month("tMonth")) = UCase(MonthName) Then
                Dim Modify As New frmFeeTransportModify
                Modify.myTransId = Month("Id") : Modify.myRouteId = Month("route") : Modify.myPointId = Month("point")
                Modify.myAdminNo = Student.SubItems(2).Text : Modify.myStatus = Month("status")
                Modify.myMonth = Month("tMonth") : Modify.myAmount = Month("amount")
                Modify.Show()
            End If
        Next
    End Sub

    ''' <summary>The last report written (Report.txt), which the viewer loads; before any report there is none to show.</summary>
    Private Sub ReportViewerItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A Report.txt file in the program folder is taken as proof that a report exists. The
        ' viewer itself is opened without being given a path.
        If Not IO.File.Exists(Application.StartupPath + "\Report.txt") Then MessageBox.Show("No report has been made yet") : Exit Sub
        Dim Viewer As New ReportViewerForm
        Viewer.Show()
    End Sub

    ''' <summary>The zip that Restore Backup takes: clsZip.ZipIT of a folder holding a copy of SMGS.mdb, saved where asked.</summary>
    Private Sub BackupItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The suggested file name ends with today's date in yyyy-MM-dd form.
        Dim Save As New SaveFileDialog With {.Filter = "Backup (*.zip)|*.zip", .FileName = "SMGS Backup " & Format(Today, "yyyy-MM-dd") & ".zip"}
        If Save.ShowDialog <> DialogResult.OK Then Exit Sub
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "SMGS Backup")
        ' The temporary folder is deleted and created again, so the zip holds only the fresh copy
        ' of SMGS.mdb and nothing left over from an earlier backup.
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        IO.Directory.CreateDirectory(Folder)
        ' File.Copy does not overwrite, but that is safe here because the folder was just emptied.
        IO.File.Copy(Application.StartupPath & "\SMGS.mdb", IO.Path.Combine(Folder, "SMGS.mdb"))
        clsZip.ZipIT(Folder, Save.FileName)
        MessageBox.Show("Backup saved: " & Save.FileName, Me.Text)
    End Sub

    Private Sub ExitItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Application.Exit closes every open form, including forms opened from this menu.
        Application.Exit()
    End Sub

    Private Sub MainMenuForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The licence form stays hidden as the main form, so closing the menu ends the program.
        Application.Exit()
    End Sub
End Class
