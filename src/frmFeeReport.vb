' Builds per-student and per-class fee tables for a school from OleDb queries, shows them in
' DataGridView1 and sends them to DataTablePrint. Each builder fills myDataSet with source tables
' (vouchers, students, fee names, class fee rows). It then decides fee by fee whether a student is
' charged, using whether the student counts as New or Old, transport use and the fee's feefor
' value. Finally it sums class fee amounts by checking them against voucher rows. The dues
' builders add the amounts that have no matching voucher, while collectedfeesectionwise adds the
' ones that do. The two buttons pick a builder by the cmbreptype text, and the print step reads
' the tables that build just left in myDataSet, so building must come first.
Imports System.Data.OleDb

Public Class frmFeeReport
    ''' <summary>
    ''' Holds the tables of the last report build; each builder replaces it with a new DataSet,
    ''' sectionwise sets it to Nothing when its inputs are missing, and the grid and the print
    ''' methods read Final or SummaryFinal from it.
    ''' </summary>
    Dim myDataSet As DataSet

    ''' <summary>
    ''' Builds Final column for column like sectionwise, but adds a class fee amount only when a
    ''' voucher with that fee row's ID as paycode exists for the student, so each cell is money
    ''' received for fees due by dttill rather than money owed. If a required combo is empty it
    ''' shows the message and returns without touching myDataSet.
    ''' </summary>
    Private Sub collectedfeesectionwise()
        If cmbacademicyear.Text = "" Or cmbgrp.Text = "" Or cmbsec.Text = "" Or cmbclass.Text = "" Then
            MessageLabel.Text = "Please Select Above All Fields"
            Exit Sub
        End If
        Dim myDataAdapter As New OleDbDataAdapter
        myDataSet = New DataSet
        ' Every voucher row of the academic year is loaded once; matching against students and fee
        ' rows is done in memory with DataTable.Select further down.
        myDataAdapter = New OleDbDataAdapter("Select paycode,Admin_no from vocher_trans where acadamicyear=?", myCon)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbacademicyear.Text)
        myDataAdapter.Fill(myDataSet, "vouchers")
        ' Students of one group, class, section and medium; column 0 (admin_no) is the key used in
        ' the voucher filter and the count queries, while column 2 (admin_no1) is what the report
        ' shows as AdmNo.
        myDataAdapter = New OleDbDataAdapter("Select admin_no,studentname,admin_no1 from Adm_CurrentStudent " & _
                                             " where grp=? and yea = ? and sec = ? and medium = ?", myCon)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbgrp.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbclass.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbsec.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbmedium.Text)
        myDataAdapter.Fill(myDataSet, "Studentlist")
        ' ADMISSION and TRANSPORT are left out here so they can be appended after every other fee
        ' further down.
        myDataAdapter = New OleDbDataAdapter("Select feename from Adm_feemaster where feename<>'ADMISSION' and feename<>'TRANSPORT' order by id", myCon)
        myDataAdapter.Fill(myDataSet, "feenames")
        ' Class fee rows due on or before the dttill date; the date is passed as text from CStr,
        ' so its format follows the current culture and datevalue must be able to parse it.
        myDataAdapter = New OleDbDataAdapter("Select ID,feename,amt from Adm_classfeemaster" & _
                                         " where grp=? and classfor = ? and medium = ? and duedt<=datevalue(?) and academicyear=?", myCon)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbgrp.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbclass.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbmedium.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", CStr(dttill.Value.Date))
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbacademicyear.Text)
        myDataAdapter.Fill(myDataSet, "feecode")
        myDataSet.Tables.Add("Final")
        myDataSet.Tables("Final").Columns.Add("AdmNo")
        myDataSet.Tables("Final").Columns.Add("StudentName")
        For Each drfeename As DataRow In myDataSet.Tables("feenames").Rows
            ' Fee names longer than 10 characters become columns named by their first 9
            ' characters, while a name of exactly 10 is kept whole; the same rule is applied at
            ' label a when writing cells. Two long names sharing their first 9 characters would
            ' give a duplicate column name, which Columns.Add rejects.
            If drfeename(0).ToString.Length > 10 Then
                myDataSet.Tables("Final").Columns.Add(CStr(drfeename(0)).Substring(0, 9), GetType(System.Double))
            Else
                myDataSet.Tables("Final").Columns.Add(CStr(drfeename(0)), GetType(System.Double))
            End If
        Next
        myDataSet.Tables("Final").Columns.Add("TRANSPORT", GetType(System.Double))
        myDataSet.Tables("Final").Columns.Add("ADMISSION", GetType(System.Double))
        myDataSet.Tables("Final").Columns.Add("TOTAL", GetType(System.Double))
        Dim dr2 As DataRow
        ' TRANSPORT and ADMISSION are appended to feenames after the other fees, so the
        ' per-student loop visits them last and finds the TRANSPORT and ADMISSION columns already
        ' added above.
        dr2 = myDataSet.Tables("feenames").NewRow
        dr2("feename") = "TRANSPORT"
        myDataSet.Tables("feenames").Rows.Add(dr2)

        dr2 = myDataSet.Tables("feenames").NewRow
        dr2("feename") = "ADMISSION"
        myDataSet.Tables("feenames").Rows.Add(dr2)
        Dim flag As Boolean = False
        For Each dr As DataRow In myDataSet.Tables("Studentlist").Rows
            Dim dr1 As DataRow = myDataSet.Tables("Final").NewRow
            Dim rowtotal As Double = 0
            flag = False
            dr1("AdmNo") = CStr(dr(2))
            dr1("StudentName") = CStr(dr(1))
            Dim type As String = ""
            ' A student counts as New when a row exists with this admin_no whose yea and
            ' Admission_For both equal the selected class; otherwise the student is Old.
            myCmd = New OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no=? and yea=? and Admission_For=?", myCon)
            myCmd.Parameters.AddWithValue("?", dr(0))
            myCmd.Parameters.AddWithValue("?", cmbclass.Text)
            myCmd.Parameters.AddWithValue("?", cmbclass.Text)
            Dim OB As Object = myCmd.ExecuteScalar
            ' ExecuteScalar returns the count as an Object, which is compared late-bound with 0.
            If OB > 0 Then
                type = "New"
            Else
                type = "Old"
            End If
            For Each drfeename As DataRow In myDataSet.Tables("feenames").Rows
                Dim amt As Double = 0
                ' ADMISSION is charged only to New students; for Old ones the GoTo skips the
                ' summing and the cell gets 0.
                If drfeename(0) = "ADMISSION" Then
                    If type = "New" Then
                    Else
                        GoTo a
                    End If

                ElseIf drfeename(0) = "TRANSPORT" Then
                    ' TRANSPORT is charged only when a row for the student in the chosen academic
                    ' year has transport set to 'Yes'.
                    myCmd = New OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no=? and academicyear=? and transport='Yes'", myCon)
                    myCmd.Parameters.AddWithValue("?", dr(0))
                    myCmd.Parameters.AddWithValue("?", cmbacademicyear.Text)
                    Dim OB1 As Object = myCmd.ExecuteScalar
                    If OB1 > 0 Then
                    Else
                        GoTo a
                    End If

                Else
                    Dim classfee As String = ""
                    ' For a regular fee, feefor from the first matching Adm_feemaster row decides
                    ' who pays: 'Old Admission' skips New students and 'New Admission' skips Old
                    ' ones. 'All', any other text, or no row at all (classfee stays empty) charges
                    ' everyone.
                    myCmd = New OleDbCommand("select feefor from adm_feemaster where feename=?", myCon)
                    myCmd.Parameters.AddWithValue("?", drfeename(0))
                    MyReader1 = myCmd.ExecuteReader
                    While MyReader1.Read
                        classfee = MyReader1(0)
                        Exit While
                    End While
                    ' The reader is closed before the next command runs, since an OleDb connection
                    ' cannot execute another command while a data reader on it is open.
                    MyReader1.Close()
                    If classfee = "All" Then

                    ElseIf classfee = "Old Admission" Then
                        If type = "New" Then
                            GoTo a
                        Else

                        End If
                    ElseIf classfee = "New Admission" Then
                        If type = "Old" Then
                            GoTo a
                        End If

                    End If
                End If
                ' A fee name may have several class fee rows, and each one is checked separately
                ' against the vouchers; the name is placed between single quotes in the filter
                ' text exactly as stored.
                Dim dr3() As DataRow = myDataSet.Tables("feecode").Select("feename='" & drfeename(0) & "'")
                For i As Int16 = 0 To dr3.Length - 1
                    Dim dr4() As DataRow = myDataSet.Tables("vouchers").Select("paycode='" & dr3(i)(0) & "' and Admin_no='" & dr(0) & "'")
                    ' Collected report: a row counts when at least one voucher matches. For
                    ' example, rows ID 5 (amt 1000) and ID 6 (amt 1500), with a voucher only for
                    ' paycode 5, give amt 1000.
                    If (dr4.Length <> 0) Then
                        amt = amt + Val(dr3(i)(2))
                    End If
                Next
' Every fee, charged or skipped, reaches this label, so each fee cell of the row is set, with 0
' for skipped fees.
a:
                If drfeename(0).ToString.Length > 10 Then
                    ' amt is stored as a string and converted back by the Double column type.
                    dr1(drfeename(0).ToString.Substring(0, 9)) = CStr(amt)
                Else
                    dr1(drfeename(0)) = CStr(amt)
                End If
                rowtotal = rowtotal + amt
                If amt <> 0 Then
                    flag = True
                End If
            Next
            ' TOTAL is the sum of all fee cells of the row, TRANSPORT and ADMISSION included.
            dr1("TOTAL") = CStr(rowtotal)
            ' A student appears only when at least one fee amount is nonzero, so students with
            ' nothing to show are left out of Final.
            If flag = True Then
                myDataSet.Tables("Final").Rows.Add(dr1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds Final with one row per student of the chosen group, class, section and medium, plus a
    ''' TOTAL column. For each fee it holds the total of class fee rows due by dttill that have no
    ''' voucher for that student, i.e. the amount still owed. The queries and per-fee rules match
    ''' collectedfeesectionwise; only the voucher test is reversed.
    ''' </summary>
    Private Sub sectionwise()
        ' Medium is not checked here, so an empty medium is passed as-is to the student and fee
        ' queries. On this exit nothing is built and myDataSet is left empty.
        If cmbacademicyear.Text = "" Or cmbgrp.Text = "" Or cmbsec.Text = "" Or cmbclass.Text = "" Then
            MessageLabel.Text = "Please Select Above All Fields"
            ' Nothing, rather than an empty DataSet, is what Button1_Click and Button3_Click test
            ' for before binding or printing.
            myDataSet = Nothing
            Exit Sub
        End If
        Dim myDataAdapter As New OleDbDataAdapter
        ' A fresh DataSet is needed each run, because Tables.Add("Final") below would throw on a
        ' DataSet that already has a Final table.
        myDataSet = New DataSet
        myDataAdapter = New OleDbDataAdapter("Select paycode,Admin_no from vocher_trans where acadamicyear=?", myCon)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbacademicyear.Text)
        myDataAdapter.Fill(myDataSet, "vouchers")
        myDataAdapter = New OleDbDataAdapter("Select admin_no,studentname,admin_no1 from Adm_CurrentStudent " & _
                                             " where grp=? and yea = ? and sec = ? and medium = ?", myCon)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbgrp.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbclass.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbsec.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbmedium.Text)
        myDataAdapter.Fill(myDataSet, "Studentlist")
        ' Fee columns of Final follow the id order of Adm_feemaster.
        myDataAdapter = New OleDbDataAdapter("Select feename from Adm_feemaster where feename<>'ADMISSION' and feename<>'TRANSPORT' order by id", myCon)
        myDataAdapter.Fill(myDataSet, "feenames")
        myDataAdapter = New OleDbDataAdapter("Select ID,feename,amt from Adm_classfeemaster" & _
                                         " where grp=? and classfor = ? and medium = ? and duedt<=datevalue(?) and academicyear=?", myCon)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbgrp.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbclass.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbmedium.Text)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", CStr(dttill.Value.Date))
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbacademicyear.Text)
        myDataAdapter.Fill(myDataSet, "feecode")
        myDataSet.Tables.Add("Final")
        myDataSet.Tables("Final").Columns.Add("AdmNo")
        myDataSet.Tables("Final").Columns.Add("StudentName")
        For Each drfeename As DataRow In myDataSet.Tables("feenames").Rows
            If drfeename(0).ToString.Length > 10 Then
                myDataSet.Tables("Final").Columns.Add(CStr(drfeename(0)).Substring(0, 9), GetType(System.Double))
            Else
                myDataSet.Tables("Final").Columns.Add(CStr(drfeename(0)), GetType(System.Double))
            End If
        Next
        ' Column order of Final is AdmNo, StudentName, regular fees by id, TRANSPORT, ADMISSION,
        ' TOTAL; sectionwiseprint relies on the first two being the text columns.
        myDataSet.Tables("Final").Columns.Add("TRANSPORT", GetType(System.Double))
        myDataSet.Tables("Final").Columns.Add("ADMISSION", GetType(System.Double))
        myDataSet.Tables("Final").Columns.Add("TOTAL", GetType(System.Double))
        Dim dr2 As DataRow
        dr2 = myDataSet.Tables("feenames").NewRow
        dr2("feename") = "TRANSPORT"
        myDataSet.Tables("feenames").Rows.Add(dr2)

        dr2 = myDataSet.Tables("feenames").NewRow
        dr2("feename") = "ADMISSION"
        myDataSet.Tables("feenames").Rows.Add(dr2)
        Dim flag As Boolean = False
        For Each dr As DataRow In myDataSet.Tables("Studentlist").Rows
            Dim dr1 As DataRow = myDataSet.Tables("Final").NewRow
            Dim rowtotal As Double = 0
            flag = False
            dr1("AdmNo") = CStr(dr(2))
            dr1("StudentName") = CStr(dr(1))
            Dim type As String = ""
            myCmd = New OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no=? and yea=? and Admission_For=?", myCon)
            myCmd.Parameters.AddWithValue("?", dr(0))
            myCmd.Parameters.AddWithValue("?", cmbclass.Text)
            myCmd.Parameters.AddWithValue("?", cmbclass.Text)
            Dim OB As Object = myCmd.ExecuteScalar
            If OB > 0 Then
                type = "New"
            Else
                type = "Old"
            End If
            For Each drfeename As DataRow In myDataSet.Tables("feenames").Rows
                Dim amt As Double = 0
                If drfeename(0) = "ADMISSION" Then
                    If type = "New" Then
                    Else
                        GoTo a
                    End If

                ElseIf drfeename(0) = "TRANSPORT" Then
                    myCmd = New OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no=? and academicyear=? and transport='Yes'", myCon)
                    myCmd.Parameters.AddWithValue("?", dr(0))
                    myCmd.Parameters.AddWithValue("?", cmbacademicyear.Text)
                    Dim OB1 As Object = myCmd.ExecuteScalar
                    If OB1 > 0 Then
                    Else
                        GoTo a
                    End If
                Else
                    Dim classfee As String = ""
                    myCmd = New OleDbCommand("select feefor from adm_feemaster where feename=?", myCon)
                    myCmd.Parameters.AddWithValue("?", drfeename(0))
                    MyReader1 = myCmd.ExecuteReader
                    While MyReader1.Read
                        classfee = MyReader1(0)
                        Exit While
                    End While
                    MyReader1.Close()
                    If classfee = "All" Then

                    ElseIf classfee = "Old Admission" Then
                        If type = "New" Then
                            GoTo a
                        Else

                        End If
                    ElseIf classfee = "New Admission" Then
                        If type = "Old" Then
                            GoTo a
                        End If

                    End If

                End If
                ' Fee names are matched as whole values, so a class fee row whose feename is
                ' spelled differently from the Adm_feemaster name is never summed.
                Dim dr3() As DataRow = myDataSet.Tables("feecode").Select("feename='" & drfeename(0) & "'")
                For i As Int16 = 0 To dr3.Length - 1
                    Dim dr4() As DataRow = myDataSet.Tables("vouchers").Select("paycode='" & dr3(i)(0) & "' and Admin_no='" & dr(0) & "'")
                    ' Dues report: a row counts only when no voucher matches. For example, rows ID
                    ' 5 (amt 1000) and ID 6 (amt 1500), with a voucher only for paycode 5, give
                    ' amt 1500.
                    If (dr4.Length = 0) Then
                        ' Val takes the leading number from the amount's text and yields 0 when
                        ' there is none.
                        amt = amt + Val(dr3(i)(2))
                    End If
                Next
a:
                If drfeename(0).ToString.Length > 10 Then
                    dr1(drfeename(0).ToString.Substring(0, 9)) = CStr(amt)
                Else
                    dr1(drfeename(0)) = CStr(amt)
                End If
                rowtotal = rowtotal + amt
                If amt <> 0 Then
                    flag = True
                End If
            Next
            dr1("TOTAL") = CStr(rowtotal)
            If flag = True Then
                myDataSet.Tables("Final").Rows.Add(dr1)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds the report chosen in cmbreptype and shows it; duessummary binds SummaryFinal to the
    ''' grid itself.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cmbreptype.Text = "SectionWise Dues" Then
            sectionwise()
            ' Final is bound only when sectionwise has built it.
            If myDataSet IsNot Nothing Then DataGridView1.DataSource = myDataSet.Tables("Final")
        ElseIf cmbreptype.Text = "Total Dues Summary" Then
            duessummary()
        ElseIf cmbreptype.Text = "Collected Fee SectionWise" Then

        ElseIf cmbreptype.Text = "Total Fee Collected" Then
        End If
    End Sub

    ''' <summary>
    ''' Prints Final as left by the last sectionwise run, with widths 8 for AdmNo, 25 for
    ''' StudentName and 10 for every later column; DataTablePrint.Col_Total is called for each
    ''' column from index 2, the amount and TOTAL columns.
    ''' </summary>
    Private Sub sectionwiseprint()
        ' One width per column, so the array length follows the number of fee columns built.
        Dim ColumnWidth As Int32() = New Int32(myDataSet.Tables("Final").Columns.Count - 1) {}
        ColumnWidth(0) = 8
        ColumnWidth(1) = 25
        For j As Int32 = 2 To myDataSet.Tables("Final").Columns.Count - 1
            ColumnWidth(j) = 10
            DataTablePrint.Col_Total(j)
        Next
        ' The header holds today's date, and the page text is fixed.
        Dim ReportHeader() As String = {"Date : " & Now.Date, "Page No:1"}
        DataTablePrint.FilePrint(myDataSet.Tables("Final"), "Truck Sheet", ColumnWidth, DataTablePrint.Align.Right, Nothing, ReportHeader, 60, 2, 2, 1, 1, "-"c, False, "")
    End Sub
    ''' <summary>
    ''' Fills the section, class, group, medium and academic-year combos from their lookup tables,
    ''' then preselects the academic year held in acadamicyear.
    ''' </summary>
    Private Sub frmFeeReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select SEC from SEC", cmbsec, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", cmbclass, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select grp from grp", cmbgrp, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select medium from medium", cmbmedium, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select ACADEMIC from ACADEMIC", cmbacademicyear, 0, ControlNameAddEnum.ComboBox, 1)
        cmbacademicyear.Text = acadamicyear
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the chosen report before printing so the printer reads tables from this build; for
    ''' SectionWise Dues nothing is printed when sectionwise rejected the inputs.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If cmbreptype.Text = "SectionWise Dues" Then
            sectionwise()
            If myDataSet IsNot Nothing Then sectionwiseprint()
        ElseIf cmbreptype.Text = "Total Dues Summary" Then
            ' As above, the summary is rebuilt before printing.
            duessummary()
            duessummaryprint()
        ElseIf cmbreptype.Text = "Collected Fee SectionWise" Then

        ElseIf cmbreptype.Text = "Total Fee Collected" Then
        End If
    End Sub

    ''' <summary>
    ''' Uses the same layout as sectionwiseprint but on SummaryFinal, where the first two columns
    ''' are GROUP and CLASS and the rest hold one amount per fee.
    ''' </summary>
    Private Sub duessummaryprint()
        Dim ColumnWidth As Int32() = New Int32(myDataSet.Tables("SummaryFinal").Columns.Count - 1) {}
        ColumnWidth(0) = 8
        ColumnWidth(1) = 25
        For j As Int32 = 2 To myDataSet.Tables("SummaryFinal").Columns.Count - 1
            ColumnWidth(j) = 10
            DataTablePrint.Col_Total(j)
        Next
        Dim ReportHeader() As String = {"Date : " & Now.Date, "Page No:1"}
        DataTablePrint.FilePrint(myDataSet.Tables("SummaryFinal"), "Truck Sheet", ColumnWidth, DataTablePrint.Align.Right, Nothing, ReportHeader, 60, 2, 2, 1, 1, "-"c, False, "")
    End Sub
    ''' <summary>
    ''' Builds SummaryFinal with one row per pair of a group from grp and a class from cls, for the
    ''' selected medium and academic year across all sections. Each row holds, per fee, the sum of
    ''' what that pair's students still owe. For each pair it reruns the dues computation of
    ''' sectionwise into Final, adds Final's columns into one summary row, and at the end binds
    ''' SummaryFinal to the grid.
    ''' </summary>
    Private Sub duessummary()
        Dim myDataAdapter As New OleDbDataAdapter
        myDataSet = New DataSet
        ' Unlike in the section reports, ADMISSION and TRANSPORT are not filtered out here, so
        ' they get columns at their id position and reach the special branches in the loop below
        ' through this list.
        myDataAdapter = New OleDbDataAdapter("Select feename from Adm_feemaster order by id", myCon)
        myDataAdapter.Fill(myDataSet, "feenames")
        myDataSet.Tables.Add("SummaryFinal")
        myDataSet.Tables("SummaryFinal").Columns.Add("GROUP")
        myDataSet.Tables("SummaryFinal").Columns.Add("CLASS")

        ' Final is a scratch table here, refilled for each group and class and then summed into
        ' SummaryFinal; it has no TOTAL column.
        myDataSet.Tables.Add("Final")
        myDataSet.Tables("Final").Columns.Add("AdmNo")
        myDataSet.Tables("Final").Columns.Add("StudentName")
        For Each drfeename As DataRow In myDataSet.Tables("feenames").Rows
            If drfeename(0).ToString.Length > 10 Then
                myDataSet.Tables("Final").Columns.Add(CStr(drfeename(0)).Substring(0, 9), GetType(System.Double))
                myDataSet.Tables("SummaryFinal").Columns.Add(CStr(drfeename(0)).Substring(0, 9), GetType(System.Double))
            Else
                myDataSet.Tables("Final").Columns.Add(CStr(drfeename(0)), GetType(System.Double))
                myDataSet.Tables("SummaryFinal").Columns.Add(CStr(drfeename(0)), GetType(System.Double))
            End If
        Next
        ' Vouchers of the academic year are loaded once and shared by every group and class pass.
        myDataAdapter = New OleDbDataAdapter("Select paycode,Admin_no from vocher_trans where acadamicyear=?", myCon)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbacademicyear.Text)
        myDataAdapter.Fill(myDataSet, "vouchers")
        myDataAdapter = New OleDbDataAdapter("Select grp from grp", myCon)
        myDataAdapter.Fill(myDataSet, "groups")
        myDataAdapter = New OleDbDataAdapter("Select cls from cls", myCon)
        myDataAdapter.Fill(myDataSet, "cls")
        ' For example, 3 groups and 4 classes give 12 passes and 12 summary rows; a pair with no
        ' students still gets a row of zeros.
        For Each drgrp As DataRow In myDataSet.Tables("groups").Rows
            For Each drcls As DataRow In myDataSet.Tables("cls").Rows
                ' Fill adds to an existing table rather than replacing its rows, so the previous
                ' pair's students, fee rows and results are cleared first; Contains guards the
                ' first pass, before Fill has created those tables.
                myDataSet.Tables("Final").Rows.Clear()
                If myDataSet.Tables.Contains("Studentlist") Then myDataSet.Tables("Studentlist").Rows.Clear()
                If myDataSet.Tables.Contains("feecode") Then myDataSet.Tables("feecode").Rows.Clear()
                ' There is no section filter here, so each pair covers all sections of the class.
                myDataAdapter = New OleDbDataAdapter("Select admin_no,studentname,admin_no1 from Adm_CurrentStudent where grp=? and yea = ? and medium = ?", myCon)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", drgrp("grp"))
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", drcls("cls"))
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbmedium.Text)
                myDataAdapter.Fill(myDataSet, "Studentlist")
                myDataAdapter = New OleDbDataAdapter("Select ID,feename,amt from Adm_classfeemaster" & _
                                                 " where grp=? and classfor = ? and medium = ? and duedt<=datevalue(?) and academicyear=?", myCon)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", drgrp("grp"))
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", drcls("cls"))
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbmedium.Text)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", CStr(dttill.Value.Date))
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", cmbacademicyear.Text)
                myDataAdapter.Fill(myDataSet, "feecode")

                Dim flag As Boolean = False
                Dim dr1 As DataRow
                For Each dr As DataRow In myDataSet.Tables("Studentlist").Rows
                    dr1 = myDataSet.Tables("Final").NewRow

                    flag = False
                    dr1("AdmNo") = CStr(dr(2))
                    dr1("StudentName") = CStr(dr(1))
                    Dim type As String = ""
                    ' The New/Old test uses the class of the current pass for both yea and
                    ' Admission_For.
                    myCmd = New OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no=? and yea=? and Admission_For=?", myCon)
                    myCmd.Parameters.AddWithValue("?", dr(0))
                    myCmd.Parameters.AddWithValue("?", drcls("cls"))
                    myCmd.Parameters.AddWithValue("?", drcls("cls"))
                    Dim OB As Object = myCmd.ExecuteScalar
                    If OB > 0 Then
                        type = "New"
                    Else
                        type = "Old"
                    End If
                    For Each drfeename As DataRow In myDataSet.Tables("feenames").Rows
                        Dim amt As Double = 0
                        If drfeename(0) = "ADMISSION" Then
                            If type = "New" Then
                            Else
                                GoTo a
                            End If

                        ElseIf drfeename(0) = "TRANSPORT" Then
                            myCmd = New OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no=? and academicyear=? and transport='Yes'", myCon)
                            myCmd.Parameters.AddWithValue("?", dr(0))
                            myCmd.Parameters.AddWithValue("?", cmbacademicyear.Text)
                            Dim OB1 As Object = myCmd.ExecuteScalar
                            If OB1 > 0 Then
                            Else
                                GoTo a
                            End If
                        Else
                            Dim classfee As String = ""
                            myCmd = New OleDbCommand("select feefor from adm_feemaster where feename=?", myCon)
                            myCmd.Parameters.AddWithValue("?", drfeename(0))
                            MyReader1 = myCmd.ExecuteReader
                            While MyReader1.Read
                                classfee = MyReader1(0)
                                Exit While
                            End While
                            MyReader1.Close()
                            If classfee = "All" Then

                            ElseIf classfee = "Old Admission" Then
                                If type = "New" Then
                                    GoTo a
                                Else

                                End If
                            ElseIf classfee = "New Admission" Then
                                If type = "Old" Then
                                    GoTo a
                                End If

                            End If

                        End If
                        Dim dr3() As DataRow = myDataSet.Tables("feecode").Select("feename='" & drfeename(0) & "'")
                        For i As Int16 = 0 To dr3.Length - 1
                            Dim dr4() As DataRow = myDataSet.Tables("vouchers").Select("paycode='" & dr3(i)(0) & "' and Admin_no='" & dr(0) & "'")
                            ' The voucher test works as in sectionwise: only fee rows with no
                            ' voucher for the student add to amt.
                            If (dr4.Length = 0) Then
                                amt = amt + Val(dr3(i)(2))
                            End If
                        Next
a:
                        If drfeename(0).ToString.Length > 10 Then
                            dr1(drfeename(0).ToString.Substring(0, 9)) = CStr(amt)
                        Else
                            dr1(drfeename(0)) = CStr(amt)
                        End If

                        ' There is no row total here; flag alone decides whether the student
                        ' enters Final.
                        If amt <> 0 Then
                            flag = True
                        End If
                    Next

                    If flag = True Then
                        myDataSet.Tables("Final").Rows.Add(dr1)
                    End If
                Next
                ' dr1 is reused for the summary row once the student loop is done.
                dr1 = myDataSet.Tables("SummaryFinal").NewRow
                dr1("GROUP") = drgrp("grp")
                dr1("CLASS") = drcls("cls")
                For Each drfeename As DataRow In myDataSet.Tables("feenames").Rows
                    Dim amt As Double = 0
                    If drfeename(0).ToString.Length > 10 Then
                        For Each dr As DataRow In myDataSet.Tables("Final").Rows
                            amt = amt + Convert.ToDouble(dr(CStr(drfeename(0)).Substring(0, 9)))
                        Next
                        dr1(CStr(drfeename(0)).Substring(0, 9)) = amt
                    Else
                        For Each dr As DataRow In myDataSet.Tables("Final").Rows
                            amt = amt + Convert.ToDouble(dr(CStr(drfeename(0))))
                        Next
                        dr1(CStr(drfeename(0))) = amt
                    End If
                Next
                myDataSet.Tables("SummaryFinal").Rows.Add(dr1)
            Next
        Next
        ' Binding happens here, which is why Button1_Click does not bind for this choice.
        DataGridView1.DataSource = myDataSet.Tables("SummaryFinal")
    End Sub
End Class
