''' <summary>
''' Shows attendance for a date range, either for a whole class chosen by group, year, section and
''' medium, or for one student, and writes the shown view to a text report that is then sent to a
''' printer. Both views compute working days the same way: the calendar days in the range, minus the
''' hlist holidays in it, minus its Sundays. Absences are then subtracted, with "DAY" counting 1 and
''' "AM" or "PM" counting 0.5. A student is picked by admission number (txtadmin_Leave) or from the
''' name search list (lstItems). Either path fills the class fields and stores admin_no in
''' txtadmin.Tag, which is the key ShowStudentAttendance uses. Queries share one connection, command
''' and reader, so methods close the reader before running their own command. Printing copies what
''' the list views and labels already show, so a view must be displayed before its report is
''' printed.
''' </summary>
Public Class frmAttendanceView
    Private TOT As Double = 0
    Dim myListItems As ListViewItem
    ''' <summary>
    ''' Fills ListView3 with one row per active student of the selected class: admission number,
    ''' name, present days and percentage. All absences of the class in the range are loaded once
    ''' into a DataSet table. That table is then filtered per student in memory while the student
    ''' reader is walked.
    ''' </summary>
    Private Sub ShowClassAttendance()
        Dim hdates As Int16
        Dim sundays As Int16
        ListView3.Items.Clear()
        ' The shared connection takes no new command while a reader on it is still open, so the
        ' reader left by an earlier lookup is closed first.
        myReader.Close()

        ' Both ends of the range count: 1 to 31 of a month gives 30 + 1 = 31 days. The value is an
        ' Int16, so a span over 32767 days overflows. A reversed range gives zero or fewer days,
        ' and the Sunday loop then does nothing.
        hdates = DateDiff(DateInterval.Day, dtfr.Value.Date, dtto.Value.Date) + 1
        ' Counts hlist rows whose hdate lies in the inclusive range. The result stays untyped and
        ' is turned into a number later, by Val or by late-bound subtraction.
        myCmd = New OleDb.OleDbCommand("select count(*) from hlist where hdate between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """)", myCon)
        Dim holidayCount
        holidayCount = myCmd.ExecuteScalar
        ' Walks every date in the range and counts its Sundays.
        For x As Integer = 0 To hdates - 1
            If dtfr.Value.AddDays(x).DayOfWeek = DayOfWeek.Sunday Then
                sundays = sundays + 1
            End If
        Next
        Dim adatset As OleDb.OleDbDataAdapter
        adatset = New OleDb.OleDbDataAdapter
        Dim ds As DataSet
        ds = New DataSet
        ' Loads every attendance row in the range for students of the selected class, joined to
        ' the student table; column 2 is the absent code the loop reads by position. OleDb binds
        ' the ? placeholders by position and ignores names such as @grp, so the four AddWithValue
        ' calls must stay in grp, yea, sec, medium order.
        adatset = New OleDb.OleDbDataAdapter("Select attendance.adminno,adm_currentstudent.first_name & ' ' & adm_currentstudent.middle_name & ' ' & adm_currentstudent.last_name,attendance.absent from attendance INNER JOIN adm_currentstudent ON attendance.Adminno=adm_currentstudent.Admin_no where attendance.tdate between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """) and adm_currentstudent.grp=? and adm_currentstudent.yea=? and adm_currentstudent.sec=? and adm_currentstudent.medium=?", myCon)
        adatset.SelectCommand.Parameters.AddWithValue("@grp", cmbgrp.Text)
        adatset.SelectCommand.Parameters.AddWithValue("@yea", cmbclass.Text)
        adatset.SelectCommand.Parameters.AddWithValue("@sec", cmbsec.Text)
        adatset.SelectCommand.Parameters.AddWithValue("@medium", cmbmedium.Text)
        adatset.Fill(ds, "absents")

        Dim str As String
        str = ""
        myReader.Close()

        ' Only students with status 'A' get a row, ordered by first name. Their parameters follow
        ' the same positional order as the absence query.
        myCmd = New OleDb.OleDbCommand("Select admin_no,first_name & ' ' & middle_name & ' ' & last_name as StudentName from adm_currentstudent where grp=? and yea=? and sec=? and medium=? and status='A' order by first_name", myCon)
        myCmd.Parameters.AddWithValue("@grp", cmbgrp.Text)
        myCmd.Parameters.AddWithValue("@yea", cmbclass.Text)
        myCmd.Parameters.AddWithValue("@sec", cmbsec.Text)
        myCmd.Parameters.AddWithValue("@medium", cmbmedium.Text)
        myReader = myCmd.ExecuteReader()
        Do While (myReader.Read())
            Dim vs As Int16 = 0
            Dim absentDays As Double = 0
            ' Picks this student's cached absence rows by matching admin_no against the adminno
            ' column; the number goes into the filter expression without quotes.
            Dim dayabs As DataRow() = ds.Tables("absents").Select("adminno=" & myReader.Item("admin_no") & "")
            For j As Int16 = 0 To dayabs.Length - 1
                ' Example: rows coded DAY, AM and PM give 1 + 0.5 + 0.5 = 2 absent days. A row
                ' with any other code adds nothing.
                If CStr(dayabs(j)(2)) = "DAY" Then
                    absentDays = absentDays + 1
                ElseIf CStr(dayabs(j)(2)) = "PM" Or CStr(dayabs(j)(2)) = "AM" Then
                    absentDays = absentDays + 0.5
                End If
            Next
            Dim lviw As ListViewItem
            lviw = ListView3.Items.Add(myReader.Item(0))
            lviw.SubItems.Add(myReader.Item(1))
            Dim presentdays As Double
            ' Example: 31 days, 2 holidays, 4 Sundays and 2 absent days give 31 - 2 - 2 - 4 = 23
            ' present days.
            presentdays = hdates - Val(holidayCount) - absentDays - sundays
            lviw.SubItems.Add(presentdays)
            ' The division is in Double, so a range with no working days gives NaN or infinity
            ' instead of raising an error.
            lviw.SubItems.Add(presentdays / ((hdates - Val(holidayCount)) - sundays) * 100)
        Loop
        ListView3.Visible = True
        ListView1.Visible = False
        ' Same working-day figure as the percentage denominator. With the example above, 31 - 2 -
        ' 4 = 25 working days, and 23 present days show as 92 percent.
        Label5.Text = "Total Working Days: " & hdates - holidayCount - sundays
        Label5.Visible = True
    End Sub
    ''' <summary>
    ''' Needs all four class fields, then lists into lstItems the active students of that class
    ''' whose first name starts with the typed text. Single quotes are doubled so the text can sit
    ''' inside the quoted literal. Any error is shown in MessageLabel instead of being raised.
    ''' </summary>
    Private Sub SearchStudentsByName()
        On Error GoTo errl
        If cmbclass.Text = "" Or cmbsec.Text = "" Or cmbgrp.Text = "" Or cmbmedium.Text = "" Then
            MessageLabel.Text = "Please Select Medium,Group,Year And Section"
            cmbmedium.Focus()
            Exit Sub
        End If
        Items_Add_Query("select first_name & ' ' & middle_name & ' ' & last_name,admin_no1,grp,yea,sec,medium,admin_no from adm_currentstudent WHERE first_name like '" & Replace(txtadminname.Text, "'", "''") & "%' and grp='" & cmbgrp.Text & "' and yea='" & cmbclass.Text & "' and sec='" & cmbsec.Text & "' and medium='" & cmbmedium.Text & "' and status='A'", lstItems, 0, ControlNameAddEnum.ListView, 5)
        Exit Sub
errl:
        MessageLabel.Text = Err.Description

    End Sub

    ''' <summary>
    ''' Enter copies the selected search result into the form fields and moves focus to the view
    ''' button. Escape hides the list and returns focus to the name box.
    ''' </summary>
    Private Sub lstItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstItems.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If lstItems.Items.Count > 0 Then
                ' The sub-item indexes follow the column order of the search query in SearchStudentsByName:
                ' name, admin_no1, grp, yea, sec, medium, admin_no.
                txtadminname.Text = lstItems.SelectedItems(0).Text
                txtadmin.Text = lstItems.SelectedItems(0).SubItems(1).Text
                cmbgrp.Text = lstItems.SelectedItems(0).SubItems(2).Text
                cmbclass.Text = lstItems.SelectedItems(0).SubItems(3).Text
                cmbsec.Text = lstItems.SelectedItems(0).SubItems(4).Text
                cmbmedium.Text = lstItems.SelectedItems(0).SubItems(5).Text
                ' The Tag keeps admin_no, which is the key used for attendance.adminno in ShowStudentAttendance.
                ' The text box shows admin_no1 instead.
                txtadmin.Tag = lstItems.SelectedItems(0).SubItems(6).Text
                lstItems.Visible = False
                Butview.Focus()
            End If
        ElseIf e.KeyChar = Chr(27) Then
            lstItems.Visible = False
            txtadminname.Focus()
        End If
    End Sub

    Private Sub lstItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.DoubleClick
        ' Double-click reuses the Enter path by passing a synthetic carriage return.
        lstItems_KeyPress(sender, New KeyPressEventArgs(ControlChars.Cr))
    End Sub
    ''' <summary>
    ''' Enter runs the name search and preselects the first result, so a second Enter in the list
    ''' picks it at once. Escape only hides the list.
    ''' </summary>
    Private Sub txtadminname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtadminname.KeyDown
        If e.KeyValue = 13 Then
            Call SearchStudentsByName()
            lstItems.Focus()
            If lstItems.Items.Count > 0 Then
                lstItems.Items(0).Selected = True
            End If
        ElseIf e.KeyValue = 27 Then
            lstItems.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' When focus leaves the box, looks up an active student by admin_no1. The name and Tag are
    ''' cleared first, so if nothing matches the Tag stays Nothing and Butview_Click refuses the
    ''' single-student view. If several rows match, the last one read fills the fields.
    ''' </summary>
    Private Sub txtadmin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtadmin.Leave
        If txtadmin.Text = "" Then
            Exit Sub
        End If
        txtadminname.Text = ""
        txtadmin.Tag = Nothing
        Dim flag As Boolean
        flag = False
        myReader.Close()
        myCmd = New System.Data.OleDb.OleDbCommand("select first_name & ' ' & middle_name & ' ' & last_name,grp,yea,sec,medium,admin_no from Adm_CurrentStudent where admin_no1=? and status='A'", myCon)
        myCmd.Parameters.AddWithValue("@admin_no1", txtadmin.Text)
        myReader = myCmd.ExecuteReader
        Do While (myReader.Read())
            txtadminname.Text = myReader.Item(0)
            cmbgrp.Text = myReader.Item(1)
            cmbclass.Text = myReader.Item(2)
            cmbsec.Text = myReader.Item(3)
            cmbmedium.Text = myReader.Item(4)
            txtadmin.Tag = myReader.Item("admin_no")
            flag = True
            Butview.Focus()
        Loop
        If flag = False Then
            MessageLabel.Text = "Invalid Admission Number"
        End If
    End Sub

    ''' <summary>
    ''' Fills the four class selectors from their lookup tables when the form loads.
    ''' </summary>
    Private Sub frmFeeTrans_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select grp from grp", cmbgrp, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select SEC from SEC", cmbsec, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select medium from medium", cmbmedium, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", cmbclass, 0, ControlNameAddEnum.ComboBox, 1)
    End Sub

    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets both views, all three total labels and the selection fields, so the next view starts
    ''' from empty input.
    ''' </summary>
    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        ListView3.Items.Clear()
        ListView1.Items.Clear()
        Label5.Visible = False
        Label7.Visible = False
        Label9.Visible = False
        txtadmin.Text = ""
        txtadminname.Text = ""
        cmbclass.Text = ""
        cmbsec.Text = ""
        cmbgrp.Text = ""
        cmbmedium.Text = ""
        txtadmin.Focus()
        MessageLabel.Text = ""
    End Sub

    Private Sub lstItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.Leave
        lstItems.Visible = False
    End Sub
    ''' <summary>
    ''' Writes a fee receipt to Report.txt in the application folder, taking fee rows from ListView3
    ''' sub-items 2, 5 and 4. Unlike the attendance reports, it closes the file without sending it
    ''' to a printer.
    ''' </summary>
    Private Sub receiptprint()
        FileClose()
        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)
        ' Centring pads by a fixed column minus half the heading length, after one leading space.
        Print(1, SPC(1), SPC(CShort(10 - Len("ELDERIA HIGHER SECONDARY SCHOOL") / 2)), "ELDERIA HIGHER SECONDARY SCHOOL")
        PrintLine(1)
        Print(1, SPC(1), SPC(CShort(13 - Len("NORTHGATE-1") / 2)), "NORTHGATE-1")
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(8), "FEE RECEIPT")
        PrintLine(1)
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(1), "ADMIN.NO :", SPC(1), txtadmin.Text, SPC(1), "CLASS/SEC:", SPC(1), cmbclass.Text, SPC(1), "/", SPC(1), cmbsec.Text)
        PrintLine(1)
        Print(1, SPC(1), "NAME     :", SPC(1), txtadminname.Text)
        PrintLine(1)
        Print(1, SPC(1), "PAID UPTO:", SPC(1), CStr(dtfr.Value.Date))
        PrintLine(1)
        Print(1, SPC(1), StrDup(35, "-"))
        PrintLine(1)
        Print(1, SPC(1), " FEE NAME           ")
        Print(1, SPC(1), "INST")
        Print(1, SPC(1), "  AMOUNT  ")
        PrintLine(1)
        Print(1, SPC(1), StrDup(35, "-"))
        PrintLine(1)
        For Each itm As ListViewItem In ListView3.Items
            Print(1, SPC(1), itm.SubItems(2).Text, SPC(20 - Len(itm.SubItems(2).Text)))
            Print(1, SPC(1), itm.SubItems(5).Text, SPC(4 - Len(itm.SubItems(5).Text)))
            ' Formats the amount with two decimals and no grouping, and right-aligns it in ten
            ' columns by padding with ten minus its length.
            Print(1, SPC(10 - Len(FormatNumber(itm.SubItems(4).Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.False))), FormatNumber(itm.SubItems(4).Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.False))
            PrintLine(1)
        Next
        Print(1, SPC(1), StrDup(35, "-"))
        PrintLine(1)
        Print(1, SPC(1), "", SPC(20 - Len("")))
        Print(1, SPC(1), "", SPC(4 - Len("")))
        PrintLine(1)
        Print(1, SPC(1), StrDup(35, "-"))
        PrintLine(1)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the attendance row whose id is read from sub-item 3 of
    ''' the selected ListView3 row. The class view is reloaded only when exactly one row was
    ''' affected.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        myReader.Close()
        If ListView3.SelectedItems.Count > 0 Then
            If MsgBox("You Are Going To Delete Record.Do You Want To Continue..?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                myCmd = New OleDb.OleDbCommand("delete from attendance where id=" & ListView3.SelectedItems(0).SubItems(3).Text & "", myCon)
                Dim i As Object = myCmd.ExecuteNonQuery
                If i = 1 Then
                    ShowClassAttendance()
                End If
            End If
        End If

    End Sub

    Private Sub Butview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butview.Click
        ' Both views need all four class fields. The single-student view also needs an admission
        ' number that a lookup found (its Tag).
        If cmbclass.Text = "" Or cmbsec.Text = "" Or cmbgrp.Text = "" Or cmbmedium.Text = "" Then
            MessageLabel.Text = "Please Select Medium,Group,Year And Section"
            cmbmedium.Focus()
            Exit Sub
        End If
        ' CheckBox1 chooses between the single-student view and the class view.
        If CheckBox1.Checked = True Then
            If txtadmin.Text = "" Or txtadmin.Tag Is Nothing Then
                MessageLabel.Text = "Please Fill Student"
                Exit Sub
            End If
            ShowStudentAttendance()
        Else
            ShowClassAttendance()
        End If
    End Sub
    ''' <summary>
    ''' Lists the student's attendance rows in the range in ListView1, with separate morning and
    ''' afternoon status. Fills the working days, present days and percentage labels that
    ''' PrintStudentAttendance later copies.
    ''' </summary>
    Private Sub ShowStudentAttendance()
        Dim sundays As Int16
        ListView1.Items.Clear()
        Dim absentDays As Double = 0
        Dim hdates As Int16
        hdates = DateDiff(DateInterval.Day, dtfr.Value.Date, dtto.Value.Date) + 1
        ' The admission number lookup leaves its reader open on the shared connection.
        myReader.Close()
        myCmd = New OleDb.OleDbCommand("select count(*) from hlist where hdate between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """)", myCon)
        Dim holidayCount
        holidayCount = myCmd.ExecuteScalar
        For x As Integer = 0 To hdates - 1
            If dtfr.Value.AddDays(x).DayOfWeek = DayOfWeek.Sunday Then
                sundays = sundays + 1
            End If
        Next

        myReader.Close()
        ' The student key comes from txtadmin.Tag, set by either lookup path, and is spliced into
        ' the query without quotes.
        myCmd = New OleDb.OleDbCommand("select tdate,absent from attendance where tdate between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """) and adminno=" & txtadmin.Tag & "", myCon)
        myReader = myCmd.ExecuteReader
        Do While (myReader.Read())
            Dim lviw As ListViewItem
            ' The row text is the attendance date without its time part, and the image index is 0.
            lviw = New ListViewItem(CDate(myReader.Item(0)).Date.ToString, 0)
            If True Then
                For x As Integer = 1 To 1
                    ' DAY marks both halves absent, AM only the morning, PM only the afternoon.
                    ' Each absent half adds 0.5. A row with any other code is added with no status
                    ' sub-items.
                    If myReader.Item(1) = "DAY" Then
                        lviw.SubItems.Add("Absent")
                        lviw.SubItems.Add("Absent")
                        absentDays += 1
                    ElseIf myReader.Item(1) = "AM" Then
                        lviw.SubItems.Add("Absent")
                        lviw.SubItems.Add("Present")
                        absentDays += 0.5
                    ElseIf myReader.Item(1) = "PM" Then
                        lviw.SubItems.Add("Present")
                        lviw.SubItems.Add("Absent")
                        absentDays += 0.5
                    End If
                Next
            End If
            ListView1.Items.AddRange(New ListViewItem() {lviw})
        Loop
        ListView3.Visible = False
        ListView1.Visible = True
        Label5.Text = "Working Days: " & hdates - holidayCount - sundays
        ' Example: 24 working days and absentDays 3.5 give 20.5 present days.
        Label7.Text = "Present Days: " & hdates - holidayCount - sundays - absentDays
        ' Example: 24 working days and 20.5 present days give 20.5 / 24 * 100 = 85.4166, shown as
        ' 85.42.
        Label9.Text = "Percentage  : " & FormatNumber((hdates - holidayCount - sundays - absentDays) / (hdates - holidayCount - sundays) * 100, 2)
        Label5.Visible = True
        Label7.Visible = True
        Label9.Visible = True
    End Sub
    ''' <summary>
    ''' Checking the box enables the admission number and name fields, unchecking disables them.
    ''' Both are cleared either way, so a new student must be picked after switching.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            txtadmin.Enabled = True
            txtadminname.Enabled = True
            txtadmin.Text = ""
            txtadminname.Text = ""
        Else
            txtadmin.Enabled = False
            txtadminname.Enabled = False
            txtadmin.Text = ""
            txtadminname.Text = ""
        End If
    End Sub

    Private Sub ButPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrint.Click
        ' Only the student report checks that its list has rows before printing.
        If CheckBox1.Checked = True Then
            If ListView1.Items.Count = 0 Then
                MessageLabel.Text = "Please Show the Attendance Before Print"
                Exit Sub
            End If
            PrintStudentAttendance()
        Else
            PrintClassAttendance()
        End If
    End Sub

    ''' <summary>
    ''' Reads the school name and town, keeping the last non-null value of each. Writes the class
    ''' report to Report.txt, then sends it to the laser or the other print routine depending on
    ''' LaserPrint.
    ''' </summary>
    Private Sub PrintClassAttendance()
        ' FileClose without arguments closes every file opened through the VB file functions, so
        ' file number 1 is free for the FileOpen below.
        FileClose()
        Dim i As Int16
        Dim schname As String
        Dim adr As String
        schname = ""
        adr = ""
        myReader.Close()
        myCmd = New OleDb.OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        Do While myReader.Read
            If Not IsDBNull((myReader.Item(0))) Then
                schname = myReader.Item(0)
            End If
            If Not IsDBNull((myReader.Item(1))) Then
                adr = myReader.Item(1)
            End If
        Loop
        myReader.Close()
        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)
        i = 0
        ' Centres the text by padding 42 minus half its length. A 20-character name gets 42 - 10 =
        ' 32 spaces. A 21-character name gives 31.5, which CShort rounds to the even 32.
        Print(1, SPC(1), SPC(CShort(42 - Len(schname) / 2)), schname)
        PrintLine(1)
        Print(1, SPC(1), SPC(CShort(42 - Len(adr) / 2)), adr)
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(16), "ATTENDANCE REPORT")
        PrintLine(1)
        PrintLine(1)
        PrintLine(1, SPC(3), "GROUP   :", SPC(1), cmbgrp.Text, SPC(15 - Len(cmbgrp.Text)), SPC(3), "MEDIUM  :", SPC(1), cmbmedium.Text)
        PrintLine(1, SPC(3), "YEAR    :", SPC(1), cmbclass.Text, SPC(0), "-", SPC(1), cmbsec.Text)
        PrintLine(1)
        PrintLine(1, SPC(3), "From    :", SPC(1), CStr(dtfr.Value.Date))
        Print(1, SPC(3), "To      :", SPC(1), CStr(dtto.Value.Date))
        ' Reuses the working-days text that ShowClassAttendance set, so the class view must have been shown before
        ' printing.
        PrintLine(1, SPC(4), Label5.Text)
        PrintLine(1)
        Print(1, SPC(1), StrDup(57, "-"))
        PrintLine(1)
        Print(1, SPC(1), "ADMIN.NO  ")
        Print(1, SPC(1), " STUDENT NAME                 ")
        Print(1, SPC(1), "PRESENT")
        Print(1, SPC(1), "Att.PER")
        PrintLine(1)
        Print(1, SPC(1), StrDup(57, "-"))
        PrintLine(1)
        For Each itm As ListViewItem In ListView3.Items
            ' Columns are padded to fixed widths: 10 for the admission number, 30 for the name and
            ' 7 for present days, matching the header line above.
            Print(1, SPC(1), itm.Text, SPC(10 - Len(itm.Text)))
            Print(1, SPC(1), itm.SubItems(1).Text, SPC(30 - Len(itm.SubItems(1).Text)))
            Print(1, SPC(1), itm.SubItems(2).Text, SPC(7 - Len(itm.SubItems(2).Text)))
            ' The percentage text is formatted to two decimals and right-aligned in seven columns.
            Print(1, SPC(1), SPC(7 - Len(FormatNumber(itm.SubItems(3).Text, 2))), FormatNumber(itm.SubItems(3).Text, 2))
            PrintLine(1)
        Next
        PrintLine(1)
        Print(1, SPC(1), StrDup(57, "-"))
        PrintLine(1)
        FileClose(1)
        If LaserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("report.txt")
        End If
    End Sub
    ''' <summary>
    ''' Uses the same school header lookup as the class report, then prints the student's details
    ''' and one line per ListView1 row with AM and PM status. Ends with the three total labels and
    ''' sends Report.txt to the chosen printer.
    ''' </summary>
    Private Sub PrintStudentAttendance()
        FileClose()
        Dim i As Int16
        Dim schname As String
        Dim adr As String
        schname = ""
        adr = ""
        myReader.Close()
        myCmd = New OleDb.OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        Do While myReader.Read
            If Not IsDBNull((myReader.Item(0))) Then
                schname = myReader.Item(0)
            End If
            If Not IsDBNull((myReader.Item(1))) Then
                adr = myReader.Item(1)
            End If
        Loop
        myReader.Close()
        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)
        i = 0
        Print(1, SPC(1), schname)
        PrintLine(1)
        Print(1, SPC(5), adr)
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(3), "ATTENDANCE REPORT")
        PrintLine(1)
        Print(1, SPC(1), StrDup(25, "-"))
        PrintLine(1)
        PrintLine(1, SPC(3), "NAME    :", SPC(1), txtadminname.Text, SPC(30 - Len(txtadminname.Text)))
        PrintLine(1, SPC(3), "ADMIN NO:", SPC(1), txtadmin.Text)
        PrintLine(1, SPC(3), "GROUP   :", SPC(1), cmbgrp.Text, SPC(15 - Len(cmbgrp.Text)))
        PrintLine(1, SPC(3), "YEAR    :", SPC(1), cmbclass.Text)
        PrintLine(1, SPC(3), "MEDIUM  :", SPC(1), cmbmedium.Text)
        PrintLine(1)
        PrintLine(1, SPC(1), "From    :", SPC(1), CStr(dtfr.Value.Date))
        PrintLine(1, SPC(1), "To      :", SPC(1), CStr(dtto.Value.Date))
        Print(1, SPC(1), StrDup(25, "-"))
        PrintLine(1)
        Print(1, SPC(1), " DATE     ")
        Print(1, SPC(1), " AM   ")
        Print(1, SPC(1), " PM   ")
        PrintLine(1)
        Print(1, SPC(1), StrDup(25, "-"))
        PrintLine(1)
        For Each itm As ListViewItem In ListView1.Items
            ' Re-parses the row text as a date, prints only its date part and pads it to ten
            ' columns.
            Print(1, SPC(1), CStr(CDate(itm.Text).Date), SPC(10 - Len(CStr(CDate(itm.Text).Date))))
            ' Sub-items 1 and 2 hold the morning and afternoon status set in
            ' ShowStudentAttendance, each padded to six columns.
            Print(1, SPC(1), itm.SubItems(1).Text, SPC(6 - Len(itm.SubItems(1).Text)))
            Print(1, SPC(1), itm.SubItems(2).Text, SPC(6 - Len(itm.SubItems(2).Text)))
            PrintLine(1)
        Next
        PrintLine(1)
        Print(1, SPC(1), StrDup(25, "-"))
        PrintLine(1)
        ' The totals come from the labels that ShowStudentAttendance filled, so the printout matches what is shown
        ' on screen.
        PrintLine(1, SPC(1), Label5.Text)
        PrintLine(1, SPC(1), Label7.Text)
        PrintLine(1, SPC(1), Label9.Text)
        PrintLine(1)
        Print(1, SPC(1), StrDup(25, "-"))
        PrintLine(1)
        FileClose(1)
        If LaserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("report.txt")
        End If
    End Sub
End Class
