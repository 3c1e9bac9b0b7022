' Shows one exam's marks ranked highest first, either for one section or for the whole class, and
' prints them as a fixed-width text report. The caller sets examid and the name fields before the
' form loads. Load reads the shared ranktype value and calls ShowClassRanking or
' ShowSectionRanking. Each of these fills ListView3 and the pass, fail and absent boxes. The print
' button then lays out those rows in Report.txt and passes the file to PrintComLaser or PrintCom.
' All database work goes through the shared myCon, myCmd and myReader, and the reader is closed
' before each new query.
Imports System.Data.OleDb

Public Class frmMarksView
    ''' <summary>
    ''' Matched against exam_trans.examid by ShowSectionRanking and by its Absent count;
    ''' ShowClassRanking finds its own exam ids instead.
    ''' </summary>
    Public examid As Integer
    ''' <summary>
    ''' These are copied into the text boxes on load, and every query and report line reads the text
    ''' boxes rather than these fields.
    ''' </summary>
    Public ClassName, Section, ExamName, Medium, SubjectName As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    ''' <summary>
    ''' A ranktype of "cw" selects class-wise ranking: the section box shows "All" and column 5
    ''' (section) is widened to 50. Otherwise that column is hidden at width 0. The "All" text later
    ''' picks the report layout in ButPrint_Click.
    ''' </summary>
    Private Sub frmMarksView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtclass.Text = ClassName
        txtsec.Text = Section
        txtexamtype.Text = ExamName
        txtmedium.Text = Medium
        txtsubject.Text = SubjectName
        If ranktype = "cw" Then
            txtsec.Text = "All"
            ListView3.Columns(5).Width = 50
            ShowClassRanking()
        Else
            ListView3.Columns(5).Width = 0
            ShowSectionRanking()
        End If
    End Sub

    ''' <summary>
    ''' Lists the rows for examid in descending mark order, so ranks count upward as marks fall,
    ''' then counts absentees for the section.
    ''' </summary>
    Private Sub ShowSectionRanking()
        Dim exam As String
        Dim previousMarks As Double
        ListView3.Items.Clear()
        Dim pass, fail As Int16
        Dim count As Integer
        Dim found As Boolean
        count = 0
        pass = 0
        fail = 0
        found = False
        Dim i As ListViewItem
        ' Closing the shared reader frees the connection for the new reader opened below.
        myReader.Close()
        ' Columns read are 0 admin_no1 (the item text), 1 the joined full name, 2 marks and 3
        ' idno; idno is not displayed. Students are matched on admin_no = idno.
        myCmd = New OleDbCommand("Select Adm_CurrentStudent.admin_no1,Adm_CurrentStudent.first_name & ' ' & Adm_CurrentStudent.middle_name & ' ' & Adm_CurrentStudent.last_name as StudentName,exam_trans.marks,exam_trans.idno from exam_trans INNER JOIN Adm_CurrentStudent ON Adm_CurrentStudent.admin_no=exam_trans.idno where exam_trans.examid=" & examid & " order by exam_trans.marks desc", myCon)
        myReader = myCmd.ExecuteReader()
        While (myReader.Read())
            i = ListView3.Items.Add(myReader(0))
            If Not IsDBNull(myReader(1)) Then
                i.SubItems.Add(myReader(1))
            Else
                i.SubItems.Add("")
            End If
            If Not IsDBNull(myReader(2)) Then
                i.SubItems.Add(myReader(2))
            Else
                i.SubItems.Add("")
            End If
            If Not IsDBNull(myReader(2)) Then
                Dim per As Double = 0
                ' The percentage is marks over the max-marks box times 100, and 35 or more passes;
                ' for example, 42 of 120 gives exactly 35, which passes.
                per = (Val(myReader(2)) / Val(txtmaxmarks.Text)) * 100.0
                i.SubItems.Add(per)
                If per >= 35 Then
                    pass = pass + 1
                    ' found marks only the current row as failing; it is reset once "Fail" has
                    ' been written.
                    found = False
                Else
                    fail = fail + 1
                    found = True
                End If
                ' This is dense ranking: a passing row takes a new rank only when its marks differ
                ' from the previous non-null mark. Marks 90, 90, 80 give ranks 1, 1, 2. Failing
                ' rows show "Fail" and never advance the count.
                If previousMarks <> Val(myReader(2)) And found = False Then
                    count = count + 1
                End If
                If found = False Then
                    i.SubItems.Add(count)
                Else
                    i.SubItems.Add("Fail")
                    found = False
                End If
            Else
                ' A null mark gets an empty percentage and "Fail" but is added to neither the pass
                ' nor the fail total.
                i.SubItems.Add("")
                i.SubItems.Add("Fail")
            End If
            ' previousMarks is only updated from non-null marks, so a null-mark row does not affect the tie
            ' comparison for the next row.
            If Not IsDBNull(myReader(2)) Then
                previousMarks = Val(myReader(2))
            End If
        End While
        myReader.Close()
        If ListView3.Items.Count > 0 Then
            ListView3.Focus()
            ListView3.Items(0).Selected = True
            ListView3.Visible = True
        End If
        ' The count is of students in this medium, class (yea), academic year and section who have
        ' no exam_trans row for examid. OleDb parameters are positional, so the AddWithValue calls
        ' must follow the order of the ? marks. A Nothing academic year is sent as an empty
        ' string.
        exam = "Select count(*) from Adm_StudentClasses C INNER JOIN Adm_CurrentStudent s ON c.admin_no1=s.admin_no1 where s.medium=? and c.yea=? and c.academicyear=? and c.sec=? and s.admin_no not in (Select idno from exam_trans where examid=" & examid & ")"
        myCmd = New OleDbCommand(exam, myCon)
        myCmd.Parameters.AddWithValue("?", txtmedium.Text)
        myCmd.Parameters.AddWithValue("?", txtclass.Text)
        myCmd.Parameters.AddWithValue("?", If(acadamicyear, ""))
        myCmd.Parameters.AddWithValue("?", txtsec.Text)
        Dim obj As Object
        obj = myCmd.ExecuteScalar()
        txtabsent.Text = Val(obj)
        txtpass.Text = pass
        txtfail.Text = fail
    End Sub


    '''''''''''''''''Display Full Class Wise Student Result by Caluculate Dummy dbtable'''''
    Private Sub ShowClassRanking()
        Dim exam As String
        Dim previousMarks As Double
        ListView3.Items.Clear()
        Dim pass, fail As Int16
        Dim count As Integer
        Dim found As Boolean
        count = 0
        pass = 0
        fail = 0
        found = False
        ' examno starts as a single 0. If no exam matches, it stays {0}, so the copy loop asks for
        ' examid 0 and the Absent query uses "in (0)".
        Dim examno(0) As Integer
        Dim obj As Object
        Dim i As ListViewItem
        Dim j As Integer
        Dim per As Double
        myReader.Close()
        myCmd = New OleDbCommand("select id from exam_master where cls=? and subject=? and examdt=datevalue(?) ", myCon)
        myCmd.Parameters.AddWithValue("?", txtclass.Text)
        myCmd.Parameters.AddWithValue("?", txtsubject.Text)
        ' The date goes in as a string and the Access datevalue function converts it, so only the
        ' calendar date is compared.
        myCmd.Parameters.AddWithValue("?", CStr(dtdoe.Value.Date))
        myReader = myCmd.ExecuteReader()
        While (myReader.Read())
            ' The array grows by one element per row read; j starts at 0 by default.
            ReDim Preserve examno(j)
            examno(j) = myReader(0)
            j = j + 1
        End While
        j = 0
        ' The dummy table is emptied first so that only this run's rows are ranked; each run
        ' replaces whatever an earlier run left there.
        myCmd = New OleDbCommand("delete from exam_trans_dummy", myCon)
        myCmd.ExecuteNonQuery()
        For j = 0 To examno.Length - 1
            myReader.Close()
            ' Each row read from this select is inserted by a new command; myCmd is replaced
            ' inside the loop while myReader keeps the select's rows.
            myCmd = New OleDbCommand("select idno,marks from exam_trans where examid=" & examno(j) & "", myCon)
            myReader = myCmd.ExecuteReader()
            While (myReader.Read())
                myCmd = New OleDbCommand("insert into exam_trans_dummy(idno,marks) values(?,?)", myCon)
                myCmd.Parameters.AddWithValue("?", myReader(0))
                myCmd.Parameters.AddWithValue("?", myReader(1))
                myCmd.ExecuteNonQuery()
            End While
        Next
        j = 0
        myReader.Close()
        ' The extra join to Adm_StudentClasses supplies the section. Columns are 0 admin_no1, 1
        ' name, 2 marks, 3 sec and 4 idno.
        myCmd = New OleDbCommand("Select s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, e.marks, c.sec, e.idno from ((exam_trans_dummy e INNER JOIN Adm_CurrentStudent s ON e.idno=s.admin_no) INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1) where c.academicyear=? order by e.marks desc", myCon)
        ' Only the class row of the login year, as in the Absent count below.
        myCmd.Parameters.AddWithValue("?", If(acadamicyear, ""))
        myReader = myCmd.ExecuteReader()
        While (myReader.Read())
            i = ListView3.Items.Add(myReader(0))
            If Not IsDBNull(myReader(1)) Then
                i.SubItems.Add(myReader(1))
            Else
                i.SubItems.Add("")
            End If
            If Not IsDBNull(myReader(2)) Then
                i.SubItems.Add(myReader(2))
            Else
                i.SubItems.Add("")
            End If
            If Not IsDBNull(myReader(2)) Then
                ' The displayed percentage has two decimals and no digit grouping, for example 67
                ' of 75 shows 89.33. The pass test uses the unrounded value computed next.
                i.SubItems.Add(FormatNumber(Val(myReader(2)) / Val(txtmaxmarks.Text) * 100.0, 2, TriState.UseDefault, TriState.UseDefault, TriState.False))
                per = 0
                per = (Val(myReader(2)) / Val(txtmaxmarks.Text)) * 100.0
                If per >= 35 Then
                    pass = pass + 1
                    found = False
                Else
                    fail = fail + 1
                    found = True
                End If
            Else
                ' A null mark shows "Fail" and is left out of the rank comparison, as in ShowSectionRanking.
                i.SubItems.Add("")
                found = True
            End If
            ' AndAlso keeps the mark comparison from running when found is already True, as it is
            ' for failing and null-mark rows.
            If found = False AndAlso previousMarks <> Val(myReader(2)) Then
                count = count + 1
            End If
            If found = False Then
                i.SubItems.Add(count)
            Else
                i.SubItems.Add("Fail")
                found = False
            End If
            If Not IsDBNull(myReader(3)) Then
                i.SubItems.Add(myReader(3))
            Else
                i.SubItems.Add("")
            End If
            ' The idno becomes the last subitem; neither report prints it.
            i.SubItems.Add(myReader(4))
            ' On the first row previousMarks is still 0, so any passing non-zero mark starts rank
            ' 1.
            If Not IsDBNull(myReader(2)) Then previousMarks = Val(myReader(2))
        End While
        myReader.Close()
        If ListView3.Items.Count > 0 Then
            ListView3.Focus()
            ListView3.Items(0).Selected = True
            ListView3.Visible = True
        End If
        ' This absent count has no section filter. It counts class students with no mark in any of
        ' the matched exams, and examno is joined with commas, so {4,7} becomes "in (4,7)".
        exam = "Select count(*) from Adm_StudentClasses C INNER JOIN Adm_CurrentStudent s ON c.admin_no1=s.admin_no1 where s.medium=? and c.yea=? and c.academicyear=? and s.admin_no not in (Select idno from exam_trans where examid in (" & String.Join(",", examno) & "))"
        myCmd = New OleDbCommand(exam, myCon)
        myCmd.Parameters.AddWithValue("?", txtmedium.Text)
        myCmd.Parameters.AddWithValue("?", txtclass.Text)
        myCmd.Parameters.AddWithValue("?", If(acadamicyear, ""))

        obj = myCmd.ExecuteScalar()
        txtabsent.Text = Val(obj)
        txtpass.Text = pass
        txtfail.Text = fail
    End Sub

    Private Sub cmbsubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' classwise reads subitem 5, the section, which only ShowClassRanking fills. The "All" check keeps it from
    ''' running on section-wise rows.
    ''' </summary>
    Private Sub ButPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrint.Click
        If txtsec.Text = "All" Then
            classwise()
        Else
            secwise()
        End If
    End Sub

    ''' <summary>
    ''' Writes the section report to Report.txt and sends it to the printer; rows come straight from
    ''' ListView3, so a ranking method must have run first.
    ''' </summary>
    Private Sub secwise()
        Dim count As Integer
        Dim spaceCount As Int16
        Dim it As ListViewItem
        Dim nm As String
        Dim sname As String
        If ListView3.Items.Count <= 0 Then
            MessageLabel.Text = "No Records Found"
            Exit Sub
        Else
            ' FileClose with no arguments closes every file opened with FileOpen, so file number 1
            ' is free to reopen.
            FileClose()
            nm = ""
            sname = ""
            myReader.Close()
            myCmd = New OleDbCommand("select schname,cityortown from schoolname", myCon)
            myReader = myCmd.ExecuteReader()
            ' If several rows exist, the last row's non-null values win.
            While (myReader.Read())
                If Not IsDBNull(myReader(0)) Then
                    nm = myReader(0)
                End If
                If Not IsDBNull(myReader(1)) Then
                    sname = myReader(1)
                End If
            End While
            myReader.Close()

            ' OpenMode.Output replaces any existing Report.txt.
            FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)
            spaceCount = 0
            ' Centres the name on column 42 by subtracting half its length: a 20-character name
            ' gets 32 padding spaces after the first.
            Print(1, SPC(1), SPC(42 - (Len(nm) / 2)), nm)
            PrintLine(1)
            Print(1, SPC(1), SPC(42 - (Len(sname) / 2)), sname)
            PrintLine(1)
            PrintLine(1)
            PrintLine(1, SPC(1), "EXAM NAME:", SPC(1), txtexamtype.Text, SPC(15 - (Len(txtexamtype.Text))), "EXAM DATE:", SPC(1), dtdoe.Value.Date())
            PrintLine(1, SPC(1), "YEAR     :", SPC(1), txtclass.Text, SPC(2), "SEC:", SPC(1), txtsec.Text)
            PrintLine(1, SPC(1), "SUBJECT  :", SPC(1), txtsubject.Text, SPC(15 - (Len(txtsubject.Text))), "MEDIUM   :", SPC(1), txtmedium.Text)
            PrintLine(1)
            Print(1, SPC(1), StrDup(64, "-"))
            PrintLine(1)
            Print(1, SPC(1), "ADMIN.No  ")
            Print(1, SPC(1), "STUDENT NAME                  ")
            Print(1, SPC(1), "MARKS    ")
            Print(1, SPC(1), "PER ")
            Print(1, SPC(1), " RANK ")
            PrintLine(1)
            Print(1, SPC(1), StrDup(64, "-"))
            PrintLine(1)
            count = 1
            For Each it In ListView3.Items
                ' Each cell is padded to a fixed width with SPC(width - length), so a 4-character
                ' admission number gets 6 spaces in its 10-wide column.
                Print(1, SPC(1), it.Text, SPC(10 - (Len(it.Text))))
                Print(1, SPC(1), it.SubItems(1).Text, SPC(30 - (Len(it.SubItems(1).Text))))
                Print(1, SPC(1), it.SubItems(2).Text, SPC(9 - (Len(it.SubItems(2).Text))))
                Print(1, SPC(1), it.SubItems(3).Text, SPC(5 - (Len(it.SubItems(3).Text))))
                Print(1, SPC(1), it.SubItems(4).Text, SPC(5 - (Len(it.SubItems(4).Text))))
                count = count + 1
                PrintLine(1)
            Next
            PrintLine(1)
            Print(1, SPC(1), StrDup(64, "-"))
            PrintLine(1)
            ' Print does not end the line, so pass, fail and absent totals share one line.
            Print(1, SPC(1), "Pass  :", SPC(1), txtpass.Text)
            Print(1, SPC(1), "Fail  :", SPC(1), txtfail.Text)
            Print(1, SPC(1), "Absent:", SPC(1), txtabsent.Text)
            FileClose(1)
        End If
        ' LaserPrint chooses which print routine receives the file name.
        If LaserPrint = True Then
            Call PrintComLaser("Report.txt")
        Else
            Call PrintCom("report.txt")
        End If

    End Sub
    ''' <summary>
    ''' Produces the same report as secwise but adds a SEC column taken from subitem 5 and uses
    ''' 70-character rules.
    ''' </summary>
    Private Sub classwise()
        Dim count As Integer
        Dim spaceCount As Int16
        Dim it As ListViewItem
        Dim nm As String
        Dim sname As String
        If ListView3.Items.Count <= 0 Then
            MessageLabel.Text = "No Records Found"
            Exit Sub
        Else
            FileClose()
            nm = ""
            sname = ""
            myReader.Close()
            myCmd = New OleDbCommand("select schname,cityortown from schoolname", myCon)
            myReader = myCmd.ExecuteReader()
            While (myReader.Read())
                If Not IsDBNull(myReader(0)) Then
                    nm = myReader(0)
                End If
                If Not IsDBNull(myReader(1)) Then
                    sname = myReader(1)
                End If
            End While
            myReader.Close()

            FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)
            spaceCount = 0
            Print(1, SPC(1), SPC(42 - (Len(nm) / 2)), nm)
            PrintLine(1)
            Print(1, SPC(1), SPC(42 - (Len(sname) / 2)), sname)
            PrintLine(1)
            PrintLine(1)
            PrintLine(1, SPC(1), "EXAM NAME:", SPC(1), txtexamtype.Text, SPC(15 - (Len(txtexamtype.Text))), "EXAM DATE:", SPC(1), dtdoe.Value.Date())
            ' No section is printed here because class-wise rows span all sections.
            PrintLine(1, SPC(1), "YEAR     :", SPC(1), txtclass.Text)
            PrintLine(1, SPC(1), "SUBJECT  :", SPC(1), txtsubject.Text, SPC(15 - (Len(txtsubject.Text))), "MEDIUM   :", SPC(1), txtmedium.Text)
            PrintLine(1)
            Print(1, SPC(1), StrDup(70, "-"))
            PrintLine(1)
            Print(1, SPC(1), "ADMIN.No  ")
            Print(1, SPC(1), "STUDENT NAME                  ")
            Print(1, SPC(1), "SEC ")
            Print(1, SPC(1), " MARKS   ")
            Print(1, SPC(1), " PER   ")
            Print(1, SPC(1), " RANK ")
            PrintLine(1)
            Print(1, SPC(1), StrDup(70, "-"))
            PrintLine(1)
            count = 1
            For Each it In ListView3.Items
                Print(1, SPC(1), it.Text, SPC(10 - (Len(it.Text))))
                Print(1, SPC(1), it.SubItems(1).Text, SPC(30 - (Len(it.SubItems(1).Text))))
                ' Subitem 5 holds the section that only ShowClassRanking adds.
                Print(1, SPC(1), it.SubItems(5).Text, SPC(5 - (Len(it.SubItems(5).Text))))
                Print(1, SPC(1), it.SubItems(2).Text, SPC(9 - (Len(it.SubItems(2).Text))))
                Print(1, SPC(1), it.SubItems(3).Text, SPC(6 - (Len(it.SubItems(3).Text))))
                ' Two leading spaces line the rank up under the " RANK " heading, which is wider
                ' than in secwise.
                Print(1, SPC(2), it.SubItems(4).Text, SPC(5 - (Len(it.SubItems(4).Text))))
                count = count + 1
                PrintLine(1)

            Next
            PrintLine(1)
            Print(1, SPC(1), StrDup(64, "-"))
            PrintLine(1)
            Print(1, SPC(1), "Pass  :", SPC(1), txtpass.Text)
            Print(1, SPC(1), "Fail  :", SPC(1), txtfail.Text)
            Print(1, SPC(1), "Absent:", SPC(1), txtabsent.Text)
            FileClose(1)
        End If
        ' Printing happens after the file is closed, so the print routine reads the complete
        ' report.
        If LaserPrint = True Then
            Call PrintComLaser("Report.txt")
        Else
            Call PrintCom("report.txt")
        End If
    End Sub


End Class
