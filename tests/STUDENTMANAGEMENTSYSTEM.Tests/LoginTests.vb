''' <summary>The start: licence form, trial limit, login and its rights.</summary>
Public Class LoginTests

    <Fact>
    Public Sub LicenceFormShowsTheProductKeyOfThisMachine()
        FreshDatabase()
        Dim licence As New SerialKeyForm
        ' Showing the form runs its load, which fills both the hidden serial in Tag and the key
        ' text before the asserts read them.
        licence.Show()
        ' The volume serial of this machine's system drive (WMI stand-in), and the key shown for it.
        Assert.Matches("^[0-9A-F]{8}$", CStr(licence.ProductKeyTextBox.Tag))
        ' The key is only checked to be non-empty. Its exact text is not fixed by this test.
        Assert.NotEqual("", licence.ProductKeyTextBox.Text)
        ' Disposing closes the form, so later scans of Application.OpenForms in other tests do not
        ' find it.
        licence.Dispose()
    End Sub

    <Fact>
    Public Sub LoginRefusesEmptyAndWrongPasswordThenSetsRights()
        FreshDatabase()
        Dim login As frmlogin = Trial()
        Assert.Equal("2026-27", login.cmbAcademicYear.Text)
        login.txtUserId.Text = "admin"
        login.ButLogin.PerformClick()
        ' With only the user id typed, the form refuses before checking the password and shows the
        ' fill-in message.
        Assert.Equal("User Id, Password and Academic Year should be filled", login.MessageLabel.Text)
        login.txtPassword.Text = "wrong"
        login.ButLogin.PerformClick()
        Assert.Equal("Invalid User Id or Password", login.MessageLabel.Text)
        ' After both refusals the global login user is still Nothing. Only a good login sets it.
        Assert.Null(m_LoginUser)
        login.txtPassword.Text = "admin"
        ' The right password sets the shared globals that the asserts below read: the user, the
        ' academic year and the rights strings.
        login.ButLogin.PerformClick()
        Assert.Equal("admin", m_LoginUser)
        Assert.Equal("2026-27", acadamicyear)
        Assert.Equal("Yes", P_AttnEntry)
        Assert.Equal("Yes", P_AccountsDelete)
        ' A trial copy does not save admission changes ("You can not save trail version").
        Assert.Equal("No", P_AdmnEntry)
        ' A good login opens exactly one main menu, and the reader it leaves behind is not
        ' Nothing.
        Assert.Single(Application.OpenForms.OfType(Of MainMenuForm)())
        Assert.NotNull(myReader)
    End Sub

    <Fact>
    Public Sub LoginTakesTheUsersPrintAndReceiptOptions()
        FreshDatabase()
        ' The settings file is written before the login, with a row for admin asking for receipt
        ' numbers and the Window print type. The login reads it and turns both flags on.
        IO.File.WriteAllText(AppFile("LInfo.xml"), "<NewDataSet><LInfo><UserId>admin</UserId><ReceiptNo>Enable</ReceiptNo><PrintType>Window</PrintType></LInfo></NewDataSet>")
        ' Both flags are cleared first, so a True afterwards can only come from the login's read
        ' of the file.
        LaserPrint = False : ReceiptNoEnable = False
        Dim login As frmlogin = Trial()
        login.txtUserId.Text = "admin" : login.txtPassword.Text = "admin"
        login.ButLogin.PerformClick()
        Assert.True(LaserPrint)
        Assert.True(ReceiptNoEnable)
        ' The flags are shared globals, so they are cleared again and later tests start from
        ' False.
        LaserPrint = False : ReceiptNoEnable = False
    End Sub

    <Fact>
    Public Sub FirstLoginAsksForTheSchoolAndGradesThenUsers()
        ' The "Y" argument gives a first-login database. The last asserts check that the settings
        ' file has turned it to "N".
        FreshDatabase("Y")
        Dim login As frmlogin = Trial()
        login.txtUserId.Text = "admin"
        login.txtPassword.Text = "admin"
        Dim users As Integer = 0
        ' Act as the user on the modal windows that the login opens: the settings form, then the
        ' users form that opens as it closes (message boxes are answered by Answering's timer).
        Dim onSchool As New Timer With {.Interval = 100}
        AddHandler onSchool.Tick, Sub()
                                      Dim school As frmschoolname = Application.OpenForms.OfType(Of frmschoolname)().FirstOrDefault(Function(f) f.Visible)
                                      If school Is Nothing Then Exit Sub
                                      ' The timer is stopped before acting, because the clicks
                                      ' below can pump messages and would otherwise run this
                                      ' handler again.
                                      onSchool.Stop()
                                      ' This first close, with the address still empty, is what
                                      ' gives the first message of the expected list, the
                                      ' school-name one.
                                      school.Close()
                                      school.txtadd.Text = "1 Main Road"
                                      school.txtplace.Text = "Town"
                                      school.ButSave.PerformClick()
                                      ' Saved with address and place, the next close gives the
                                      ' second expected message, the one about grades.
                                      school.Close()
                                      Dim grades As DataTable = CType(school.MarksGradeDataGridView.DataSource, DataTable)
                                      Dim grade As DataRow = grades.NewRow()
                                      grade("MARKSPERfrom") = 0 : grade("marksperto") = 100 : grade("GRAD") = "A"
                                      ' Adding a row to the grid's bound table has the same effect
                                      ' as typing a grade band of 0 to 100 into the grid.
                                      grades.Rows.Add(grade)
                                      school.Button8.PerformClick()
                                      school.Close()
                                  End Sub
        Dim onUsers As New Timer With {.Interval = 100}
        AddHandler onUsers.Tick, Sub()
                                     ' The visible users forms are copied to an array first,
                                     ' because closing a form changes Application.OpenForms while
                                     ' it is being enumerated. The count must end at exactly one.
                                     For Each f As frmUsers In Application.OpenForms.OfType(Of frmUsers)().Where(Function(u) u.Visible).ToArray()
                                         users += 1
                                         f.Close()
                                     Next
                                 End Sub
        onSchool.Start()
        onUsers.Start()
        ' Answering returns the texts of the message boxes it answered while the click ran, in the
        ' order they appeared.
        Dim seen As List(Of String) = Answering(Sub() login.ButLogin.PerformClick())
        ' The school timer stopped itself, but the users timer keeps polling until it is stopped
        ' here.
        onUsers.Stop()
        Assert.Equal(1, users)
        Assert.Equal({"School Name and Address is required.", "Marks Grades required."}, seen)
        Assert.Equal("1 Main Road", SchoolInfo.Address1)
        Assert.Contains("<FirstLogin>N</FirstLogin>", IO.File.ReadAllText(AppFile("Settings.xml")))
        Assert.Single(Application.OpenForms.OfType(Of MainMenuForm)())
    End Sub

    <Fact>
    Public Sub MainMenuShowsUsersToAdminOnly()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim users As frmUsers = OpenFromMenu(Of frmUsers)(menu, "Setup", "Users")
        Assert.Equal("admin", users.DataGridView1.Rows(0).Cells(0).Value)
        ' A second user, saved through frmUsers, logs in without the Users entry.
        CType(users.DataGridView1.DataSource, DataTable).Rows.Add("clerk", "pw")
        users.ButSave.PerformClick()
        Assert.Equal("Data Saved", users.MessageLabel.Text)
        Dim clerkMenu As MainMenuForm = Login("clerk", "pw")
        Dim setup As ToolStripMenuItem = clerkMenu.MenuStrip1.Items.Cast(Of ToolStripMenuItem)().First(Function(i) i.Text = "Setup")
        ' Logged in as the clerk, the Setup menu has no Users entry, while admin's menu had one.
        Assert.DoesNotContain(setup.DropDownItems.Cast(Of ToolStripItem)(), Function(i) i.Text = "Users")
        ' The new user was given no fee right, so the global holds an empty string, not "No".
        Assert.Equal("", P_FeeEntry)
    End Sub

End Class

''' <summary>The licence form's activation: a made-up key is refused, and nothing is written.</summary>
Public Class LicenceTests

    <Fact>
    Public Sub ActivateRefusesAMadeUpKey()
        FreshDatabase()
        Dim licence As New SerialKeyForm
        licence.Show()
        licence.CDNoTextBox.Text = "1"
        licence.SchoolNameTextBox.Text = "My School"
        ' A short key fails the first check with the plain invalid message.
        licence.SerialKeyTextBox.Text = "12345"
        Assert.Equal({"Invalid Serial Key"}, Answering(Sub() licence.RTB_9.PerformClick()))
        ' A longer key with a colon reaches a later check. Only the start of its message is fixed,
        ' and the asserts below check that the licence flag stays False and no login form opens.
        licence.SerialKeyTextBox.Text = "9876543210123456:ABCDEFGHIJKLMNOP"
        Dim texts As List(Of String) = Answering(Sub() licence.RTB_9.PerformClick())
        Assert.Single(texts)
        Assert.StartsWith("Invalid", texts(0))
        Assert.False(m_ValidSerialKey)
        Assert.Empty(Application.OpenForms.OfType(Of frmlogin)())
        licence.Dispose()
    End Sub

    <Fact>
    Public Sub GetKeyOnlineShowsTheServersRefusal()
        FreshDatabase()
        ' The activation server runs as its own process on port 8089, and it is killed in the
        ' Finally whatever the test's outcome.
        Dim server As Object = StartProcess("mono", IO.Path.GetFullPath(AppFile("../../../../../stubs/ActivationServer/bin/Debug/net48/ActivationServer.exe")) & " 8089")
        Try
            ' The pause gives the server time to start listening before the form sends anything.
            Threading.Thread.Sleep(1500)
            ' The variable is set before the form is created and points its HTTP request at the
            ' local server.
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:8089")
            Dim licence As New SerialKeyForm
            licence.Show()
            licence.CDNoTextBox.Text = "1"
            licence.SchoolNameTextBox.Text = "My School"
            ' LinkLabel has no public way to click, so its protected OnLinkClicked is called by
            ' reflection with the first link, inside Answering so the refusal box is caught.
            Dim texts As List(Of String) = Answering(Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(licence.LinkLabel1, {New LinkLabelLinkClickedEventArgs(licence.LinkLabel1.Links(0))}))
            Assert.Single(texts)
            Assert.Contains("refused", texts(0))
            ' A refused request leaves the serial key box empty.
            Assert.Equal("", licence.SerialKeyTextBox.Text)
            licence.Dispose()
        Finally
            server.Kill()
        End Try
    End Sub
End Class

''' <summary>
''' The trial ends the program above six students. The licence form runs End, so this drives the
''' program as a process of its own (xdotool finds its windows by their controls' texts).
''' </summary>
Public Class TrialLimitTests

    ''' <summary>
    ''' Standard output is read to its end before WaitForExit. Waiting first could block if xdotool
    ''' filled the output pipe.
    ''' </summary>
    Private Shared Function XDo(ByVal args As String) As String
        Dim p As Object = StartProcess("xdotool", args, True)
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output.Trim()
    End Function

    Private Shared Function Windows(ByVal name As String) As String()
        ' The name is anchored at both ends, so only windows whose whole name matches are found.
        ' Each line of output is one window id, and empty output gives an empty array.
        Return XDo("search --onlyvisible --name ""^" & name & "$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>Waits for a window of that name that was not there before.</summary>
    Private Shared Function NewWindow(ByVal name As String, ByVal before As String()) As String
        ' Up to 100 tries 200 ms apart, about 20 s, before giving up with Nothing.
        For i As Integer = 1 To 100
            ' Ids listed in before are left out, so a window that was already on screen is never
            ' taken for the new one.
            Dim id As String = Windows(name).Except(before).FirstOrDefault()
            If id IsNot Nothing Then Return id
            Threading.Thread.Sleep(200)
        Next
        Return Nothing
    End Function

    Private Shared Sub Click(ByVal id As String)
        ' The pointer is moved 5 pixels into the window and clicked. The windows searched for are
        ' the buttons themselves, found by their text.
        XDo("mousemove --window " & id & " 5 5 click 1")
    End Sub

    <Fact>
    Public Sub TrialEndsTheProgramAboveSixStudents()
        FreshDatabase()
        ' Seven current students, one more than the trial's six.
        For i As Integer = 1 To 7
            Sql("insert into Adm_CurrentStudent (admin_no1, first_name, status) values (?, 'S', 'A')", "A" & i).ExecuteNonQuery()
        Next
        ' The test's connection is closed before the program is started as a separate process on
        ' the same database.
        myCon.Close()
        ' The ids of Skip windows already on screen are taken before the start, so NewWindow picks
        ' only the program's own.
        Dim skipButtons As String() = Windows("Skip")
        Dim program As Object = StartProcess("mono", "STUDENTMANAGEMENTSYSTEM.exe")
        Try
            Dim skip As String = NewWindow("Skip", skipButtons)
            ' The OK windows are listed after Skip appears but before it is clicked, so the OK box
            ' that the click brings up counts as new.
            Dim okButtons As String() = Windows("OK")
            Click(skip)
            Click(NewWindow("OK", okButtons))
            ' The login would keep the program running.
            Assert.True(program.WaitForExit(20000))
        Finally
            ' The program is killed only if it did not exit by itself within the wait.
            If Not program.HasExited Then program.Kill()
        End Try
    End Sub
End Class
