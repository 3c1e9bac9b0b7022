''' <summary>
''' Shows one student's outstanding fees, monthly attendance and exam results for the chosen
''' academic year. Leaving the admission-number box looks up the student and fills the name, group,
''' year, section and medium boxes. ShowFees and ShowMarks later use those boxes as query
''' parameters, so the lookup has to run before a report is requested. Button4 clears the three
''' lists and runs each report whose check box is ticked. All database work shares the command myCmd
''' and the reader myReader, so each method closes the reader before it opens another.
''' </summary>
Public Class frmStufeeTransView
    ''' <summary>
    ''' Holds the row most recently added to the fee list so its sub-items can be appended.
    ''' </summary>
    Dim myListItems As ListViewItem

    Dim myDataSet As DataSet

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        ListView3.Items.Clear()
        ' Resets the caption so an old total does not stay visible when the fee report is not
        ' rerun.
        Label3.Text = "OUT STANDING DUE AS ON DATE: "
        'conditions for report view
        If txtadmin.Text = "" Or cmbacademicyr.Text = "" Then
            MessageLabel.Text = "Please Fill Academic Year and Admission Number"
        ElseIf CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False Then
            Exit Sub
        Else
            If CheckBox1.Checked = True Then
                ShowFees()
            End If

            If CheckBox2.Checked = True Then
                ShowAttendance()
            End If
            If CheckBox3.Checked = True Then
                ShowMarks()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only ticking selects all three reports; unticking it leaves the other boxes as they are.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            CheckBox1.Checked = True
            CheckBox2.Checked = True
            CheckBox3.Checked = True
        End If
    End Sub
    Private Sub frmStufeeTransView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select ACADEMIC from ACADEMIC", cmbacademicyr, 0, ControlNameAddEnum.ComboBox, 1)
        ' The combo box is filled first, so the default year can match one of its entries.
        cmbacademicyr.Text = acadamicyear
    End Sub
    'fees view of the students
    Private Sub ShowFees()
        Dim studentType As String
        If txtadmin.Text = "" Then
            MessageLabel.Text = "Please Fill Admin number"
            Exit Sub
        End If
        ListView3.Items.Clear()
        Dim matchCount As Object
        Dim tot As Double
        tot = 0
        ' Group, year and medium are filled only by txtadmin_Leave, so blanks mean the student
        ' lookup found nothing or has not run.
        If cmbacademicyr.Text = "" Or txtgrp.Text = "" Or txtyear.Text = "" Or txtmedium.Text = "" Then
            MessageLabel.Text = "Please Fill All Required Fields"
            Exit Sub
        End If
        studentType = ""
        ' Any matching current-student row makes the student "New"; a count of zero makes them
        ' "Old".
        myCmd = New OleDb.OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no1=? and yea=? and Admission_For=?", myCon)
        myCmd.Parameters.AddWithValue("@admin", txtadmin.Text)
        myCmd.Parameters.AddWithValue("@yea", txtyear.Text)
        myCmd.Parameters.AddWithValue("@admfor", txtyear.Text)
        matchCount = myCmd.ExecuteScalar
        If matchCount > 0 Then
            studentType = "New"
        Else
            studentType = "Old"
        End If
        ' The reader left open by the earlier student lookup must be closed before another reader
        ' is opened on the same connection.
        myReader.Close()
        ' Lists only instalments due on or before today; the date is put into the SQL text as a
        ' string, not passed as a parameter.
        myCmd = New OleDb.OleDbCommand("select id,classfor,feename,instno,amt from Adm_classfeemaster where duedt<=DATEVALUE(""" & Now.Date & """) and classfor=? and grp=? and academicyear=?", myCon)
        myCmd.Parameters.AddWithValue("@classfor", txtyear.Text)
        myCmd.Parameters.AddWithValue("@grp", txtgrp.Text)
        myCmd.Parameters.AddWithValue("@academicyear", cmbacademicyr.Text)
        myReader = myCmd.ExecuteReader()
        While myReader.Read()
            matchCount = 0
            ' myCmd is replaced while the fee reader stays in myReader, so the loop keeps reading
            ' fees. A count of zero vouchers for this fee id and admission number means the fee is
            ' unpaid.
            myCmd = New OleDb.OleDbCommand("select count(*) from Vocher_Trans where paycode=" & myReader(0) & " and Admin_no=?", myCon)
            myCmd.Parameters.AddWithValue("@admin", txtadmin.Text)
            matchCount = myCmd.ExecuteScalar
            'provision for transport and admission
            If matchCount = 0 Then
                ' ADMISSION fees count only for New students, and TRANSPORT fees only when the
                ' student has transport set to 'Yes' for the year. Any other fee follows its
                ' feefor value in the fee master.
                If myReader(2) = "ADMISSION" Then
                    If studentType = "New" Then
                    Else
                        GoTo nextfee
                    End If
                ElseIf myReader(2) = "TRANSPORT" Then
                    myCmd = New OleDb.OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no1=? and academicyear=? and transport='Yes'", myCon)
                    myCmd.Parameters.AddWithValue("@admin", txtadmin.Text)
                    myCmd.Parameters.AddWithValue("@academicyear", cmbacademicyr.Text)
                    Dim rs As Object = myCmd.ExecuteScalar
                    If rs > 0 Then
                    Else
                        GoTo nextfee
                    End If
                Else
                    Dim stype1 As String = ""
                    myCmd = New OleDb.OleDbCommand("select feefor from adm_feemaster where feename=?", myCon)
                    myCmd.Parameters.AddWithValue("@feename", myReader(2))
                    MyReader1 = myCmd.ExecuteReader
                    ' Only the first feefor row is used; with no row, stype1 stays empty and the
                    ' fee is listed, as it is for "All".
                    While MyReader1.Read()
                        stype1 = MyReader1(0)
                        Exit While
                    End While
                    MyReader1.Close()
                    If stype1 = "All" Then

                    ElseIf stype1 = "Old Admission" Then
                        If studentType = "New" Then
                            GoTo nextfee
                        End If
                    ElseIf stype1 = "New Admission" Then
                        If studentType = "Old" Then
                            GoTo nextfee
                        End If
                    End If
                End If
                myListItems = ListView3.Items.Add(myReader(0))
                myListItems.SubItems.Add(myReader(1))
                myListItems.SubItems.Add(myReader(2))
                myListItems.SubItems.Add(myReader(4))
                myListItems.SubItems.Add(myReader(4))
                myListItems.SubItems.Add(myReader(3))
                ' Val gives 0 for a non-numeric amount. For example, unpaid fees of 1500 and 750
                ' give a caption total of 2250.
                tot = tot + Val(myReader(4))
            End If
' Jump target for fees skipped without being listed or added to the total.
nextfee:
        End While
        myReader.Close()
        Label3.Text = "OUT STANDING DUE AS ON DATE: " & tot
    End Sub
    'attendance view of the students
    Private Sub ShowAttendance()
        ListView1.Items.Clear()
        myCmd = New OleDb.OleDbCommand("select STDATE from academic where ACADEMIC=?", myCon)
        myCmd.Parameters.AddWithValue("@academic", cmbacademicyr.Text)
        myReader = myCmd.ExecuteReader
        Dim stdt As Date
        While myReader.Read()
            ' If several rows match, the last STDATE is kept; with none, stdt keeps the default
            ' Date value.
            stdt = myReader(0)
        End While
        Dim stmonth As Short
        Dim stmonth1 As Short
        Dim syear As Short
        Dim syear1 As Short
        stmonth = stdt.Month
        stmonth1 = Now.Month
        syear = stdt.Year
        syear1 = Now.Year
        ' Twelve slots, at most one per month of the year; slots that are not filled stay Nothing.
        Dim months(11) As String 'hold all the months between Academic start date and current date
        Dim i As Short
        Dim leap As Short
        i = 1 ' array index pointer
        leap = stdt.Year
        months(0) = CStr(stmonth) + "," + CStr(stdt.Year)
        Dim j As Short
        j = 0
        ' leap carries the year and rises when the month wraps past 12. The loop stops on reaching
        ' the current month and year, or after 11 steps. For a start of 6/2023 and today 2/2024,
        ' it fills 9 slots, ending at "2,2024".
        While True
            If stmonth = 12 Then
                stmonth = 1
                leap = leap + 1
            Else
                stmonth = stmonth + 1
            End If
            months(i) = CStr(stmonth) + "," + CStr(leap)
            i = i + 1
            j = j + 1
            'Break check                        
            If stmonth = stmonth1 Then
                If syear1 = leap Then
                    Exit While
                End If
            End If
            If j >= 11 Then
                Exit While
            End If
        End While
        For Each fullmonth As String In months
            Dim datein As String
            Dim datein1(11) As String
            If fullmonth IsNot Nothing Then
                datein = fullmonth
                datein1 = datein.Split(",")
            Else
                ' Slots are filled in order, so the first Nothing means no months are left and the
                ' method ends.
                Exit Sub
            End If
            Dim mstmonth As Short
            Dim meddmonth As Short
            Dim mstdate As Date
            Dim lastdate As Date
            mstmonth = datein1(0)
            meddmonth = datein1(1)
            ' datein1(0) is the month and datein1(1) is the year, as built in "month,year" form
            ' above.
            mstdate = New Date(meddmonth, mstmonth, 1)
            lastdate = mstdate.AddMonths(1)
            ' Gives the month's last day. For February 2024, 1 Mar minus one day is 29 Feb, so
            ' wkdays is 29.
            lastdate = lastdate.AddDays(-1)
            Dim cnt As Double
            cnt = 0
            Dim leavecnt As Short
            Dim wkdays As Short
            'number of days in the month
            wkdays = DateDiff(DateInterval.Day, mstdate, lastdate, vbSunday, FirstWeekOfYear.Jan1) + 1
            Dim rs As Object
            myCmd = New OleDb.OleDbCommand("select count(*) from hlist where hdate between datevalue(""" & mstdate & """) and datevalue(""" & lastdate & """)", myCon)
            rs = myCmd.ExecuteScalar
            'to calculate number of sundays in the month
            leavecnt = 0
            Dim ctr As Integer
            ' Walks each day of the month and counts the Sundays, which are removed from the
            ' working days below.
            For ctr = 0 To wkdays - 1
                Dim week As String
                week = mstdate.AddDays(ctr).DayOfWeek.ToString()
                If week = "Sunday" Then
                    leavecnt = leavecnt + 1
                End If
            Next
            ' Closes the reader left by the STDATE query or by the previous month's attendance
            ' query.
            myReader.Close()
            'end of sunday count
            myCmd = New OleDb.OleDbCommand("select tdate,absent from attendance where tdate between datevalue(""" & mstdate & """) and datevalue(""" & lastdate & """) and adminno=?", myCon)
            myCmd.Parameters.AddWithValue("@adminno", txtadmin.Text)
            myReader = myCmd.ExecuteReader()
            While myReader.Read()
                Dim itm As New ListViewItem(myReader(0).ToString, 0)
                Dim itm1 As Boolean = True
                If itm1 = True Then
                    For k As Integer = 1 To 1
                        ' DAY counts as a full absence and AM or PM as half. The two sub-items are
                        ' the morning and afternoon status. Any other value adds a row with no
                        ' status and no count.
                        If myReader(1) = "DAY" Then
                            itm.SubItems.Add("Absent")
                            itm.SubItems.Add("Absent")
                            cnt = cnt + 1
                        ElseIf myReader(1) = "AM" Then
                            itm.SubItems.Add("Absent")
                            itm.SubItems.Add("Present")

                            cnt = cnt + 0.5
                        ElseIf myReader(1) = "PM" Then

                            itm.SubItems.Add("Present")
                            itm.SubItems.Add("Absent")

                            cnt = cnt + 0.5
                        End If
                    Next
                End If
            End While
            Dim attnmonth As String
            attnmonth = monthname1(mstmonth, meddmonth)
            Dim lvItem As ListViewItem = ListView1.Items.Add(attnmonth)
            ' Working days are the month's days minus holidays and Sundays. For example, 30 days
            ' with 2 holidays and 4 Sundays give 24; with cnt 1.5, present is 22.5 and the
            ' percentage is 93.75.
            lvItem.SubItems.Add(wkdays - rs - leavecnt)

            lvItem.SubItems.Add(wkdays - rs - leavecnt - cnt)
            lvItem.SubItems.Add(cnt)
            lvItem.SubItems.Add(FormatNumber(((wkdays - rs - leavecnt - cnt) / (wkdays - rs - leavecnt)) * 100, 2, , , ))
        Next
    End Sub
    'mark view of students
    Private Sub ShowMarks()
        Dim sdate As Date
        Dim grstotsub As Double
        grstotsub = 0
        Dim total As Integer
        total = 0
        ' With no arguments, FileClose closes every file opened through FileOpen.
        FileClose()
        myReader.Close()
        myCmd = New OleDb.OleDbCommand("select stdate from ACADEMIC where ACADEMIC=?", myCon)
        myCmd.Parameters.AddWithValue("@academic", cmbacademicyr.Text)
        myReader = myCmd.ExecuteReader
        While myReader.Read()
            If Not IsDBNull(myReader(0)) Then
                sdate = myReader(0)
            End If
        End While
        myReader.Close()
        Dim j As Short
        j = 1
        myReader.Close()

        'getting report period
        Dim MyDataAdapter = New OleDb.OleDbDataAdapter("select id,examtype,examdt,maxmarks,subject from exam_master where medium=? and grp=? and cls=? and sec=? and examdt between datevalue(""" & sdate & """) and datevalue(""" & Now.Date & """) order by examdt desc", myCon)
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@medium", txtmedium.Text)
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@grp", txtgrp.Text)
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@cls", txtyear.Text)
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@sec", txtsec.Text)
        Dim dset = New DataTable
        MyDataAdapter.Fill(dset)
        For Each row As DataRow In dset.Rows
            grstotsub = 0
            total = 0
            ' secwise writes the student's marks into grstotsub and their rank into total through
            ' its ByRef parameters; both are reset first so values from the previous exam do not
            ' carry over.
            secwise(grstotsub, total, row(0), txtadmin.Text)
            Dim itm As ListViewItem = ListView2.Items.Add(row(2))
            itm.SubItems.Add(row(1))
            itm.SubItems.Add(row(4))
            ' A rank of zero means the student had no mark row for this exam, which is shown as
            ' Fail with no marks.
            If total <> 0 Then
                itm.SubItems.Add(CStr(grstotsub))
                itm.SubItems.Add(CStr(Val(grstotsub) / Val(row(3)) * 100))
                Dim result As Double
                ' The percentage is rounded to a whole number without digit grouping so CDbl can
                ' parse it. For example, 52 of 150 is 34.67, which rounds to 35 and passes.
                result = CDbl(FormatNumber(Val(grstotsub) / Val(row(3)) * 100, 0, , , TriState.False))
                If result >= 35 Then
                    itm.SubItems.Add("Pass")
                    itm.SubItems.Add(CStr(total))
                    j = j + 1
                Else
                    itm.SubItems.Add("Fail")
                End If
            Else
                itm.SubItems.Add("Fail")
            End If
        Next
    End Sub
#Region " mysql date to month funn  "
    ''' <summary>
    ''' Takes the two-digit year from a four-digit year, so 1 and 2024 give "JAN /24". A month
    ''' outside 1 to 12 returns an empty string.
    ''' </summary>
    Private Function monthname1(ByVal mno As Short, ByVal yr As Integer)
        Dim mname As String = ""
        Select Case mno

            Case 1
                mname = "JAN /" & CStr(yr).Substring(2)
            Case 2
                mname = "FEB /" & CStr(yr).Substring(2)
            Case 3
                mname = "MAR /" & CStr(yr).Substring(2)

            Case 4
                mname = "APR /" & CStr(yr).Substring(2)
            Case 5
                mname = "MAY /" & CStr(yr).Substring(2)
            Case 6
                mname = "JUNE/" & CStr(yr).Substring(2)

            Case 7
                mname = "JULY/" & CStr(yr).Substring(2)
            Case 8
                mname = "AUG /" & CStr(yr).Substring(2)

            Case 9
                mname = "SEPT/" & CStr(yr).Substring(2)

            Case 10
                mname = "OCT /" & CStr(yr).Substring(2)
            Case 11
                mname = "NOV /" & CStr(yr).Substring(2)
            Case 12
                mname = "DEC /" & CStr(yr).Substring(2)

        End Select
        Return mname
    End Function
#End Region
    Private Sub secwise(ByRef tot As Double, ByRef rank As Double, ByVal exmid As Integer, ByVal stuid As String)
        Dim i As Integer
        i = 1
        myReader.Close()
        ' Marks are read highest first, so a student's rank is their 1-based position in that
        ' order. Tied marks get different ranks, depending on the order rows are read.
        myCmd = New OleDb.OleDbCommand("Select idno,marks from exam_trans where examid=" & exmid & " order by marks desc", myCon)
        myReader = myCmd.ExecuteReader()
        While myReader.Read()

            If stuid = myReader(0) Then
                rank = i
                tot = myReader(1)
                ' If the student is not found, tot and rank keep the values the caller passed in.
                Exit While
            End If
            i = i + 1
        End While
    End Sub
    Private Sub txtadmin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtadmin.Leave
        ' Clears earlier results and details first so nothing from the previous student remains if
        ' the lookup fails.
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        ListView3.Items.Clear()
        txtgrp.Text = ""
        txtmedium.Text = ""
        txtname.Text = ""
        txtsec.Text = ""
        txtyear.Text = ""
        Dim fl As Boolean
        fl = False
        If txtadmin.Text = "" Then
            Exit Sub
        End If
        myCmd = New OleDb.OleDbCommand("select studentname,grp,yea,sec,medium from Adm_CurrentStudent WHERE admin_no1=?", myCon)
        myCmd.Parameters.AddWithValue("@admin", txtadmin.Text)
        myReader = myCmd.ExecuteReader
        ' If several rows match, the last one fills the boxes; fl records that at least one row
        ' was found.
        While myReader.Read()
            txtname.Text = myReader(0)
            txtgrp.Text = myReader(1)
            txtyear.Text = myReader(2)
            txtsec.Text = myReader(3)
            txtmedium.Text = myReader(4)
            fl = True
        End While
        myReader.Close()
        If fl = False Then
            MessageLabel.Text = "Invalid Admission Name"
        End If

    End Sub
End Class
