Imports System.IO
Imports System.Net.Sockets
''' <summary>
''' SMS and e-mail to the parents of a day's absentees. The tests start the hosts themselves: the
''' GSM modem stand-in (stubs/GsmModem, joined to a pseudo-terminal by socat) and Debian's aiosmtpd
''' on 127.0.0.1:25, keeping messages in a Maildir.
''' </summary>
Public Class MessagesTests

    <Fact>
    Public Sub TodayAbsentsSmsGoesThroughTheModemAndIsListedAsSent()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim pty As String = Path.Combine(Path.GetTempPath(), "msgtest_gsm0")
        Dim modemLog As String = pty & ".txt"
        ' The old log is deleted so the asserts read only this run's lines.
        File.Delete(modemLog)
        File.Delete(pty) ' a link left by an earlier run
        Dim exe As String = Path.GetFullPath(AppFile("../../../../../stubs/GsmModem/bin/Debug/net48/GsmModem.exe"))
        ' socat makes a pseudo-terminal, links it at the temp path, sets it raw without echo, and
        ' joins it to the modem program, which writes what it receives to the log path given as
        ' its argument.
        Dim socat As Object = StartProcess("socat", "PTY,link=" & pty & ",raw,echo=0 ""EXEC:mono " & exe & " " & modemLog & """")
        Try
            ' The link appears only once socat has made the terminal, so the program must not open
            ' the port earlier.
            WaitFor(Function() File.Exists(pty))
            ' The pseudo-terminal's path is saved as the comm port, so the program opens it as its
            ' modem.
            Sql("Insert into ComPortSettings(MobileNo, CommPort) values(?, ?)", "9000000000", pty).ExecuteNonQuery()
            ' Three absentees: one with a usable mobile, one with none, and one with a malformed
            ' number for the modem to refuse.
            AddAbsentee("A1", "Asha", "Rao", 1, "9876543210", "")
            AddAbsentee("A2", "Ravi", "Kumar", 2, "", "")
            AddAbsentee("A3", "Mina", "Das", 3, "98-76", "")
            Dim smsForm As TodayAbsentsSMSForm = OpenMessageForm(Of TodayAbsentsSMSForm)(menu, False)
            ' View sends the messages and ends with the completion box, which ClickPastMessageBox
            ' closes.
            ClickPastMessageBox(smsForm.ViewButton)

            Dim rows As DataRowCollection = smsForm.myAbsents.Rows
            Dim text As String = "Dear Parent, your ward Asha K Rao, Adm No A1, Class X-A, Roll No 1, was absent on " & Date.Today.ToString("dd/MMM/yy") & "."
            ' The stand-in holds exactly the one message; no mobile is skipped; a refused number fails.
            Assert.Equal({"9876543210" & vbTab & SMSTitle & ":" & text}, File.ReadAllLines(modemLog).Select(Function(l) l.Substring(l.IndexOf(vbTab) + 1)))
            Assert.Equal("Sent", rows(0)("status"))
            ' The row without a mobile is skipped and keeps a null status. The malformed one holds
            ' the modem's error text as its status, so Sent is 1 and Failed is 1.
            Assert.Equal(DBNull.Value, rows(1)("status"))
            Assert.Equal("+CMS ERROR: 305", rows(2)("status"))
            Assert.Equal("Sent: 1", smsForm.SentMessagesLabel.Text)
            Assert.Equal("Failed: 1", smsForm.FailedLabel.Text)

            Dim sentList As AbsentsSMSSentListForm = OpenFromMenu(Of AbsentsSMSSentListForm)(menu, "SMS / E-mail", "SMS Sent List")
            sentList.ReportTypeComboBox.Text = "Today Absents (AM or PM)"
            sentList.ViewButton.PerformClick()
            ' The sent list keeps the text without the title prefix and lists only the one message
            ' that went through.
            Dim listed As DataTable = sentList.SentListDataGridView.DataSource
            Assert.Equal(1, listed.Rows.Count)
            Assert.Equal("A1", listed.Rows(0)("admin_no1"))
            Assert.Equal(text, listed.Rows(0)("Message"))
        Finally
            socat.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub TodayAbsentsEmailReachesTheServerRefusedAndMalformedAddressesFail()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim mailDir As String = Path.Combine(Path.GetTempPath(), "msgtest_mail")
        If Directory.Exists(mailDir) Then Directory.Delete(mailDir, True)
        ' aiosmtpd runs without switching user, listens on port 25, and its Mailbox handler keeps
        ' each accepted mail in a Maildir at mailDir.
        Dim server As Object = StartProcess("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:25 -c aiosmtpd.handlers.Mailbox " & mailDir)
        Try
            ' The test waits until a TCP connection to port 25 succeeds, so the first send finds
            ' the server up.
            WaitFor(Function() Listening(25))
            Sql("Insert into Emails(EmailId, Pwd, Port, Host) values(?, ?, ?, ?)", "office@school.example", "secret", 0, "127.0.0.1").ExecuteNonQuery()
            SchoolInfo.City = "Pune" ' the school's place, which the login reads from the school settings
            ' Four absentees: a plain address, an address with a non-ASCII character that the
            ' server refuses, a string that is not an address, and one with no e-mail, which is
            ' skipped.
            AddAbsentee("E1", "Asha", "Rao", 1, "", "parent1@example.com")
            AddAbsentee("E2", "Ravi", "Kumar", 2, "", "pärent@example.com")
            AddAbsentee("E3", "Mina", "Das", 3, "", "not an address")
            AddAbsentee("E4", "Anil", "Shah", 4, "", "")
            Dim mailForm As TodayAbsentsEMailForm = OpenMessageForm(Of TodayAbsentsEMailForm)(menu, True)
            mailForm.EmailComboBox.SelectedIndex = 0
            ' Setting SelectedIndex does not raise the committed-selection event, so it is raised
            ' here to make the form take up the account.
            Raise(mailForm.EmailComboBox, "OnSelectionChangeCommitted", EventArgs.Empty)
            ClickPastMessageBox(mailForm.ViewButton)
            Dim rows As DataRowCollection = mailForm.myAbsents.Rows
            ' Sending runs in the background, so the test pumps messages until both rows that
            ' reach the server have a status.
            WaitFor(Function() Not IsDBNull(rows(0)("status")) AndAlso Not IsDBNull(rows(1)("status")))

            Dim text As String = "Dear Parent, your ward Asha K Rao, Admission No E1, Class X-A, was absent on " & Date.Today.ToString("dd/MMM/yy") & ". Principal, " & SchoolInfo.SchoolName & ", Pune"
            ' The new folder of the Maildir holds delivered mail, and the test expects one file,
            ' for the plain address only.
            Dim mails() As String = Directory.GetFiles(Path.Combine(mailDir, "new"))
            Assert.Single(mails)
            Dim mail As String = File.ReadAllText(mails(0))
            ' The headers end at the first blank line. The Maildir file is split on LF alone.
            Dim headers As String = mail.Substring(0, mail.IndexOf(vbLf & vbLf))
            Assert.Contains("To: parent1@example.com" & vbLf, headers)
            Assert.Contains("Subject: Today Absents" & vbLf, headers)
            ' The body is base64 of UTF-8 text, so it is decoded before it is compared with the
            ' expected message.
            Dim body As String = System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(mail.Substring(headers.Length).Trim()))
            Assert.Equal(text, body)
            Assert.Equal("Sent", rows(0)("status"))
            Assert.StartsWith("[Today Absents] System.Net.Mail.SmtpFailedRecipientsException", rows(1)("status"))
            ' The malformed address fails with the .NET format message before any mail is sent,
            ' and the row with no address keeps a null status.
            Assert.Equal("The specified string is not in the form required for an e-mail address.", rows(2)("status"))
            Assert.Equal(DBNull.Value, rows(3)("status"))
            ' Each sent mail is recorded in EmailsSent with its recipient, so it can be looked up
            ' here by the message text.
            Assert.Equal("parent1@example.com", Sql("Select Email from EmailsSent where Message=?", text).ExecuteScalar())
            Assert.Equal("Sent: 1", mailForm.SentMessagesLabel.Text)

            ' The preview button of the first row shows its message.
            mailForm.StudentsDataGridView.CurrentCell = mailForm.StudentsDataGridView.Rows(0).Cells("Preview")
            Dim shown As String = Nothing
            WhenOpen(Of EmailPreviewForm)(Sub(preview)
                                              shown = preview.WebBrowser1.Text
                                              preview.Close()
                                          End Sub)
            ' The preview watcher is set up first. Raising the content click at column 7 of row 0
            ' opens the preview form, whose text the watcher reads before closing it.
            Raise(mailForm.StudentsDataGridView, "OnCellContentClick", New DataGridViewCellEventArgs(7, 0))
            Assert.Equal(text, shown)
        Finally
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub AbsentsBetweenDatesSmsTellsTheAbsentDatesAndPercentage()
        Dim menu As MainMenuForm = StartAsAdmin()
        WithModem(Sub(modemLog)
                      AddAbsentee("A1", "Asha", "Rao", 1, "9876543210", "")
                      ClickPastMessageBox(OpenBetweenForm(Of AbsentsBetweenSMSForm)(menu, True, False).ViewButton)
                      Dim today As String = Date.Today.ToString("dd-MMM")
                      ' AddAbsentee marks the morning absent and the afternoon present, so for the
                      ' single day one of two sessions is attended, giving 50.00.
                      Assert.Equal({"9876543210" & vbTab & SMSTitle & ":Dear Parent, your ward Asha K Rao, Adm No A1, Class X-A, was absent on " & Date.Today.ToString("dd/MM") & " AM from " & today & " to " & today & ". Attendance: 50.00"},
                                   File.ReadAllLines(modemLog).Select(Function(l) l.Substring(l.IndexOf(vbTab) + 1)))
                  End Sub)
    End Sub

    <Fact>
    Public Sub AttendanceBetweenDatesSmsTellsThePercentage()
        Dim menu As MainMenuForm = StartAsAdmin()
        WithModem(Sub(modemLog)
                      AddAbsentee("A1", "Asha", "Rao", 1, "9876543210", "")
                      ClickPastMessageBox(OpenBetweenForm(Of AttendanceBetweenSMSForm)(menu, False, False).ViewButton)
                      Dim today As String = Date.Today.ToString("dd-MMM")
                      Assert.Equal({"9876543210" & vbTab & SMSTitle & ":Dear Parent, attendance of your ward Asha K Rao, Adm No A1, Class X-A, Roll No 1, from " & today & " to " & today & ": 50.00"},
                                   File.ReadAllLines(modemLog).Select(Function(l) l.Substring(l.IndexOf(vbTab) + 1)))
                  End Sub)
    End Sub

    <Fact>
    Public Sub AbsentsBetweenDatesEmailIsDeliveredAndCountedAsSent()
        Dim menu As MainMenuForm = StartAsAdmin()
        WithMailServer(Sub(newMails)
                           AddAbsentee("E1", "Asha", "Rao", 1, "", "parent1@example.com")
                           AddAbsentee("E2", "Ravi", "Kumar", 2, "", "parent2@example.com")
                           Dim mailForm As AbsentsBetweenEMailForm = OpenBetweenForm(Of AbsentsBetweenEMailForm)(menu, True, True)
                           SendMails(mailForm.EmailComboBox, mailForm.ViewButton, mailForm.myAbsents)
                           ' Both absentees have plain addresses, so two mails reach the folder
                           ' and both count as sent.
                           Assert.Equal(2, Directory.GetFiles(newMails).Length)
                           Assert.Contains("was absent on " & Date.Today.ToString("dd/MM") & " AM between", CStr(mailForm.myAbsents.Rows(0)("Message")))
                           Assert.Equal("Sent: 2", mailForm.SentMessagesLabel.Text)
                       End Sub)
    End Sub

    <Fact>
    Public Sub AttendanceBetweenDatesEmailIsDeliveredAndCountedAsSent()
        Dim menu As MainMenuForm = StartAsAdmin()
        WithMailServer(Sub(newMails)
                           AddAbsentee("E1", "Asha", "Rao", 1, "", "parent1@example.com")
                           AddAbsentee("E2", "Ravi", "Kumar", 2, "", "parent2@example.com")
                           Dim mailForm As AttendanceBetweenEMailForm = OpenBetweenForm(Of AttendanceBetweenEMailForm)(menu, False, True)
                           SendMails(mailForm.EmailComboBox, mailForm.ViewButton, mailForm.myAbsents)
                           Assert.Equal(2, Directory.GetFiles(newMails).Length)
                           ' The second row is present for half of the one day as well, so its
                           ' message also gives 50.00.
                           Assert.Contains("is 50.00 percent", CStr(mailForm.myAbsents.Rows(1)("Message")))
                           Assert.Equal("Sent: 2", mailForm.SentMessagesLabel.Text)
                       End Sub)
    End Sub

    <Fact>
    Public Sub AbsentsBetweenDatesLeavesOutAnUntickedStudent()
        Dim menu As MainMenuForm = StartAsAdmin()
        AddAbsentee("E1", "Asha", "Rao", 1, "", "parent1@example.com")
        AddAbsentee("E2", "Ravi", "Kumar", 2, "", "parent2@example.com")
        ' Passing 0 unticks the first row before the e-mail form opens, so only the second student
        ' is handed on.
        Dim mailForm As AbsentsBetweenEMailForm = OpenBetweenForm(Of AbsentsBetweenEMailForm)(menu, True, True, 0)
        Assert.Equal("Total No of Mails: 1", mailForm.TotalNoofMessagesLabel.Text)
        Assert.Equal("E2", mailForm.myAbsents.Rows(0)("admin_no1"))
    End Sub

    ' What AbsentsBetweenDatesForm hands on: class X-A today, absentees only (the absents forms) or
    ' all (the attendance forms), less the row unticked, if any. Its SMS and e-mail buttons show
    ' only outside the Standard edition.
    Private Function OpenBetweenForm(Of T As Form)(ByVal menu As MainMenuForm, ByVal absentsOnly As Boolean, ByVal email As Boolean, Optional ByVal untick As Integer = -1) As T
        ' The edition is a shared global. It is switched so the SMS and e-mail buttons show, and
        ' it is restored in Finally even if a step throws.
        Dim edition As String = ProductType
        ProductType = "Premium"
        Try
            Dim between As AbsentsBetweenDatesForm = OpenFromMenu(Of AbsentsBetweenDatesForm)(menu, "Attendance", "Absents Between Dates")
            between.ClassComboBox.Text = "X" : between.SectionComboBox.Text = "A"
            between.FromDateTimePicker.Value = Date.Today : between.ToDateTimePicker.Value = Date.Today
            between.AbsentsCheckBox.Checked = absentsOnly
            between.ViewButton.PerformClick()
            ' Writing "N" to ChkOption in the bound table is the same as the user unticking that
            ' row's box.
            If untick >= 0 Then CType(between.StudentsDataGridView.DataSource, DataTable).Rows(untick)("ChkOption") = "N"
            If email Then between.EmailButton.PerformClick() Else between.SMSButton.PerformClick()
        Finally
            ProductType = edition
        End Try
        ' The most recently opened form of type T is the one the button just opened.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' Runs the test with the GSM modem stand-in on a pseudo-terminal as the program's modem; gives the modem's log.
    Private Sub WithModem(ByVal test As Action(Of String))
        Dim pty As String = Path.Combine(Path.GetTempPath(), "msgtest_gsm0")
        Dim modemLog As String = pty & ".txt"
        File.Delete(modemLog)
        File.Delete(pty)
        Dim exe As String = Path.GetFullPath(AppFile("../../../../../stubs/GsmModem/bin/Debug/net48/GsmModem.exe"))
        Dim socat As Object = StartProcess("socat", "PTY,link=" & pty & ",raw,echo=0 ""EXEC:mono " & exe & " " & modemLog & """")
        Try
            WaitFor(Function() File.Exists(pty))
            Sql("Insert into ComPortSettings(MobileNo, CommPort) values(?, ?)", "9000000000", pty).ExecuteNonQuery()
            test(modemLog)
        Finally
            socat.Kill()
        End Try
    End Sub

    ' Runs the test with aiosmtpd on 127.0.0.1:25 as the school's e-mail account; gives the Maildir's folder of new mails.
    Private Sub WithMailServer(ByVal test As Action(Of String))
        Dim mailDir As String = Path.Combine(Path.GetTempPath(), "msgtest_mail")
        If Directory.Exists(mailDir) Then Directory.Delete(mailDir, True)
        Dim server As Object = StartProcess("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:25 -c aiosmtpd.handlers.Mailbox " & mailDir)
        Try
            WaitFor(Function() Listening(25))
            Sql("Insert into Emails(EmailId, Pwd, Port, Host) values(?, ?, ?, ?)", "office@school.example", "secret", 0, "127.0.0.1").ExecuteNonQuery()
            test(Path.Combine(mailDir, "new"))
        Finally
            server.Kill()
        End Try
    End Sub

    ' Picks the school's account and sends, answering each message box, until every mail has its status.
    Private Sub SendMails(ByVal account As ComboBox, ByVal send As Button, ByVal rows As DataTable)
        account.SelectedIndex = 0
        Raise(account, "OnSelectionChangeCommitted", EventArgs.Empty)
        Answering(Sub()
                      send.PerformClick()
                      ' The wait ends when every row either has no e-mail or has a status, so
                      ' skipped rows do not hold it up.
                      WaitFor(Function() rows.Rows.Cast(Of DataRow)().All(Function(r) r("Email").ToString = "" OrElse Not IsDBNull(r("status"))))
                  End Sub)
    End Sub

    ' What TodayAbsentsForm hands on: today's absentees of class X, section A, from its own View.
    ' Its SMS and e-mail buttons show only outside the Standard edition, so the test sets one.
    Private Function OpenMessageForm(Of T As Form)(ByVal menu As MainMenuForm, ByVal email As Boolean) As T
        Dim edition As String = ProductType
        ProductType = "Premium"
        Try
            Dim absents As TodayAbsentsForm = OpenFromMenu(Of TodayAbsentsForm)(menu, "Attendance", "Today Absents")
            absents.tDateTimePicker.Value = Date.Today
            absents.ClassComboBox.Text = "X"
            absents.SectionComboBox.Text = "A"
            absents.ViewButton.PerformClick()
            If email Then absents.EmailButton.PerformClick() Else absents.SMSButton.PerformClick()
        Finally
            ProductType = edition
        End Try
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' A student of class X-A (middle name K) absent this morning, with the parent's mobile and e-mail.
    Private Sub AddAbsentee(ByVal adminNo As String, ByVal first As String, ByVal last As String, ByVal rollNo As Integer, ByVal mobile As String, ByVal email As String)
        ' Class X and section A are inserted only on the first call. Later calls find a class
        ' already there.
        If Sql("Select count(*) from cls").ExecuteScalar() = 0 Then
            Sql("Insert into cls(cls) values(?)", "X").ExecuteNonQuery()
            Sql("Insert into sec(SEC) values(?)", "A").ExecuteNonQuery()
        End If
        Sql("Insert into Adm_CurrentStudent(admin_no1, first_name, middle_name, last_name, Mobile, Email, status, yea, sec) values(?, ?, 'K', ?, ?, ?, 'A', 'X', 'A')", adminNo, first, last, mobile, email).ExecuteNonQuery()
        Sql("Insert into Adm_StudentClasses(admin_no1, academicyear, yea, sec, rollNo) values(?, ?, 'X', 'A', ?)", adminNo, acadamicyear, rollNo).ExecuteNonQuery()
        ' The attendance row is keyed by the student's admin_no, which is looked up after the
        ' insert. AM "N" and PM "Y" make each added student absent in the morning only.
        Sql("Insert into Student_Attendance(tDate, admin_no, cls, sec, academicyear, AM, PM) values(?, ?, 'X', 'A', ?, 'N', 'Y')", Date.Today, Sql("Select admin_no from Adm_CurrentStudent where admin_no1=?", adminNo).ExecuteScalar(), acadamicyear).ExecuteNonQuery()
    End Sub

    ' The send ends with a "Completed" box; the user's OK is given by closing it when it opens.
    Private Sub ClickPastMessageBox(ByVal button As Button)
        ' The watcher starts before the click, so it is already polling when the modal completion
        ' box opens, and it closes that box as the user's OK.
        WhenOpen(Of Form)(Sub(box) box.Close(), "MessageBoxForm")
        button.PerformClick()
    End Sub

    ' Runs act on the next form of type T (and class name, if given) that opens, while a modal loop runs.
    Private Sub WhenOpen(Of T As Form)(ByVal act As Action(Of T), Optional ByVal typeName As String = Nothing)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' The latest open form of type T is taken, and when typeName is
                                   ' given only a form whose runtime class has that name.
                                   Dim f As T = Application.OpenForms.OfType(Of T)().LastOrDefault(Function(o) typeName Is Nothing OrElse o.GetType().Name = typeName)
                                   If f Is Nothing Then Exit Sub
                                   ' The timer is disposed before act runs, so an act that opens
                                   ' its own modal loop cannot have this handler fire again.
                                   timer.Dispose()
                                   act(f)
                               End Sub
        timer.Start()
    End Sub

    ' Pumps the message loop (for the mail client's completion callbacks) until done, at most 20 s.
    Private Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim until As Date = Date.Now.AddSeconds(20)
        ' DoEvents lets queued callbacks run on this thread between checks. After 20 s the loop
        ' ends and the Assert fails the test.
        Do Until done() OrElse Date.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Assert.True(done())
    End Sub

    ' Starts a host program with the framework's Process (the program's own Process stand-in
    ' shares its name, so it is reached by its assembly); killed by the test at its end.
    Private Function Listening(ByVal port As Integer) As Boolean
        ' A successful connection means something is listening on the port. A SocketException, as
        ' when the connection is refused, gives False.
        Try
            Using client As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function
End Class
