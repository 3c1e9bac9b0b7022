' Records student withdrawals in the withdrawal table and keeps adm_currentstudent.status in step.
' Saving a withdrawal sets the status to 'W', and deleting one sets it back to 'A'. The handlers
' share myCon, myCmd and myReader, so each one builds a fresh command on the open connection and
' closes the reader before reusing it. ListView3 shows the rows for the dtfr–dtto date range. The
' context-menu handlers read its columns by position, so they depend on the select order in
' FillWithdrawalList. Print writes the same range as a fixed-width text report and opens it.
Imports System.Data.OleDb
Public Class frmWithDrawal

    ''' <summary>
    ''' Holds the row last taken from ListView3 by the Delete or Modify menu.
    ''' </summary>
    Dim myListItems As ListViewItem

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        ' Any runtime error in the save jumps to Errhand, which shows Err.Description in
        ' MessageLabel instead of raising.
        On Error GoTo Errhand
        If txtadmin.ReadOnly = True Then
            MessageLabel.Text = "Please Click On Edit To Modify"
            Exit Sub
        End If

        If txtadmin.Text = "" Then
            MessageLabel.Text = "Admission Number Should be Filled"
            Exit Sub
        End If
        If txtstudent.Text = "" Then
            MessageLabel.Text = "Student Name Should Filled"
            Exit Sub
        End If
        If txtissuedt.Text = "" Then
            MessageLabel.Text = "Date should Be Filled"
            Exit Sub
        End If
        If txttcno.Text = "" Then
            MessageLabel.Text = "TC.No Should Be Filled"
            Exit Sub
        End If
        Dim affectedrows = 0
        ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls must stay
        ' in the column-list order; the @ names are labels only.
        myCmd = New OleDbCommand("insert into withdrawal(admin_no,studentname,classfor,secfor,tcno,issuedt,remarks) values(?,?,?,?,?,?,?)", myCon)
        myCmd.Parameters.AddWithValue("@admin_no", txtadmin.Text)
        myCmd.Parameters.AddWithValue("@studentname", txtstudent.Text)
        myCmd.Parameters.AddWithValue("@classfor", txtclass.Text)
        myCmd.Parameters.AddWithValue("@secfor", txtsec.Text)
        myCmd.Parameters.AddWithValue("@tcno", txttcno.Text)
        myCmd.Parameters.AddWithValue("@issuedt", txtissuedt.Text)
        myCmd.Parameters.AddWithValue("@remarks", txtremarks.Text)
        affectedrows = myCmd.ExecuteNonQuery
        ' The status is changed only after exactly one withdrawal row is inserted, so a failed
        ' insert leaves the student's status as it was.
        If affectedrows = 1 Then
            myCmd = New OleDbCommand("update adm_currentstudent set status='W' where admin_no1=?", myCon)
            myCmd.Parameters.AddWithValue("@admin_no1", txtadmin.Text)
            myCmd.ExecuteNonQuery()
            ' ButClear_Click empties ListView3, so it has to run before FillWithdrawalList reloads
            ' the list.
            ButClear_Click(sender, e)
            Call FillWithdrawalList()
        Else
            MessageLabel.Text = "Transaction Failed"
            Exit Sub
        End If
        Exit Sub
Errhand:
        MessageLabel.Text = Err.Description
    End Sub

    Private Sub FillWithdrawalList()

        ' Dates are written into the SQL as strings in the current culture's date format and
        ' parsed back by DateValue. Columns land in ListView3 in select order: 0 date, 1 admission
        ' number, 2 grp, 3 name, 4 class, 5 section, 6 tcno, 7 remarks. The menu handlers index
        ' SubItems by these positions.
        Items_Add_Query("select issuedt,admin_no,grp,studentname,classfor,secfor,tcno,remarks from withdrawal where issuedt between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """)" & "order by issuedt", ListView3, 0, ControlNameAddEnum.ListView, 7)
        ' Shows how many rows were loaded; for example, 12 withdrawals in the range gives 12.
        txttot.Text = ListView3.Items.Count
    End Sub

    Private Sub ButEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEdit.Click
        Dim affectedrows As Object
        ' Matches on admin_no alone, so only tcno, date and remarks can change; name, class and
        ' section keep the values from the insert.
        myCmd = New OleDbCommand("update withdrawal set tcno=?,issuedt=?,remarks=?  where admin_no=?", myCon)
        myCmd.Parameters.AddWithValue("@tcno", txttcno.Text)
        myCmd.Parameters.AddWithValue("@issuedt", txtissuedt.Text)
        myCmd.Parameters.AddWithValue("@remarks", txtremarks.Text)
        myCmd.Parameters.AddWithValue("@admin_no", txtadmin.Text)
        affectedrows = myCmd.ExecuteNonQuery
        ' Only exactly one updated row counts as success; zero rows, such as when admin_no has no
        ' withdrawal, show Transaction Failed.
        If affectedrows = 1 Then
            Call FillWithdrawalList()
            ButClear_Click(sender, e)
            ButSave.Visible = True
            ButEdit.Visible = False
        Else
            MessageLabel.Text = "Transaction Failed"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to insert mode: it empties the inputs, ListView3 and the message, shows
    ''' ButSave and hides ButEdit.
    ''' </summary>
    Private Sub ButClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClear.Click
        txtadmin.Text = ""
        txtstudent.Text = ""
        txtclass.Text = ""
        txtsec.Text = ""
        txttcno.Text = ""
        txtissuedt.Text = ""
        txtremarks.Text = ""
        ListView3.Items.Clear()
        ButSave.Visible = True
        ButEdit.Visible = False
        MessageLabel.Text = ""
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        If ListView3.SelectedItems.Count = 0 Then Exit Sub
        myListItems = ListView3.SelectedItems.Item(0)
        ' Column 1 of the row is the admission number, per the select order in FillWithdrawalList.
        txtadmin.Text = myListItems.SubItems(1).Text()

        If Not txtadmin.Text = "" Then
            ' Stays 0 when the user answers No, so the branch below exits without touching the
            ' status.
            Dim Affectedrows = 0
            If MsgBox("You Are Going To Activate This Student Again.Do You Want To Continue", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                myCmd = New OleDbCommand("delete from withdrawal where admin_no = ? ", myCon)
                myCmd.Parameters.AddWithValue("@admin_no", txtadmin.Text)
                Affectedrows = myCmd.ExecuteNonQuery
            End If

            If Affectedrows = 1 Then
                ' Deleting the withdrawal puts the student back to status 'A', which
                ' txtadmin_Leave needs in order to find them again.
                myCmd = New OleDbCommand("update adm_currentstudent set status='A' where admin_no1=?", myCon)
                myCmd.Parameters.AddWithValue("@admin_no1", txtadmin.Text)
                myCmd.ExecuteNonQuery()
                ButClear_Click(sender, e)
                Call FillWithdrawalList()
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub MODIFYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MODIFYToolStripMenuItem.Click
        If ListView3.SelectedItems.Count = 0 Then Exit Sub
        myListItems = ListView3.SelectedItems.Item(0)

        If Not IsDBNull(ListView3.SelectedItems.Item(0).Text) Then
            ' Column 0 is issuedt; CDate parses the shown text back into the date picker.
            txtissuedt.Value = CDate(myListItems.Text)
            ' Details fills the form and shows ButEdit, which saves the change.
            ButEdit.Visible = True
            ButSave.Visible = False
        Else
            Exit Sub
        End If

        If Not IsDBNull(myListItems.SubItems(1).Text) Then
            txtadmin.Text = myListItems.SubItems(1).Text
        End If

        If Not IsDBNull(myListItems.SubItems(3).Text) Then
            txtstudent.Text = myListItems.SubItems(3).Text
        End If

        If Not IsDBNull(myListItems.SubItems(4).Text) Then
            txtclass.Text = myListItems.SubItems(4).Text
        End If

        If Not IsDBNull(myListItems.SubItems(5).Text) Then
            txtsec.Text = myListItems.SubItems(5).Text
        End If

        If Not IsDBNull(myListItems.SubItems(6).Text) Then
            txttcno.Text = myListItems.SubItems(6).Text
        End If

        If Not IsDBNull(myListItems.SubItems(7).Text) Then
            txtremarks.Text = myListItems.SubItems(7).Text
        End If

    End Sub

    Private Sub frmSupplierMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
    End Sub

    Private Sub txtadmin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtadmin.Leave
        ' The shared reader is closed first because an open reader keeps the connection busy for
        ' the next ExecuteReader.
        myReader.Close()
        If txtadmin.Text = "" Then
        Else
            If txtadmin.ReadOnly = True Then
                Exit Sub
            Else
                ' Finds only students with status 'A' who are enrolled in the current academic
                ' year, so a withdrawn student fills nothing. The name parts are joined with
                ' single spaces.
                myCmd = New OleDbCommand("select s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, c.yea, c.sec from adm_currentstudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1 where c.admin_no1=?" & " and c.academicyear=?" & " and s.status='A'", myCon)
                myCmd.Parameters.AddWithValue("@admin_no1", txtadmin.Text)
                ' Appending "" turns the academic year into a string even when it holds Nothing.
                myCmd.Parameters.AddWithValue("@academicyear", Mod_Main.acadamicyear & "")
                myReader = myCmd.ExecuteReader
                ' If several rows match, each one overwrites the boxes, so the last row read wins.
                While myReader.Read()
                    If Not IsDBNull(myReader(0)) Then
                        txtstudent.Text = myReader(0)
                    End If
                    If Not IsDBNull(myReader(1)) Then
                        txtclass.Text = myReader(1)
                    End If
                    If Not IsDBNull(myReader(2)) Then
                        txtsec.Text = myReader(2)
                    End If
                End While
                myReader.Close()
            End If

        End If

    End Sub

    Private Sub ButPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrint.Click
        PrintWithdrawalStatement()
    End Sub

    Private Sub PrintWithdrawalStatement()
        ' FileClose with no arguments closes every file opened with FileOpen, so file number 1 is
        ' free to reopen.
        FileClose()
        FileOpen(1, Application.StartupPath + "\" + "Report.txt", OpenMode.Output)
        ' Centres each heading in about 84 columns. For example, the 13-character line below gets
        ' 42 - 6.5 = 35.5 spaces, rounded to a whole number, before it.
        Print(1, SPC(1), SPC(42 - (Len("ELDERIA HIGHER SECONDARY SCHOOL") / 2)), "ELDERIA HIGHER SECONDARY SCHOOL")
        PrintLine(1)
        Print(1, SPC(1), SPC(42 - (Len("SPRINGFIELD-1") / 2)), "SPRINGFIELD-1")
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(5), "WITHDRAWAL STATEMENT:")
        Print(1, SPC(1), "FROM ", SPC(1), CStr(dtfr.Value.Date), SPC(1), "To", SPC(1), CStr(dtto.Value.Date))
        PrintLine(1)
        ' Uses 78 dashes, the width of the column layout that follows.
        Print(1, SPC(1), StrDup(78, "-"))
        PrintLine(1)
        Print(1, SPC(1), "SNO") 'Print data to file
        Print(1, SPC(1), "DATE      ")
        Print(1, SPC(1), "ADMIN.NO")
        Print(1, SPC(1), " STUDENT NAME               ")
        Print(1, SPC(1), "CLS   ")
        Print(1, SPC(1), "SEC")
        Print(1, SPC(1), "REMARKS                            ")
        PrintLine(1)
        Print(1, SPC(1), StrDup(78, "-"))
        PrintLine(1)
        myReader.Close()
        Dim m, p, f, q, r, s, tot2 As Double
        Dim count As Int16
        m = 0
        p = 0
        f = 0
        q = 0
        r = 0
        s = 0
        count = 1
        myReader.Close()
        ' This select has no tcno, so indices here differ from FillWithdrawalList: 3 name, 4 class, 5
        ' section, 6 remarks. The grp column is fetched but not printed.
        myCmd = New OleDbCommand("select issuedt,admin_no,grp,studentname,classfor,secfor,remarks from withdrawal where issuedt between Datevalue(?) and Datevalue(?) order by issuedt", myCon)
        ' The parameters are date strings in the current culture, parsed by Datevalue in the
        ' query, the same way FillWithdrawalList filters.
        myCmd.Parameters.AddWithValue("@datefrom", CStr(dtfr.Value.Date))
        myCmd.Parameters.AddWithValue("@dateto", CStr(dtto.Value.Date))

        myReader = myCmd.ExecuteReader
        While myReader.Read
            ' Each field is padded to a fixed width with SPC(width - length). For example, a
            ' 7-character admission number in the 8-wide column gets 1 space, which keeps the
            ' columns aligned under the headings.
            Print(1, SPC(1), CStr(count), SPC(3 - Len(CStr(count))))
            Print(1, SPC(1), CStr(myReader(0)), SPC(10 - Len(CStr(myReader(0)))))
            Print(1, SPC(1), CStr(myReader(1)), SPC(8 - Len(CStr(myReader(1)))))
            Print(1, SPC(1), CStr(myReader(3)), SPC(28 - Len(CStr(myReader(3)))))
            Print(1, SPC(1), CStr(myReader(4)), SPC(6 - Len(CStr(myReader(4)))))
            Print(1, SPC(1), CStr(myReader(5)), SPC(3 - Len(CStr(myReader(5)))))
            Print(1, SPC(1), CStr(myReader(6)), SPC(35 - Len(CStr(myReader(6)))))
            PrintLine(1)
            count = count + 1
        End While
        PrintLine(1, SPC(1), StrDup(78, "-"))
        myReader.Close()
        FileClose(1)
        ' Opens the finished report with the program the shell associates with .txt files.
        System.Diagnostics.Process.Start(Application.StartupPath + "\" + "Report.txt")
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Reloads ListView3 for the current dtfr–dtto range.
        Call FillWithdrawalList()
    End Sub

    Private Sub PickButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PickButton.Click
        Dim PickForm As PickStudentsForm
        PickForm = New PickStudentsForm
        Dim Picked As New ListViewItem
        ' Hands the dialog an empty item; after OK, the handler reads StudentsSelected back.
        PickForm.StudentsSelected = Picked
        If PickForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Reads the picked row by position: Text is the admission number, subitem 1 the name,
            ' subitem 2 goes into txtadmin.Tag, subitem 4 the class and subitem 5 the section.
            txtstudent.Text = PickForm.StudentsSelected.SubItems(1).Text
            txtadmin.Text = PickForm.StudentsSelected.Text
            txtadmin.Tag = PickForm.StudentsSelected.SubItems(2).Text
            txtclass.Text = PickForm.StudentsSelected.SubItems(4).Text
            txtsec.Text = PickForm.StudentsSelected.SubItems(5).Text
        End If
    End Sub
End Class
