' Produces a printable progress report for each checked student in a chosen medium, class and
' section over a date range. The report is written to Report.txt and passed to PrintComLaser or
' PrintCom depending on LaserPrint. Button1 fills ListView3 with students, and ButpROGRESS_Click
' then branches on the two mode check boxes. In exam-wise mode, calranking builds a Result table
' of per-subject marks, pass status and rank in the field myDataSet; examwise then adds mark and
' grade tables to that same DataSet and prints from it, so calranking must run first. Subject-wise
' mode lists every exam in range with the student's mark, percentage, grade and a per-exam
' position from secwise, all over the shared myCon, myCmd and myReader.
Imports System.Data.OleDb

Public Class frmProgressView
    ''' <summary>
    ''' Reused for successive queries in examwise and in the subject-wise path of ButpROGRESS_Click;
    ''' calranking declares its own local adapter instead.
    ''' </summary>
    Dim myAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Replaced by calranking with a new DataSet holding Result, ExamIds and StudentMarks, to which
    ''' examwise adds exammarks and marksgrade. The subject-wise path declares a local DataSet of
    ''' the same name that hides this field.
    ''' </summary>
    Dim myDataSet As DataSet
    ''' <summary>
    ''' Lists students enrolled in the chosen class and section for acadamicyear whose medium
    ''' matches. The report code later reads SubItems(1) as the name and SubItems(2) as admin_no,
    ''' the id matched against exam_trans.idno and Result.SId.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The shared reader is closed first so the connection is free to run the next command.
        myReader.Close()
        Items_Add_Query("select admin_no1,first_name & ' ' & middle_name & ' ' & last_name as StudentName,admin_no from Adm_CurrentStudent where admin_no1 in (Select admin_no1 from Adm_StudentClasses Where yea='" & EscapeSql(CMBCLASS.Text) & "' and sec='" & EscapeSql(cmbsec.Text) & "' and academicyear='" & EscapeSql(acadamicyear) & "') and medium='" & EscapeSql(cmbmedium.Text) & "'", ListView3, 0, ControlNameAddEnum.ListView, 2)
    End Sub

    ''' <summary>
    ''' Hands each lookup query and its combo box to Items_Add_Query.
    ''' </summary>
    Private Sub frmMarksView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select SEC from SEC", cmbsec, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", CMBCLASS, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select exam_list from exam_list", cmbexam, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select MEDIUM from MEDIUM", cmbmedium, 0, ControlNameAddEnum.ComboBox, 1)
        ' The exam combo and its label are hidden until exam-wise mode is ticked;
        ' CheckBox1_CheckedChanged shows them again.
        Me.Label6.Visible = False
        Me.cmbexam.Visible = False
    End Sub
    Private Sub cmbsubject_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens frmMarksView for the selected row with ranktype "cw". It copies the exam id from
    ''' SubItems(8), the date from the item text and the other fields from SubItems 1 to 7, skipping
    ''' SubItems(4). At least one item must be selected, because SelectedItems(0) is read directly.
    ''' </summary>
    Private Sub EDITToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EDITToolStripMenuItem.Click
        ranktype = "cw"
        Dim frm As New frmMarksView
        frm.examid = ListView3.SelectedItems(0).SubItems(8).Text
        frm.dtdoe.Value = Convert.ToDateTime(ListView3.SelectedItems(0).Text)
        frm.txtexamtype.Text = ListView3.SelectedItems(0).SubItems(1).Text
        frm.txtmedium.Text = ListView3.SelectedItems(0).SubItems(3).Text
        frm.txtclass.Text = ListView3.SelectedItems(0).SubItems(5).Text
        frm.txtsec.Text = ListView3.SelectedItems(0).SubItems(6).Text
        frm.txtmaxmarks.Text = ListView3.SelectedItems(0).SubItems(7).Text
        frm.txtsubject.Text = ListView3.SelectedItems(0).SubItems(2).Text
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills and opens frmMarksView with the same fields as the edit handler; the only difference
    ''' is that ranktype is set to "sw" instead of "cw".
    ''' </summary>
    Private Sub DELETEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DELETEToolStripMenuItem.Click
        ranktype = "sw"
        Dim frm As New frmMarksView
        frm.examid = ListView3.SelectedItems(0).SubItems(8).Text
        frm.dtdoe.Value = Convert.ToDateTime(ListView3.SelectedItems(0).Text)
        frm.txtexamtype.Text = ListView3.SelectedItems(0).SubItems(1).Text
        frm.txtmedium.Text = ListView3.SelectedItems(0).SubItems(3).Text
        frm.txtclass.Text = ListView3.SelectedItems(0).SubItems(5).Text
        frm.txtsec.Text = ListView3.SelectedItems(0).SubItems(6).Text
        frm.txtmaxmarks.Text = ListView3.SelectedItems(0).SubItems(7).Text
        frm.txtsubject.Text = ListView3.SelectedItems(0).SubItems(2).Text
        frm.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Prints the exam-wise report: for each checked student, one line per exam of the chosen type
    ''' in range, then total, percentage, grade and the rank calranking stored in Result. Requires
    ''' myDataSet to already hold the Result table.
    ''' </summary>
    Private Sub examwise()
        myReader.Close()
        ' Exams of the chosen type within the inclusive BETWEEN date range, newest first; the
        ' columns id, maxmarks and subject are read below by index 0, 1 and 2.
        myAdapter = New OleDbDataAdapter("select id,maxmarks,subject from exam_master where medium='" & EscapeSql(cmbmedium.Text) & "' and cls='" & EscapeSql(CMBCLASS.Text) & "' and sec='" & EscapeSql(cmbsec.Text) & "' and examdt between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """) and examtype='" & EscapeSql(cmbexam.Text) & "' order by examdt desc", myCon)
        Dim dt As New DataTable
        myAdapter.Fill(dt)
        ' Loads the whole of exam_trans once, so each student's mark per exam is picked in memory
        ' with DataTable.Select rather than by one query per exam.
        myAdapter = New OleDbDataAdapter("select marks,examid,idno from exam_trans", myCon)
        myAdapter.Fill(myDataSet, "exammarks")
        myAdapter = New OleDbDataAdapter("Select MARKSPERfrom,marksperto,GRAD from marksgrade", myCon)
        myAdapter.Fill(myDataSet, "marksgrade")
        ' FileClose with no argument closes every file opened with FileOpen, so file number 1 is
        ' free for the report.
        FileClose()
        myReader.Close()
        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)
        For Each m As ListViewItem In ListView3.CheckedItems
            Print(1, SPC(1), "Name :")
            ' SPC(39 - Len(name)) pads the name out to a fixed width.
            PrintLine(1, SPC(1), m.SubItems(1).Text, SPC(39 - Len(m.SubItems(1).Text)))
            Print(1, SPC(1), "Class :")
            Print(1, SPC(1), CMBCLASS.Text)
            Print(1, SPC(1), "-")
            Print(1, SPC(1), cmbsec.Text)
            PrintLine(1)
            Print(1, SPC(1), "Exam :")
            Print(1, SPC(1), cmbexam.Text, SPC(19 - Len(cmbexam.Text)))
            PrintLine(1)
            Print(1, SPC(1), StrDup(50, "-"))
            PrintLine(1)
            Print(1, SPC(1), " SUBJECT                   ")
            Print(1, SPC(1), "MAX.MARKS")
            Print(1, SPC(1), "     MARKS")
            PrintLine(1)
            Print(1, SPC(1), StrDup(50, "-"))
            PrintLine(1)
            ' Total and MaxMarks start at zero for each student.
            Dim Total As Double = 0
            Dim MaxMarks As Double = 0
            For Each dr As DataRow In dt.Rows
                ' The subject is padded to 30 columns and the max marks to 9, so the marks column
                ' lines up under its header.
                Print(1, SPC(1), CStr(dr(2)), SPC(30 - Len(CStr(dr(2)))))
                Print(1, SPC(1), CStr(dr(1)), SPC(9 - Len(CStr(dr(1)))))
                ' Matches this exam's id and the student's admin_no, and only exactly one row
                ' counts as present. No row, or more than one, prints Ab; a row with null marks
                ' prints blanks. In both cases nothing is added to Total, while MaxMarks still
                ' grows, so absences lower the percentage.
                Dim rdr() As DataRow = myDataSet.Tables("exammarks").Select("examid='" & dr(0) & "' and idno=" & Val(m.SubItems(2).Text) & "")
                If rdr.Length = 1 Then
                    If IsDBNull(rdr(0)(0)) = True Then
                        Print(1, SPC(1), SPC(7))
                    Else
                        Print(1, SPC(1), SPC(7 - Len(CStr(rdr(0)(0)))), CStr(rdr(0)(0)))
                        Total = Total + Val(rdr(0)(0))
                    End If
                Else
                    Print(1, SPC(1), SPC(7 - Len("Ab")), "Ab")
                End If
                PrintLine(1)
                MaxMarks = MaxMarks + Val(dr(1))
            Next
            PrintLine(1)
            Print(1, SPC(1), StrDup(50, "-"))
            PrintLine(1)
            Print(1, SPC(1), "Total:", SPC(39), CStr(Total))
            PrintLine(1)
            Print(1, SPC(1), StrDup(50, "-"))
            PrintLine(1)
            PrintLine(1)
            Print(1, SPC(1), "Percentage:")
            Dim percentage As Double
            ' The ratio is rounded to two decimals before scaling: a Total of 412 out of 600 gives
            ' 0.6867, which formats as 0.69 and prints as 69.
            Print(1, SPC(1), CStr(FormatNumber(Total / MaxMarks, 2) * 100), SPC(5 - Len(CStr(FormatNumber(Total / MaxMarks, 2) * 100))))
            percentage = FormatNumber(Total / MaxMarks, 2) * 100
            ' The first grade band whose from and to bounds both include the percentage wins; if
            ' none matches, no grade is printed.
            For Each dr As DataRow In myDataSet.Tables("marksgrade").Rows
                If percentage >= dr(0) And percentage <= dr(1) Then
                    Print(1, SPC(1), "Grade:", CStr(dr(2)))
                    Exit For
                End If
            Next
            Dim isrank As Boolean = False
            ' Rank comes from this student's Result row built by calranking. A failed student has
            ' a null Rank, and a student with no marks has no row; both print Rank 0.
            Dim rank() As DataRow = myDataSet.Tables("Result").Select("SId='" & m.SubItems(2).Text & "'", "")
            For i As Integer = 0 To rank.Length - 1
                Dim dr As DataRow
                dr = rank(i)
                If dr.Item("Rank").ToString <> "" Then
                    Print(1, SPC(1), "Rank:")
                    PrintLine(1, SPC(1), CStr(dr.Item("Rank")), SPC(5 - Len(CStr(dr.Item("Rank")))))
                    isrank = True
                End If
            Next
            If isrank = True Then
            Else
                Print(1, SPC(1), "Rank:")
                PrintLine(1, SPC(1), "0")
            End If
            Total = 0
            PrintLine(1)
            PrintLine(1)
            PrintLine(1)
            PrintLine(1, SPC(1), "PRINCIPAL SIGNATURE")
            ' Chr(12) is a form feed, so each student's report starts on a new page.
            PrintLine(1, Chr(12))
        Next
        FileClose(1)
        ' LaserPrint decides which print routine receives Report.txt.
        If LaserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("report.txt")
        End If
    End Sub
    ''' <summary>
    ''' Builds myDataSet's Result table: one row per student with a Double column per subject plus
    ''' Total, Per and Rank, for the chosen class, section, medium, exam type and date range. When
    ''' no exams match, it shows a message and exits before ExamIds is filled; ButpROGRESS_Click
    ''' checks for ExamIds to detect this.
    ''' </summary>
    Private Sub calranking()
        Dim myAdapter As New OleDbDataAdapter
        Dim dt As DataTable
        Dim subjects As String = ""
        Dim rank As Integer
        Dim tot As Double
        Dim absrank As Short = 0
        Dim failcount As Short = 0
        ' A new DataSet on every run keeps tables and rows from a previous click from being filled
        ' a second time.
        myDataSet = New DataSet
        myDataSet.Tables.Add("Result")
        myDataSet.Tables("Result").Columns.Add("SId")
        myDataSet.Tables("Result").Columns.Add("Student Name")
        ' Distinct subjects become Result columns named after the subject, so a mark can be stored
        ' by its subject name.
        myAdapter = New OleDbDataAdapter("select subject from exam_master where medium='" & EscapeSql(cmbmedium.Text) & "' and cls='" & EscapeSql(CMBCLASS.Text) & "' and sec='" & EscapeSql(cmbsec.Text) & "' and examdt between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """) and examtype='" & EscapeSql(cmbexam.Text) & "' group by subject", myCon)
        dt = New DataTable
        myAdapter.Fill(dt)
        Dim dr As DataRow
        For Each dr In dt.Rows
            myDataSet.Tables("Result").Columns.Add(dr(0), GetType(System.Double))
            ' Builds the quoted IN list; for example, Maths and Science give 'Maths','Science'
            ' once the trailing comma is trimmed below.
            subjects = subjects + ("'" & EscapeSql(CStr(dr(0))) & "',")
        Next
        myDataSet.Tables("Result").Columns.Add("Total", GetType(System.Double))
        myDataSet.Tables("Result").Columns.Add("Per", GetType(System.Double))
        myDataSet.Tables("Result").Columns.Add("Rank", GetType(System.Double))
        If subjects.Length > 0 Then
            subjects = subjects.Substring(0, subjects.Length - 1)
        End If
        If subjects = String.Empty Then
            MessageBox.Show("No exams found")
            Exit Sub
        End If

        ' The subject and exam type filters limit these rows. Their summed maxmarks is
        ' the denominator for every student.
        myAdapter = New OleDbDataAdapter("Select id, subject, maxmarks from exam_master where examdt between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """) and cls = '" & EscapeSql(CMBCLASS.Text) & "' and sec = '" & EscapeSql(cmbsec.Text) & "' and medium = '" & EscapeSql(cmbmedium.Text) & "' and examtype=? and subject in(" & subjects & ")", myCon)
        ' OleDb binds ? markers by position, so the parameters must be added in the order the
        ' markers appear.
        myAdapter.SelectCommand.Parameters.AddWithValue("?", cmbexam.Text)
        myAdapter.Fill(myDataSet, "ExamIds")

        ' Joins each mark to its student, limited to exams matching the ExamIds criteria and to
        ' students enrolled in this class and section for the academic year. The three ? markers
        ' take class, section and exam type, in that order.
        myAdapter = New OleDbDataAdapter("Select e.idno, e.examid, e.marks, s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, s.admin_no1 from exam_trans as e INNER JOIN Adm_CurrentStudent as s ON e.idno = s.admin_no where e.examid in (Select id from exam_master where examdt between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """) and cls = ? and sec = ? and medium = '" & EscapeSql(cmbmedium.Text) & "' and examtype=? and subject in(" & subjects & ")) and s.admin_no1 in (Select admin_no1 from Adm_StudentClasses Where academicyear='" & EscapeSql(acadamicyear) & "' and yea='" & EscapeSql(CMBCLASS.Text) & "' and sec = '" & EscapeSql(cmbsec.Text) & "')", myCon)
        myAdapter.SelectCommand.Parameters.AddWithValue("?", CMBCLASS.Text)
        myAdapter.SelectCommand.Parameters.AddWithValue("?", cmbsec.Text)
        myAdapter.SelectCommand.Parameters.AddWithValue("?", cmbexam.Text)
        myAdapter.Fill(myDataSet, "StudentMarks")
        Dim r, studentrow(), r2() As DataRow
        ' Folds marks into Result: a student's first mark creates the row, and later marks are
        ' added to that row. r2(0)(1) is the subject of the mark's exam, looked up in ExamIds and
        ' used as the column name.
        For Each r In myDataSet.Tables("StudentMarks").Rows
            studentrow = myDataSet.Tables("Result").Select("SId=" & r.Item(0) & "")
            If studentrow.Length > 0 Then
                r2 = myDataSet.Tables("ExamIds").Select("id=" & r.Item(1))
                ' The subject cell and Total both add every mark read for the student.
                If IsDBNull(studentrow(0).Item(r2(0)(1))) Then
                    studentrow(0).Item(r2(0)(1)) = r.Item(2)
                ElseIf IsDBNull(r.Item(2)) = False Then
                    studentrow(0).Item(r2(0)(1)) = CDbl(studentrow(0).Item(r2(0)(1))) + Val(r.Item(2))
                End If
                studentrow(0).Item("Total") = Val(studentrow(0).Item("Total")) + Val(r.Item(2))
            Else
                ' In a new row, SId holds idno, column 1 holds the full name, and the first mark
                ' seeds both its subject cell and Total.
                dr = myDataSet.Tables("Result").NewRow
                dr(0) = r.Item(0)
                dr(1) = r.Item(3)
                r2 = myDataSet.Tables("ExamIds").Select("id=" & r.Item(1))
                dr(r2(0)(1)) = r.Item(2)
                dr("Total") = r.Item(2)
                myDataSet.Tables("Result").Rows.Add(dr)
            End If
        Next
        Dim maxmarks As Double
        Dim total2 As Double

        For Each dr In myDataSet.Tables("Result").Rows
            maxmarks = Convert.ToDouble(myDataSet.Tables("ExamIds").Compute("sum(maxmarks)", ""))
            If IsDBNull(dr("Total")) = True Then
                total2 = 0
            Else
                total2 = CDbl(Val(dr("Total")))
            End If
            ' A student passes only if every subject has marks and each subject's summed marks
            ' reach 35% of that subject's summed maxmarks. For example, two exams of 50 with marks
            ' 20 and 15 give 35 out of 100, which is 35% and a pass.
            Dim ispassPercentage As Boolean = True
            Dim talksubmarks As Double
            For Each dr1 As DataRow In dt.Rows
                If IsDBNull(dr(dr1(0))) = False Then
                    talksubmarks = CDbl(dr(dr1(0)))
                    Dim subtot As Double
                    subtot = Convert.ToDouble(myDataSet.Tables("ExamIds").Compute("sum(maxmarks)", "subject='" & dr1(0) & "'"))
                    Dim subper As Double
                    subper = (talksubmarks / subtot) * 100
                    If subper < 35 Then
                        ispassPercentage = False
                    End If
                Else
                    ispassPercentage = False
                End If
            Next
            If ispassPercentage = True Then
                Dim totper As Double
                ' Per is the student's Total as a percentage of all max marks; a student who fails
                ' any subject keeps Per null and is not ranked below.
                totper = (total2 / maxmarks) * 100
                dr("Per") = totper
            Else
                dr("Per") = DBNull.Value
            End If
        Next
        ' Dense ranking by Total, highest first, over students with a Per value only. tot holds
        ' the previous ranked total, so equal totals share a rank: totals 90, 90 and 80 give ranks
        ' 1, 1 and 2.
        Dim ranks() As DataRow = myDataSet.Tables("Result").Select("", "Total desc")
        For i As Integer = 0 To ranks.Length - 1
            dr = ranks(i)
            If dr.Item("Per").ToString <> "" Then
                If tot <> dr.Item("Total") Then
                    rank = rank + 1
                End If
                dr("Rank") = rank
                absrank = absrank + 1
                tot = Val(dr.Item("Total"))
            Else
                failcount = failcount + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Requires students to be listed, then branches on mode. Exam-wise runs calranking and then
    ''' examwise; subject-wise continues below to build its own report; with neither mode ticked it
    ''' stops with a message.
    ''' </summary>
    Private Sub ButpROGRESS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButpROGRESS.Click
        If ListView3.Items.Count = 0 Then
            MessageLabel.Text = "Please Select Student"
            Exit Sub
        End If
        If CheckBox1.Checked = True Then
            If cmbexam.Text = "" Then
                MessageLabel.Text = "Please Select Exam Name"
                Exit Sub
            End If
            calranking()
            ' ExamIds is filled only when calranking found exams, so its absence means a message
            ' has already been shown.
            If Me.myDataSet.Tables.Contains("ExamIds") = False Then
                Exit Sub
            End If
            examwise()
            Exit Sub
        ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False Then
            MessageLabel.Text = "Please Select Print Option ExamWise/SubjectWise"
            Exit Sub
        End If
        Dim tot1 As Double = 0
        Dim rank As Integer = 0
        FileClose()
        Dim schname As String = ""
        Dim loc As String = ""
        myReader.Close()
        ' Reads the school name and town for the page header; if there are several rows, the last
        ' non-null values win.
        myCmd = New OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        While myReader.Read
            If IsDBNull(myReader(0)) = False Then
                schname = CStr(myReader(0))
            End If
            If IsDBNull(myReader(1)) = False Then
                loc = CStr(myReader(1))
            End If
        End While
        ' A local DataSet for the grade bands, separate from the field that exam-wise mode uses.
        Dim myDataSet As New DataSet
        myReader.Close()
        Dim dt As DataTable
        ' Every exam in range regardless of exam type, newest first. The row loop reads id,
        ' examtype, examdt, maxmarks and subject by index 0 to 4.
        myAdapter = New OleDbDataAdapter("select id,examtype,examdt,maxmarks,subject from exam_master where medium='" & EscapeSql(cmbmedium.Text) & "' and cls='" & EscapeSql(CMBCLASS.Text) & "' and sec='" & EscapeSql(cmbsec.Text) & "' and examdt between datevalue(""" & dtfr.Value.Date & """) and datevalue(""" & dtto.Value.Date & """) order by examdt desc", myCon)
        dt = New DataTable
        myAdapter.Fill(dt)
        myAdapter = New OleDbDataAdapter("Select MARKSPERfrom,marksperto,GRAD from marksgrade", myCon)
        myAdapter.Fill(myDataSet, "marksgrade")
        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)
        For Each m As ListViewItem In ListView3.CheckedItems
            Dim itemno As Short
            itemno = 0
            ' Centres the text on roughly 84 columns: a 20-character name gets SPC(42 - 10), which
            ' is 32 spaces, after the leading one.
            Print(1, SPC(1), SPC(42 - Len(schname) / 2), schname)
            PrintLine(1)
            Print(1, SPC(1), SPC(42 - Len(loc) / 2), loc)
            PrintLine(1)
            PrintLine(1)
            myReader.Close()
            ' Only the first row is read. The LEFT JOIN keeps the student when ParentInfo has no
            ' matching row, in which case the father's name is null and prints as a blank line.
            myCmd = New OleDbCommand("select s.first_name & ' ' & s.middle_name & ' ' & s.last_name as StudentName, p.fat_Name, s.address from adm_currentstudent s LEFT JOIN ParentInfo p ON s.admin_no=p.admin_no where s.admin_no=" & Val(m.SubItems(2).Text) & "", myCon)
            myReader = myCmd.ExecuteReader
            myReader.Read()
            PrintLine(1, SPC(1), CStr(myReader(0)))
            If IsDBNull(myReader(1)) = True Then
                PrintLine(1, SPC(1), "")
            Else
                PrintLine(1, SPC(1), CStr(myReader(1)))
            End If
            ' The address is split on carriage returns, and empty pieces are not printed.
            Dim arr As String() = myReader(2).ToString.Split(Chr(13))
            For i As Integer = 0 To arr.Length - 1
                Dim c As String = arr(i)
                If c <> String.Empty Then
                    PrintLine(1, SPC(1), c)
                End If
            Next
            PrintLine(1, " Class: " & CMBCLASS.Text & " - " & cmbsec.Text)
            PrintLine(1)
            Print(1, SPC(1), StrDup(83, "-"))
            PrintLine(1)
            Print(1, SPC(1), "SNo")
            Print(1, SPC(1), "    DATE    ")
            Print(1, SPC(1), " EXAM NAME      ")
            Print(1, SPC(1), "SUBJECT            ")
            Print(1, SPC(1), " MARKS ")
            Print(1, SPC(1), " PER ")
            Print(1, SPC(1), " GRADE  ")
            Print(1, SPC(1), " RANK ")
            PrintLine(1)
            Print(1, SPC(1), StrDup(83, "-"))
            PrintLine(1)
            Dim dr As DataRow
            Dim sno As Short = 1
            Dim per As Double
            For Each dr In dt.Rows
                ' tot1 and rank are reset before each exam because secwise leaves them untouched
                ' when the student has no mark row for that exam.
                tot1 = 0
                rank = 0
                secwise(tot1, rank, dr(0), m.SubItems(2).Text)
                Print(1, SPC(1), CStr(sno), SPC(3 - Len(CStr(sno))))
                Print(1, SPC(1), CStr(dr(2)), SPC(12 - Len(CStr(dr(2)))))
                Print(1, SPC(1), CStr(dr(1)), SPC(15 - Len(CStr(dr(1)))))
                Print(1, SPC(0), CStr(dr(4)), SPC(20 - Len(CStr(dr(4)))))
                ' A rank of 0 means secwise found no exam_trans row for this student and exam,
                ' which prints as Absent.
                If rank <> 0 Then
                    Print(1, SPC(1), SPC(7 - Len(CStr(tot1))), CStr(tot1))
                    ' The unrounded percentage is printed, while the grade uses it rounded to a
                    ' whole number: 41 out of 60 prints 68.33… and is graded as 68.
                    Print(1, SPC(1), SPC(5 - Len(CStr(Val(tot1) / Val(dr(3)) * 100))), CStr(Val(tot1) / Val(dr(3)) * 100))
                    per = FormatNumber(Val(tot1) / Val(dr(3)) * 100, 0, , , TriState.False)
                    ' Fail is the default when no grade band covers the percentage, and in that
                    ' case the rank column shows a dash instead of the rank.
                    Dim grd As String = "Fail"
                    For Each dra As DataRow In myDataSet.Tables("marksgrade").Rows
                        If per >= dra(0) And per <= dra(1) Then
                            grd = dra(2)
                            Exit For
                        End If
                    Next
                    If grd <> "Fail" Then
                        Print(1, SPC(1), SPC(8 - Len(grd)), grd)
                        PrintLine(1, SPC(1), SPC(6 - Len(CStr(rank))), CStr(rank))
                    Else
                        Print(1, SPC(1), SPC(8 - Len("Fail")), "Fail")
                        PrintLine(1, SPC(1), SPC(6 - Len("-")), "-")
                    End If
                Else
                    PrintLine(1, SPC(1), "Absent")
                End If
                sno = sno + 1
            Next
            Print(1, SPC(1), StrDup(83, "-"))
            PrintLine(1)
            PrintLine(1, SPC(5), "PRINCIPAL SIGNATURE")
            PrintLine(1)
            PrintLine(1)
            PrintLine(1, Chr(12))
        Next
        FileClose(1)
        If LaserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("report.txt")
        End If
    End Sub
    ''' <summary>
    ''' Finds the student's position among all marks for one exam, highest first, by counting rows
    ''' until its idno matches; tot receives the mark when it is not null. Ties do not share a
    ''' position: marks 90, 90 and 80 give 1, 2 and 3 in read order. If no row matches, tot and rank
    ''' keep the caller's values.
    ''' </summary>
    Private Sub secwise(ByRef tot As Double, ByRef rank As Double, ByVal exmid As Integer, ByVal stuid As String)
        Dim rnk As Integer = 1
        myReader.Close()
        myCmd = New OleDbCommand("Select idno,marks from exam_trans where examid=" & exmid & " order by marks desc", myCon)
        myReader = myCmd.ExecuteReader
        While myReader.Read
            If stuid = myReader(0) Then
                rank = rnk
                If IsDBNull(myReader(1)) = False Then
                    tot = myReader(1)
                End If
                Exit Sub
            End If
            rnk = rnk + 1
        End While
    End Sub
    ''' <summary>
    ''' Keeps exam-wise and subject-wise mutually exclusive, and shows the exam combo and its label
    ''' only while exam-wise is ticked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Me.CheckBox1.Checked = True Then
            Me.CheckBox2.Checked = False
            Me.Label6.Visible = True
            Me.cmbexam.Visible = True
        Else
            Me.cmbexam.Visible = False
            Me.Label6.Visible = False
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If Me.CheckBox2.Checked = True Then
            ' Unchecking CheckBox1 also fires its CheckedChanged handler, which hides the same two
            ' controls.
            Me.CheckBox1.Checked = False
            Me.cmbexam.Visible = False
            Me.Label6.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checks or unchecks every student in ListView3 and sets the caption to the opposite action.
    ''' </summary>
    Private Sub AllCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllCheckBox.CheckedChanged
        If AllCheckBox.Checked Then
            Me.AllCheckBox.Text = "Uncheck All"

            For Each li As ListViewItem In Me.ListView3.Items
                li.Checked = True
            Next
        Else
            Me.AllCheckBox.Text = "Check All"

            For Each li As ListViewItem In Me.ListView3.Items
                li.Checked = False
            Next
        End If

    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a quoted SQL literal: it's becomes
    ''' it''s.
    ''' </summary>
    Private Function EscapeSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class
