' Builds fee-collection listings for a chosen report type and fee head. It queries voucher rows
' joined to current students into ListView3, totals the amount column into txtt, and writes a
' fixed-width text copy to Report.txt in the application folder. ShowReport is the hub: the search
' and print buttons both call it, and it picks a query and a writer from the texts of ListBox1 and
' cmbaccounts. Each writer reads the already-filled ListView3 and txtt, so the list must be loaded
' and totalled before the writer runs; the summary path builds list, total and file in one pass.
' The form shares myCon, myCmd and myReader and closes myReader before each new command.
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.io
Public Class frmfeeTransView
    ''' <summary>
    ''' Writes the one-day, all-heads statement from the rows already in ListView3 and the total in
    ''' txtt; ShowReport fills both before calling it. Each column is a leading space plus a field
    ''' padded to a fixed width, so ADMIN.NO 11 + NAME 21 + GROUP 9 + CLS 10 + SEC 4 + amount 10
    ''' puts the amount's right edge at column 65, where the grand total is also aligned.
    ''' </summary>
    Private Sub WriteDailyAllHeadsReport()

        ' Closes every file opened through the VB file functions, so file number 1 is free to
        ' reopen below.
        FileClose()
        Dim I As Short
        Dim schName As String = ""
        Dim city As String = ""

        ' myReader is shared across the form; it is closed before reuse because an OleDb
        ' connection stays busy while a reader is open on it.
        myReader.Close()
        myCmd = New OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        ' Reads every row of schoolname; when several exist the last non-null values win, and with
        ' no rows both strings stay empty, so the header lines print blank.
        While myReader.Read
            If Not IsDBNull(myReader(0)) Then schName = myReader(0)
            If Not IsDBNull(myReader(1)) Then city = myReader(1)
        End While
        myReader.Close()


        ' OpenMode.Output replaces any earlier Report.txt, so each run leaves only the latest
        ' report for the print button.
        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        I = 0

        ' Centres the name near column 43: for a 20-character name, 42 - 20/2 = 32 spaces plus the
        ' leading one put it at column 34. The division yields a Double, which is rounded when it
        ' is passed to SPC.
        Print(1, SPC(1), SPC((42 - Len(schName) / 2)), schName)
        PrintLine(1)
        Print(1, SPC(1), SPC((42 - Len(city) / 2)), city)
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(5), "FEE  COLLECTION STATEMENT FOR ALL HEADS:")
        Print(1, SPC(1), "DATE ", SPC(1), CStr(dtfr.Value.Date))
        PrintLine(1)
        ' 85 dashes cover the widest row of this layout, which includes the fee head and
        ' instalment columns.
        Print(1, SPC(1), StrDup(85, "-"))
        PrintLine(1)

        Print(1, SPC(1), "ADMIN.NO  ")
        Print(1, SPC(1), "STUDENT NAME        ")
        Print(1, SPC(1), "GROUP   ")
        Print(1, SPC(1), "CLS      ")
        Print(1, SPC(1), "SEC")
        Print(1, SPC(1), " PAID AMT ")

        Print(1, SPC(1), "FEE HEAD    ")
        Print(1, SPC(1), "INST.NO")


        PrintLine(1)
        Print(1, SPC(1), StrDup(85, "-"))
        PrintLine(1)

        ' Subitem indexes follow the query's select order: 2 admin no, 3 name, 4 group, 5 class, 6
        ' section, 7 amount, 8 transaction type, 9 transaction id. Each text field is followed by
        ' SPC(width - Len), so the next column starts at a fixed position.
        For Each list As ListViewItem In ListView3.Items
            Print(1, SPC(1), list.SubItems(2).Text, SPC(10 - Len(list.SubItems(2).Text)))
            Print(1, SPC(1), list.SubItems(3).Text, SPC(20 - Len(list.SubItems(3).Text)))
            Print(1, SPC(1), list.SubItems(4).Text, SPC(8 - Len(list.SubItems(4).Text)))
            Print(1, SPC(1), list.SubItems(5).Text, SPC(9 - Len(list.SubItems(5).Text)))
            Print(1, SPC(1), list.SubItems(6).Text, SPC(3 - Len(list.SubItems(6).Text)))
            ' The amount is right-aligned in 10 characters: FormatNumber with 2 decimals and no
            ' digit grouping turns 1500 into "1500.00" (7 characters), which gets 3 leading
            ' spaces.
            Print(1, SPC(10 - Len(FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))), FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))
            Print(1, SPC(1), list.SubItems(8).Text, SPC(15 - Len(list.SubItems(8).Text)))
            Print(1, SPC(1), list.SubItems(9).Text, SPC(7 - Len(list.SubItems(9).Text)))
            PrintLine(1)

        Next
        PrintLine(1)
        Print(1, SPC(1), StrDup(85, "-"))
        PrintLine(1)


        ' txtt holds the total that ShowReport summed from column 7; Val turns it back into a
        ' number, and padding to 65 ends it under the amount column (11+21+9+10+4+10 = 65).
        Print(1, SPC(65 - Len(FormatNumber(Val(txtt.Text), 2, , , TriState.False))), FormatNumber(Val(txtt.Text), 2, , , TriState.False))
        PrintLine(1)
        Print(1, SPC(1), StrDup(85, "-"))
        FileClose(1)

    End Sub
    ''' <summary>
    ''' Writes the one-day statement for the single fee head named in cmbaccounts. It follows the
    ''' all-heads layout but drops the fee head column, so the rule is 73 dashes and the instalment
    ''' number follows the amount directly.
    ''' </summary>
    Private Sub WriteDailyHeadReport()
        FileClose()
        Dim I As Short
        Dim schName As String = ""
        Dim city As String = ""

        myReader.Close()
        myCmd = New OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        While myReader.Read
            If Not IsDBNull(myReader(0)) Then schName = myReader(0)
            If Not IsDBNull(myReader(1)) Then city = myReader(1)
        End While
        myReader.Close()


        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        I = 0

        Print(1, SPC(1), SPC((42 - Len(schName) / 2)), schName)
        PrintLine(1)
        Print(1, SPC(1), SPC((42 - Len(city) / 2)), city)
        PrintLine(1)
        PrintLine(1)
        ' The heading carries the selected head name from cmbaccounts.
        Print(1, SPC(5), "FEE  COLLECTION STATEMENT FOR :", SPC(1), cmbaccounts.Text)
        Print(1, SPC(1), "DATE ", SPC(1), CStr(dtfr.Value.Date))
        PrintLine(1)
        Print(1, SPC(1), StrDup(73, "-"))
        PrintLine(1)

        Print(1, SPC(1), "ADMIN.NO  ")
        Print(1, SPC(1), "STUDENT NAME        ")
        Print(1, SPC(1), "GROUP   ")
        Print(1, SPC(1), "CLS      ")
        Print(1, SPC(1), "SEC")
        Print(1, SPC(1), " PAID AMT ")

        Print(1, SPC(1), "INST.NO")


        PrintLine(1)
        Print(1, SPC(1), StrDup(73, "-"))
        PrintLine(1)
        For Each list As ListViewItem In ListView3.Items
            Print(1, SPC(1), list.SubItems(2).Text, SPC(10 - Len(list.SubItems(2).Text)))
            Print(1, SPC(1), list.SubItems(3).Text, SPC(20 - Len(list.SubItems(3).Text)))
            Print(1, SPC(1), list.SubItems(4).Text, SPC(8 - Len(list.SubItems(4).Text)))
            Print(1, SPC(1), list.SubItems(5).Text, SPC(9 - Len(list.SubItems(5).Text)))
            Print(1, SPC(1), list.SubItems(6).Text, SPC(3 - Len(list.SubItems(6).Text)))
            Print(1, SPC(10 - Len(FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))), FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))
            ' Subitem 9 is printed as a whole number right-aligned in 7 characters; FormatNumber
            ' needs numeric text here, whereas the all-heads report prints the text as it is.
            Print(1, SPC(7 - Len(FormatNumber(list.SubItems(9).Text, 0, , , TriState.False))), FormatNumber(list.SubItems(9).Text, 0, , , TriState.False))

            PrintLine(1)

        Next
        PrintLine(1)
        Print(1, SPC(1), StrDup(73, "-"))
        PrintLine(1)


        ' Same 65-column alignment as the daily all-heads total, since the columns before the
        ' amount are unchanged.
        Print(1, SPC(65 - Len(FormatNumber(Val(txtt.Text), 2, , , TriState.False))), FormatNumber(Val(txtt.Text), 2, , , TriState.False))
        PrintLine(1)
        Print(1, SPC(1), StrDup(73, "-"))
        FileClose(1)

    End Sub
    ''' <summary>
    ''' Writes the all-heads statement from dtfr to dtto. A leading DATE column of 11 characters
    ''' shifts every following column, so the amount now ends at column 76 and the rule grows to 92
    ''' dashes.
    ''' </summary>
    Private Sub WriteRangeAllHeadsReport()
        FileClose()
        Dim I As Short
        Dim schName As String = ""
        Dim city As String = ""

        myReader.Close()
        myCmd = New OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        While myReader.Read
            If Not IsDBNull(myReader(0)) Then schName = myReader(0)
            If Not IsDBNull(myReader(1)) Then city = myReader(1)
        End While
        myReader.Close()


        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        I = 0

        Print(1, SPC(1), SPC((42 - Len(schName) / 2)), schName)
        PrintLine(1)
        Print(1, SPC(1), SPC((42 - Len(city) / 2)), city)
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(1), "FEE  COLLECTION STATEMENT FOR ALL HEADS:")
        Print(1, SPC(1), "From DATE ", SPC(1), CStr(dtfr.Value.Date), SPC(1), "To DATE:", SPC(1), CStr(dtto.Value.Date))
        PrintLine(1)
        Print(1, SPC(1), StrDup(92, "-"))
        PrintLine(1)
        Print(1, SPC(1), "DATE      ")
        Print(1, SPC(1), "ADMIN.NO  ")
        Print(1, SPC(1), "STUDENT NAME        ")
        Print(1, SPC(1), "GROUP   ")
        Print(1, SPC(1), "CLS      ")
        Print(1, SPC(1), "SEC")
        Print(1, SPC(1), " PAID AMT ")
        Print(1, SPC(1), "FEE HEAD   ")
        Print(1, SPC(1), "INST.NO")


        PrintLine(1)
        Print(1, SPC(1), StrDup(92, "-"))
        PrintLine(1)

        For Each list As ListViewItem In ListView3.Items
            ' The item text is the voucher date from the query's first column; CDate and .Date
            ' drop any time part before the date is padded to 10 characters.
            Print(1, SPC(1), CStr(CDate(list.Text).Date), SPC(10 - Len(CStr(CDate(list.Text).Date))))
            Print(1, SPC(1), list.SubItems(2).Text, SPC(10 - Len(list.SubItems(2).Text)))
            Print(1, SPC(1), list.SubItems(3).Text, SPC(20 - Len(list.SubItems(3).Text)))
            Print(1, SPC(1), list.SubItems(4).Text, SPC(8 - Len(list.SubItems(4).Text)))
            Print(1, SPC(1), list.SubItems(5).Text, SPC(9 - Len(list.SubItems(5).Text)))
            Print(1, SPC(1), list.SubItems(6).Text, SPC(3 - Len(list.SubItems(6).Text)))
            Print(1, SPC(10 - Len(FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))), FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))
            Print(1, SPC(1), list.SubItems(8).Text, SPC(15 - Len(list.SubItems(8).Text)))
            Print(1, SPC(1), list.SubItems(9).Text, SPC(7 - Len(list.SubItems(9).Text)))
            PrintLine(1)

        Next
        PrintLine(1)
        Print(1, SPC(1), StrDup(92, "-"))
        PrintLine(1)


        ' 76 is the 11 characters of the date column plus the 65 used by the daily layout.
        Print(1, SPC(76 - Len(FormatNumber(Val(txtt.Text), 2, , , TriState.False))), FormatNumber(Val(txtt.Text), 2, , , TriState.False))
        PrintLine(1)
        Print(1, SPC(1), StrDup(92, "-"))

        FileClose(1)

    End Sub
    ''' <summary>
    ''' Writes the single-head statement over the date range: the date column plus the daily
    ''' single-head columns, 81 dashes wide, with the total again ending at column 76.
    ''' </summary>
    Private Sub WriteRangeHeadReport()

        FileClose()
        Dim I As Short
        Dim schName As String = ""
        Dim city As String = ""

        myReader.Close()
        myCmd = New OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        While myReader.Read
            If Not IsDBNull(myReader(0)) Then schName = myReader(0)
            If Not IsDBNull(myReader(1)) Then city = myReader(1)
        End While
        myReader.Close()


        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        I = 0

        Print(1, SPC(1), SPC((42 - Len(schName) / 2)), schName)
        PrintLine(1)
        Print(1, SPC(1), SPC((42 - Len(city) / 2)), city)
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(1), "FEE  COLLECTION STATEMENT:", SPC(1), cmbaccounts.Text)
        Print(1, SPC(1), "From DATE ", SPC(1), CStr(dtfr.Value.Date), SPC(1), "To DATE:", SPC(1), CStr(dtto.Value.Date))
        PrintLine(1)
        Print(1, SPC(1), StrDup(81, "-"))
        PrintLine(1)
        Print(1, SPC(1), "DATE      ")
        Print(1, SPC(1), "ADMIN.NO  ")
        Print(1, SPC(1), "STUDENT NAME        ")
        Print(1, SPC(1), "GROUP   ")
        Print(1, SPC(1), "CLS      ")
        Print(1, SPC(1), "SEC")
        Print(1, SPC(1), " PAID AMT ")
        Print(1, SPC(1), "INST.NO")

        PrintLine(1)
        Print(1, SPC(1), StrDup(81, "-"))
        PrintLine(1)

        For Each list As ListViewItem In ListView3.Items
            Print(1, SPC(1), CStr(CDate(list.Text).Date), SPC(10 - Len(CStr(CDate(list.Text).Date))))
            Print(1, SPC(1), list.SubItems(2).Text, SPC(10 - Len(list.SubItems(2).Text)))
            Print(1, SPC(1), list.SubItems(3).Text, SPC(20 - Len(list.SubItems(3).Text)))
            Print(1, SPC(1), list.SubItems(4).Text, SPC(8 - Len(list.SubItems(4).Text)))
            Print(1, SPC(1), list.SubItems(5).Text, SPC(9 - Len(list.SubItems(5).Text)))
            Print(1, SPC(1), list.SubItems(6).Text, SPC(3 - Len(list.SubItems(6).Text)))
            Print(1, SPC(10 - Len(FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))), FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))
            ' The instalment number is right-aligned in 6 characters here, one fewer than in the
            ' daily single-head report.
            Print(1, SPC(6 - Len(FormatNumber(list.SubItems(9).Text, 0, , , TriState.False))), FormatNumber(list.SubItems(9).Text, 0, , , TriState.False))
            PrintLine(1)
        Next
        PrintLine(1)
        Print(1, SPC(1), StrDup(81, "-"))
        PrintLine(1)


        Print(1, SPC(76 - Len(FormatNumber(Val(txtt.Text), 2, , , TriState.False))), FormatNumber(Val(txtt.Text), 2, , , TriState.False))
        PrintLine(1)
        Print(1, SPC(1), StrDup(81, "-"))
        FileClose(1)

    End Sub

    ''' <summary>
    ''' Writes a one-student statement, 43 characters wide, for the Student Fee Statement choice.
    ''' Student details come from the first row, then each row lists date, amount, fee head and
    ''' instalment number; the total ends at column 21, which is 11 for the date plus 10 for the
    ''' amount.
    ''' </summary>
    Private Sub printstudent()

        FileClose()
        Dim I As Short
        Dim schName As String = ""
        Dim city As String = ""

        myReader.Close()
        myCmd = New OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        While myReader.Read
            If Not IsDBNull(myReader(0)) Then schName = myReader(0)
            If Not IsDBNull(myReader(1)) Then city = myReader(1)
        End While
        myReader.Close()


        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        I = 0

        ' The centring base is 22 rather than 42 because this report is about half as wide.
        Print(1, SPC(1), SPC((22 - Len(schName) / 2)), schName)
        PrintLine(1)
        Print(1, SPC(1), SPC((22 - Len(city) / 2)), city)

        PrintLine(1)
        PrintLine(1)
        PrintLine(1, SPC(1), "FEE  COLLECTION STATEMENT:", SPC(1), cmbaccounts.Text)

        PrintLine(1)

        ' Exit For takes the details from the first row only; the query behind it is limited to
        ' one admission number, and with no rows the student block is skipped and only the
        ' headings are written.
        For Each list As ListViewItem In ListView3.Items
            PrintLine(1, SPC(1), "Admin No:", SPC(1), list.SubItems(2).Text, SPC(6), "Student:", SPC(0), list.SubItems(3).Text)
            PrintLine(1, SPC(1), "Group   :", SPC(1), list.SubItems(4).Text)
            ' The year line shows class and section from subitems 5 and 6, separated by a dash.
            PrintLine(1, SPC(1), "Year    :", SPC(1), list.SubItems(5).Text, SPC(1), "-", SPC(1), list.SubItems(6).Text)
            Exit For
        Next
        PrintLine(1)
        Print(1, SPC(1), StrDup(43, "-"))
        PrintLine(1)
        Print(1, SPC(1), "DATE      ")
        Print(1, SPC(1), " PAID AMT ")
        Print(1, SPC(1), "FEE HEAD     ")
        Print(1, SPC(1), "INST.NO")


        PrintLine(1)
        Print(1, SPC(1), StrDup(43, "-"))
        PrintLine(1)

        For Each list As ListViewItem In ListView3.Items
            Print(1, SPC(1), CStr(CDate(list.Text).Date), SPC(10 - Len(CStr(CDate(list.Text).Date))))
            Print(1, SPC(10 - Len(FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))), FormatNumber(list.SubItems(7).Text, 2, , , TriState.False))
            Print(1, SPC(1), list.SubItems(8).Text, SPC(15 - Len(list.SubItems(8).Text)))
            Print(1, SPC(1), list.SubItems(9).Text, SPC(7 - Len(list.SubItems(9).Text)))
            PrintLine(1)
        Next
        PrintLine(1)
        Print(1, SPC(1), StrDup(43, "-"))
        PrintLine(1)

        ' 21 places the total's right edge under the amount column.
        Print(1, SPC(21 - Len(FormatNumber(Val(txtt.Text), 2, , , TriState.False))), FormatNumber(Val(txtt.Text), 2, , , TriState.False))
        PrintLine(1)
        Print(1, SPC(1), StrDup(43, "-"))
        FileClose(1)

    End Sub


    ''' <summary>
    ''' Clears the list, runs the query for the chosen report and head, totals column 7 into txtt,
    ''' and writes the matching Report.txt. The summary report is built by ShowDailySummary instead.
    ''' </summary>
    Private Sub ShowReport()
        Dim total As Double
        Dim total1 As Double
        Dim total2 As Double
        Dim total3 As Double
        Dim total4 As Double
        ' Items are cleared and the columns reset first, so headers renamed by the summary report
        ' and widths changed by a previous run do not carry over.
        ListView3.Items.Clear()
        Call ResetReportColumns()
        ' txtt and Label5 are cleared up front, so an early exit below leaves no total from the
        ' previous run.
        txtt.Text = ""
        Label5.Text = ""
        Label5.Visible = False
        ' Branches compare the exact ListBox1 text, including the trailing space in "Daily Fee ";
        ' text without that space matches no branch and the list stays empty.
        If ListBox1.Text = "Daily Fee " And cmbaccounts.Text = "All Heads" Then

            ' All-heads form: rows with Sub_Voch_No=1 on the CASH account, with the debit as the
            ' amount. The date is inserted as text in the current culture's short form and parsed
            ' by DATEVALUE inside the query.
            Items_Add_Query("Select Vocher_Trans.Voch_Dt,Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor,Vocher_Trans.debit,Vocher_Trans.Trans_Type,Vocher_trans.trans_id from Vocher_Trans INNER JOIN adm_currentstudent ON Vocher_Trans.Admin_no=adm_currentstudent.Admin_no where Vocher_Trans.Sub_Voch_No=1 and Voch_Dt = datevalue(""" & CStr(dtfr.Value.Date) & """) and Vocher_Trans.accname='CASH' order by Vocher_Trans.voch_dt,Vocher_Trans.Voch_No", ListView3, 0, ControlNameAddEnum.ListView, 9)

            ' The fee head column is shown, and the date column is hidden because every row has
            ' the same date.
            ListView3.Columns(8).Width = 110
            ListView3.Columns(0).Width = 0
            ' Val reads the leading number of each amount text, so a blank cell adds 0. Rows of
            ' 1200 and 800 give txtt = 2000, which the writer then prints.
            For Each list As ListViewItem In ListView3.Items
                total = total + Val(list.SubItems(7).Text)
            Next
            txtt.Text = total
            Call WriteDailyAllHeadsReport()
        ElseIf ListBox1.Text = "Daily Fee " And Not cmbaccounts.Text = "All Heads" Then


            ' Single-head form: Sub_Voch_No=2 rows whose account is the chosen head, with the
            ' credit as the amount. Replace doubles single quotes, so a head name containing an
            ' apostrophe stays inside the SQL string literal.
            Items_Add_Query("Select Vocher_Trans.Voch_Dt,Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor,Vocher_Trans.credit,Vocher_Trans.Trans_Type,Vocher_trans.trans_id  from Vocher_Trans INNER JOIN adm_currentstudent ON Vocher_Trans.Admin_no=adm_currentstudent.Admin_no where Vocher_Trans.Sub_Voch_No=2 and Voch_Dt = datevalue(""" & CStr(dtfr.Value.Date) & """) and Vocher_Trans.accname='" & Replace(cmbaccounts.Text, "'", "''") & "' order by Vocher_Trans.voch_dt,Vocher_Trans.Voch_No", ListView3, 0, ControlNameAddEnum.ListView, 9)

            ' The fee head column is hidden because every row belongs to the selected head; column
            ' 9, the instalment number, is shown.
            ListView3.Columns(8).Width = 0
            ListView3.Columns(0).Width = 0
            ListView3.Columns(9).Width = 60
            For Each list As ListViewItem In ListView3.Items
                total1 = total1 + Val(list.SubItems(7).Text)
            Next
            txtt.Text = total1
            Call WriteDailyHeadReport()
        ElseIf ListBox1.Text = "Fee Between Dates" And cmbaccounts.Text = "All Heads" Then
            ' The range form uses BETWEEN, which includes both the dtfr date and the dtto date.
            Items_Add_Query("Select Vocher_Trans.Voch_Dt,Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor,Vocher_Trans.debit,Vocher_Trans.Trans_Type,Vocher_trans.trans_id  from Vocher_Trans INNER JOIN adm_currentstudent ON Vocher_Trans.Admin_no=adm_currentstudent.Admin_no where Vocher_Trans.Sub_Voch_No=1 and Voch_Dt between datevalue(""" & CStr(dtfr.Value.Date) & """) and datevalue(""" & CStr(dtto.Value.Date) & """) and Vocher_Trans.accname='CASH' order by Vocher_Trans.voch_dt,Vocher_Trans.Voch_No", ListView3, 0, ControlNameAddEnum.ListView, 9)

            ListView3.Columns(8).Width = 110
            ' The date column is shown because rows can span several days.
            ListView3.Columns(0).Width = 90
            For Each list As ListViewItem In ListView3.Items
                total2 = total2 + Val(list.SubItems(7).Text)
            Next
            txtt.Text = total2
            Call WriteRangeAllHeadsReport()
        ElseIf ListBox1.Text = "Fee Between Dates" And Not cmbaccounts.Text = "All Heads" Then
            ' Only this branch stops on an empty head; MessageLabel gets the prompt and the list
            ' stays cleared.
            If cmbaccounts.Text = "" Then MessageLabel.Text = "Please Select Fee Head " : Exit Sub
            Items_Add_Query("Select Vocher_Trans.Voch_Dt,Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor,Vocher_Trans.credit,Vocher_Trans.Trans_Type,Vocher_trans.trans_id  from Vocher_Trans INNER JOIN adm_currentstudent ON Vocher_Trans.Admin_no=adm_currentstudent.Admin_no where Vocher_Trans.Sub_Voch_No=2 and Voch_Dt between datevalue(""" & CStr(dtfr.Value.Date) & """) and datevalue(""" & CStr(dtto.Value.Date) & """) and Vocher_Trans.accname='" & Replace(cmbaccounts.Text, "'", "''") & "' order by Vocher_Trans.voch_dt,Vocher_Trans.Voch_No", ListView3, 0, ControlNameAddEnum.ListView, 9)

            ListView3.Columns(8).Width = 0
            ListView3.Columns(0).Width = 90
            For Each list As ListViewItem In ListView3.Items
                total3 = total3 + Val(list.SubItems(7).Text)
            Next
            txtt.Text = total3
            Call WriteRangeHeadReport()
        ElseIf ListBox1.Text = "Daily Fee Summary" Then
            ' The summary builds its own list, total and Report.txt, so none of the totalling in
            ' this method runs for it.
            Call ShowDailySummary()
        ElseIf ListBox1.Text = "Student Fee Statement" Then
            ' Without an admission number the method returns with the list cleared and no file
            ' written.
            If txtadmin.Text = "" Then Exit Sub
            If cmbaccounts.Text = "All Heads" Then
                ' Same CASH debit query as the ranged all-heads report, narrowed to one admission
                ' number.
                Items_Add_Query("Select Vocher_Trans.Voch_Dt,Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor,Vocher_Trans.debit,Vocher_Trans.Trans_Type,Vocher_trans.trans_id  from Vocher_Trans INNER JOIN adm_currentstudent ON Vocher_Trans.Admin_no=adm_currentstudent.Admin_no where Vocher_Trans.Sub_Voch_No=1 and Voch_Dt between datevalue(""" & CStr(dtfr.Value.Date) & """) and datevalue(""" & CStr(dtto.Value.Date) & """) and Vocher_Trans.accname='CASH' and Vocher_Trans.Admin_no='" & Replace(txtadmin.Text, "'", "''") & "' order by Vocher_Trans.voch_dt,Vocher_Trans.Voch_No", ListView3, 0, ControlNameAddEnum.ListView, 9)
                ListView3.Columns(8).Width = 110
                ListView3.Columns(0).Width = 90
                ListView3.Columns(1).Width = 70
                ' The admission number and name columns are hidden and the receipt number is
                ' shown, since all rows belong to one student.
                ListView3.Columns(2).Width = 0
                ListView3.Columns(3).Width = 0
                Label5.Text = ListView3.Columns(3).Text
                Label5.Visible = True
            Else
                ' Single-head student query: credit rows of the chosen head for this admission
                ' number over the range.
                Items_Add_Query("Select Vocher_Trans.Voch_Dt,Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor,Vocher_Trans.credit,Vocher_Trans.Trans_Type,Vocher_trans.trans_id  from Vocher_Trans INNER JOIN adm_currentstudent ON Vocher_Trans.Admin_no=adm_currentstudent.Admin_no where Vocher_Trans.Sub_Voch_No=2 and Voch_Dt between datevalue(""" & CStr(dtfr.Value.Date) & """) and datevalue(""" & CStr(dtto.Value.Date) & """) and Vocher_Trans.accname='" & Replace(cmbaccounts.Text, "'", "''") & "' and Vocher_Trans.Admin_no='" & Replace(txtadmin.Text, "'", "''") & "' order by Vocher_Trans.voch_dt,Vocher_Trans.Voch_No", ListView3, 0, ControlNameAddEnum.ListView, 9)

                ListView3.Columns(8).Width = 0
                ListView3.Columns(0).Width = 90
                ListView3.Columns(1).Width = 70
                ListView3.Columns(2).Width = 0
                ListView3.Columns(3).Width = 0
                Label5.Text = ListView3.Columns(3).Text
                Label5.Visible = True
            End If
            ' Both student branches share this total, which printstudent uses for its closing
            ' line.
            For Each list As ListViewItem In ListView3.Items
                total4 = total4 + Val(list.SubItems(7).Text)
            Next
            txtt.Text = total4
            Call printstudent()
        End If
    End Sub

    Private Sub ListView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView3.KeyDown
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Restores the standard headers for columns 0 to 8 and the default widths for columns 0 to 9.
    ''' Column 1, the receipt number, starts hidden at width 0 but keeps its data, which the delete
    ''' menu reads. The string "90" is converted to an integer width.
    ''' </summary>
    Private Sub ResetReportColumns()
        ListView3.Columns(0).Text = "DATE"
        ListView3.Columns(1).Text = "RECP.NO"
        ListView3.Columns(2).Text = "ADMIN.NO"
        ListView3.Columns(3).Text = "NAME"
        ListView3.Columns(4).Text = "GROUP"
        ListView3.Columns(5).Text = "CLASS"
        ListView3.Columns(6).Text = "SECTION"
        ListView3.Columns(7).Text = "PAID AMT"
        ListView3.Columns(8).Text = "FEE FOR"
        ListView3.Columns(0).Width = "90"
        ListView3.Columns(1).Width = 0
        ListView3.Columns(2).Width = 80
        ListView3.Columns(3).Width = 130
        ListView3.Columns(4).Width = 60
        ListView3.Columns(5).Width = 60
        ListView3.Columns(6).Width = 60
        ListView3.Columns(7).Width = 70
        ListView3.Columns(8).Width = 110
        ListView3.Columns(9).Width = 60
    End Sub

    ''' <summary>
    ''' Rebuilds the list and Report.txt through ShowReport, then sends the file to PrintComLaser or
    ''' to PrintCom depending on LaserPrint.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ShowReport()
        If LaserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            Call PrintCom("report.txt")
        End If
    End Sub

    ''' <summary>
    ''' Lists every voucher row for the admission number in txtadmin except Sub_Voch_No=2 rows, over
    ''' all dates and accounts, with the narration as the last column, and totals column 7 into
    ''' txtt. It writes no report file.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtadmin.Text = "" Then Exit Sub
        Items_Add_Query("Select Vocher_Trans.Voch_Dt,Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor,Vocher_Trans.debit,Vocher_Trans.Narration from Vocher_Trans INNER JOIN adm_currentstudent ON Vocher_Trans.Admin_no=adm_currentstudent.Admin_no where Vocher_Trans.Sub_Voch_No<>2 and Vocher_Trans.Admin_no='" & Replace(txtadmin.Text, "'", "''") & "'order by Vocher_Trans.voch_dt,Vocher_Trans.Voch_No", ListView3, 0, ControlNameAddEnum.ListView, 8)
        Dim total As Double
        For Each list As ListViewItem In ListView3.Items
            total = total + Val(list.SubItems(7).Text)
        Next
        txtt.Text = total
    End Sub
    ''' <summary>
    ''' Builds the one-day summary with one line per receipt. The day's CASH debit rows are loaded
    ''' into a DataSet table, a grouped query lists each receipt with its student, and for each
    ''' grouped row the matching cash rows are summed. ListView3, Report.txt and txtt are all filled
    ''' in this one pass.
    ''' </summary>
    Private Sub ShowDailySummary()

        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim I As Short
        ListView3.Items.Clear()
        Dim s As ListViewItem
        Dim total2 As Double = 0
        FileClose()
        Dim schName As String = ""
        Dim city As String = ""
        ' Column 9 is hidden because summary rows fill only columns 0 to 8.
        ListView3.Columns(9).Width = 0

        myReader.Close()
        myCmd = New OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        While myReader.Read
            If Not IsDBNull(myReader(0)) Then schName = myReader(0)
            If Not IsDBNull(myReader(1)) Then city = myReader(1)
        End While
        myReader.Close()


        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        I = 0

        Print(1, SPC(1), SPC((42 - Len(schName) / 2)), schName)
        PrintLine(1)
        Print(1, SPC(1), SPC((42 - Len(city) / 2)), city)
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(5), "FEE  COLLECTION SUMMARY STATEMENT ON")
        Print(1, SPC(1), "DATE ", SPC(1), CStr(dtfr.Value.Date))
        PrintLine(1)
        Print(1, SPC(1), StrDup(74, "-"))
        PrintLine(1)

        Print(1, SPC(1), "ADMIN.NO  ")
        Print(1, SPC(1), "STUDENT NAME        ")
        Print(1, SPC(1), "GROUP   ")
        Print(1, SPC(1), "CLS      ")
        Print(1, SPC(1), "SEC")
        Print(1, SPC(1), "RECEIPT ")
        Print(1, SPC(1), " PAID AMT ")


        PrintLine(1)
        Print(1, SPC(1), StrDup(74, "-"))
        PrintLine(1)

        ' Detail rows: every CASH debit row of the day, with the amount at index 7, held in table
        ' feecol for the per-receipt filter below.
        Dim strsql1 As String = "Select Vocher_Trans.Voch_Dt,Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor,Vocher_Trans.debit,Vocher_Trans.Trans_Type from Vocher_Trans INNER JOIN adm_currentstudent ON Vocher_Trans.Admin_no=adm_currentstudent.Admin_no where Vocher_Trans.Sub_Voch_No=1 and Voch_Dt = datevalue(""" & CStr(dtfr.Value.Date) & """) and Vocher_Trans.accname='CASH' order by Vocher_Trans.voch_dt,Vocher_Trans.Voch_No"
        Dim cmd1 As New OleDbDataAdapter(strsql1, myCon)
        cmd1.Fill(ds, "feecol")
        myReader.Close()

        ' Grouping by voucher, student and class details gives one row per receipt. This query
        ' does not filter on the account, so a receipt with no CASH row still gets a line, with a
        ' total of 0.00.
        Dim strsql As String = "select Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor from Vocher_Trans INNER JOIN adm_currentstudent ON Vocher_Trans.Admin_no=adm_currentstudent.Admin_no where Vocher_Trans.Sub_Voch_No=1 and Voch_Dt = datevalue(""" & CStr(dtfr.Value.Date) & """) group by Vocher_Trans.voch_dt,Vocher_Trans.Voch_No,Vocher_Trans.Admin_no,adm_currentstudent.studentname,adm_currentstudent.grp,Vocher_Trans.classfor,Vocher_Trans.sectionfor"
        myCmd = New OleDbCommand(strsql, myCon)
        myReader = myCmd.ExecuteReader
        ' These renames and widths stay in place after this report; ResetReportColumns restores them at the
        ' start of the next run.
        ListView3.Columns(8).Text = "PAID"
        ListView3.Columns(7).Text = "RECEIPT"
        ListView3.Columns(0).Width = 0
        ListView3.Columns(1).Width = 0

        While myReader.Read
            Dim total As Double = 0
            ' Picks the detail rows of this receipt by admission number and voucher number; the
            ' reader's columns are 0 voucher no, 1 admin no, 2 name, 3 group, 4 class, 5 section.
            ' Cash rows of 500 and 250 give a total of 750.
            Dim dra() As DataRow = ds.Tables("feecol").Select("admin_no='" & myReader.Item(1) & "' and Voch_No='" & myReader.Item(0) & "'")
            For idx As Integer = 0 To dra.Length - 1
                total = total + Val(dra(idx)(7))
            Next

            ' The empty item text leaves column 0 blank. Subitem 1 holds the voucher number, so
            ' the delete menu still finds it; subitem 7 repeats it under the RECEIPT header, and
            ' subitem 8 holds the total under PAID.
            s = ListView3.Items.Add("")
            s.SubItems.Add(CStr(myReader(0)))
            s.SubItems.Add(CStr(myReader(1)))
            s.SubItems.Add(CStr(myReader(2)))
            s.SubItems.Add(CStr(myReader(3)))
            s.SubItems.Add(CStr(myReader(4)))
            s.SubItems.Add(CStr(myReader(5)))
            s.SubItems.Add(CStr(myReader(0)))

            s.SubItems.Add(CStr(total))
            ' The file line uses widths 10, 20, 9, 9, 3 and 8 for admin no, name, group, class,
            ' section and receipt, then puts the total right-aligned in 10 characters.
            Print(1, SPC(1), CStr(myReader(1)), SPC(10 - Len(CStr(myReader(1)))))
            Print(1, SPC(1), CStr(myReader(2)), SPC(20 - Len(CStr(myReader(2)))))
            Print(1, SPC(1), CStr(myReader(3)), SPC(9 - Len(CStr(myReader(3)))))
            Print(1, SPC(1), CStr(myReader(4)), SPC(9 - Len(CStr(myReader(4)))))
            Print(1, SPC(1), CStr(myReader(5)), SPC(3 - Len(CStr(myReader(5)))))
            Print(1, SPC(1), CStr(myReader(0)), SPC(8 - Len(CStr(myReader(0)))))

            Print(1, SPC((10 - Len(FormatNumber(total, 2, , , TriState.False)))), FormatNumber(total, 2, , , TriState.False))

            total2 += total
            PrintLine(1)

        End While
        myReader.Close()


        ' txtt gets the sum over all receipts, which the closing line reads back through Val.
        txtt.Text = total2

        PrintLine(1)
        Print(1, SPC(1), StrDup(74, "-"))
        PrintLine(1)
        ' 75 = 11+21+10+10+4+9 for the text columns plus 10 for the amount, so the grand total
        ' lines up with each receipt total.
        Print(1, SPC(75 - Len(FormatNumber(Val(txtt.Text), 2, , , TriState.False))), FormatNumber(Val(txtt.Text), 2, , , TriState.False))
        PrintLine(1)
        Print(1, SPC(1), StrDup(74, "-"))
        FileClose(1)

    End Sub

    Private Sub frmfeeTransView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click


    End Sub

    ''' <summary>
    ''' Refills cmbaccounts for the report just picked; this runs when focus leaves the list, not on
    ''' selection. The summary choice allows only All Heads. The other choices load fee names from
    ''' adm_feemaster and add Fine and All Heads as extra entries, and all of them except Daily Fee
    ''' preset All Heads.
    ''' </summary>
    Private Sub ListBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Leave
        If ListBox1.Text = "Daily Fee " Then
            Label2.Visible = False
            txtadmin.Visible = False
            dtto.Enabled = False
            ' Closes the shared reader before Items_Add_Query issues a new command on myCon.
            myReader.Close()


            Items_Add_Query("select feename from adm_feemaster", cmbaccounts, 0, ControlNameAddEnum.ComboBox, 1)


            cmbaccounts.Items.Add("Fine")
            cmbaccounts.Items.Add("All Heads")
            Exit Sub

        ElseIf ListBox1.Text = "Daily Fee Summary" Then
            cmbaccounts.Items.Clear()
            cmbaccounts.Items.Add("All Heads")
            cmbaccounts.Text = "All Heads"

        ElseIf ListBox1.Text = "Fee Between Dates" Then
            Label2.Visible = False
            txtadmin.Visible = False
            dtto.Enabled = True
            myReader.Close()

            Items_Add_Query("select feename from adm_feemaster", cmbaccounts, 0, ControlNameAddEnum.ComboBox, 1)

            cmbaccounts.Items.Add("Fine")
            cmbaccounts.Items.Add("All Heads")
            cmbaccounts.Text = "All Heads"
        ElseIf ListBox1.Text = "Student Fee Statement" Then
            Label2.Visible = True
            txtadmin.Visible = True
            dtto.Enabled = True
            myReader.Close()

            Items_Add_Query("select feename from adm_feemaster", cmbaccounts, 0, ControlNameAddEnum.ComboBox, 1)
            cmbaccounts.Items.Add("Fine")
            cmbaccounts.Items.Add("All Heads")
            cmbaccounts.Text = "All Heads"

        End If
    End Sub

    ''' <summary>
    ''' Shows the admission number box only for the student statement and enables dtto only for the
    ''' ranged reports; the one-day reports use dtfr alone.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem = "Daily Fee " Or ListBox1.SelectedItem = "Daily Fee Summary" Then
            Label2.Visible = False
            txtadmin.Visible = False
            dtto.Enabled = False

        ElseIf ListBox1.SelectedItem = "Fee Between Dates" Then
            Label2.Visible = False
            txtadmin.Visible = False
            dtto.Enabled = True
        ElseIf ListBox1.SelectedItem = "Student Fee Statement" Then
            Label2.Visible = True
            txtadmin.Visible = True
            dtto.Enabled = True
            ' Clearing the admission number makes ShowReport return early until a new number is
            ' typed.
            txtadmin.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Search only refreshes the list and Report.txt; printing is left to Button2.
    ''' </summary>
    Private Sub ButSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSearch.Click
        ShowReport()
    End Sub

    ''' <summary>
    ''' Deletes a whole receipt only when P_FeeDelete is "Yes" and after two Yes answers; MsgBox
    ''' returns 6 for Yes. Subitem 1 holds the voucher number in every report mode, including the
    ''' summary, even when its column is hidden.
    ''' </summary>
    Private Sub DELETETHERECEIPTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DELETETHERECEIPTToolStripMenuItem.Click
        If P_FeeDelete = "Yes" Then
            If MsgBox("You Are Going To Delete a Fee Receipt.Do You Want To Continue", MsgBoxStyle.YesNo, "Fee") = 6 Then
                If ListView3.SelectedItems.Count > 0 AndAlso Not IsDBNull(ListView3.SelectedItems(0).SubItems(1).Text) Then
                    If MsgBox("You Are Going To Delete Record.Do You Want To Continue..?", MsgBoxStyle.YesNo) = 6 Then
                        ' Every vocher_trans row with this voucher number is removed, so the cash
                        ' row and the head rows of the receipt go together.
                        myCmd = New OleDbCommand("delete from vocher_trans where voch_no=" & ListView3.SelectedItems(0).SubItems(1).Text & "", myCon)
                        Dim count As Object = myCmd.ExecuteNonQuery()
                        ' The list is rebuilt only when at least one row was deleted, using the
                        ' current report settings.
                        If count >= 1 Then
                            ShowReport()
                        End If
                    End If
                End If
            End If
        Else
            MessageLabel.Text = "Sorry...You Do Not Have Permission"
        End If
    End Sub
End Class
