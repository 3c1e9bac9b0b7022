' Builds fee due slips for every active student in a chosen group, class and section, writes them
' to Report.txt and sends that file to a printer. Changing the group, class or section combo
' refills ListView1 once all five selectors have text. Button1 then prints, for each listed
' student, a school header, the class fee instalments due up to the chosen date, and a total of
' the instalments that have no positive credit recorded. The shared myCmd and myReader are closed
' and replaced before each query because every query runs on the one myCon connection.
Imports System
Imports System.Data
Imports System.Math

Public Class frmFeeDueSlip

    Private Sub cmbsec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsec.SelectedIndexChanged
        ' The list refreshes only when all five combos have text, even though the query below does
        ' not filter on medium or academic year.
        If cmbmedium.Text = "" Or cmbgrp.Text = "" Or cmbclass.Text = "" Or cmbsec.Text = "" Or cmbacademicyr.Text = "" Then Exit Sub
        RIGHTLISTUPDATE()
    End Sub

    Private Sub cmbclass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbclass.SelectedIndexChanged
        If cmbmedium.Text = "" Or cmbgrp.Text = "" Or cmbclass.Text = "" Or cmbsec.Text = "" Or cmbacademicyr.Text = "" Then Exit Sub
        RIGHTLISTUPDATE()
    End Sub

    Private Sub cmbgrp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbgrp.SelectedIndexChanged
        If cmbmedium.Text = "" Or cmbgrp.Text = "" Or cmbclass.Text = "" Or cmbsec.Text = "" Or cmbacademicyr.Text = "" Then Exit Sub
        RIGHTLISTUPDATE()
    End Sub
    Private Sub RIGHTLISTUPDATE()
        ' Lists active students (status 'A') of the selected group, class and section in name
        ' order; the combo texts are joined straight into the SQL text.
        Items_Add_Query("select admin_no1,studentname,admin_no from Adm_CurrentStudent where grp='" & cmbgrp.Text & "' and yea='" & cmbclass.Text & "' and sec='" & cmbsec.Text & "' and status='A' order by studentname", Me.ListView1, 0, ControlNameAddEnum.ListView, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing every open file frees file number 1 before Report.txt is opened in Output mode,
        ' which overwrites any earlier report.
        FileClose()
        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)
        Dim ColName(), ColType() As String
        Dim drrow As DataRow
        Dim Total As Double = 0
        Dim Dt As New DataTable("feelist")
        ColName = New String() {"paycode", "Feename", "duedate", "amount", "instno"}
        ColType = New String() {"String", "String", "Date", "Double", "Int32"}
        DataTableColumnsAdd(Dt, ColName, ColType)
        Dim COLLEGENAME, CITY As String
        COLLEGENAME = ""
        CITY = ""
        ' The shared reader must be closed before a new command can run on myCon.
        myReader.Close()
        myCmd = New OleDb.OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        ' If schoolname holds several rows, the last non-null name and city win.
        While myReader.Read
            If Not IsDBNull(myReader(0)) Then COLLEGENAME = myReader(0)
            If Not IsDBNull(myReader(1)) Then CITY = myReader(1)
        End While
        For Each lvitem As ListViewItem In Me.ListView1.Items
            myReader.Close()
            Dim Topm As Int16 = 0
            ' Centres text around column 42: a 20-character name gives SPC(42 - 10), so 32 spaces
            ' after the first one.
            Print(1, SPC(1), SPC(42 - Len(COLLEGENAME) / 2), COLLEGENAME) : PrintLine(1)

            Print(1, SPC(1), SPC(42 - Len(CITY) / 2), CITY) : PrintLine(1)
            PrintLine(1)
            Print(1, SPC(5), "FEE DUE STATEMENT") : PrintLine(1)

            Print(1, SPC(1), "ADMIN.NO :", lvitem.Text, SPC(1), "GROUP-CLASS:", SPC(1), cmbgrp.Text, SPC(1), "/", SPC(1), cmbclass.Text) : PrintLine(1)
            Print(1, SPC(1), "NAME     :", SPC(1), lvitem.SubItems(1).Text) : PrintLine(1)

            Print(1, SPC(1), "DUE Till :", SPC(1), CStr(dtdueupto.Value.Date)) : PrintLine(1)
            Print(1, SPC(1), StrDup(35, "-")) : PrintLine(1)
            Print(1, SPC(1), "DUE PARTICULERS     ") : Print(1, SPC(1), "INST") : Print(1, SPC(1), "  AMOUNT  ") : PrintLine(1)
            Print(1, SPC(1), StrDup(35, "-")) : PrintLine(1)
            ' Dt is reused for each student, so it is cleared first; otherwise the previous
            ' student's fee rows would be printed again.
            Dt.Clear()
            myReader.Close()
            myCmd = New OleDb.OleDbCommand("select ID,feename,duedt,amt,instno from Adm_classfeemaster where medium=? and grp=? and classfor=? and academicyear=? and duedt<=? order by id", myCon)
            myCmd.Parameters.AddWithValue("?", cmbmedium.Text)
            myCmd.Parameters.AddWithValue("?", cmbgrp.Text)
            myCmd.Parameters.AddWithValue("?", cmbclass.Text)
            myCmd.Parameters.AddWithValue("?", cmbacademicyr.Text)
            ' OleDb parameters are matched by position, so this order must follow the ? marks;
            ' only the date part is passed, so fees due on that day are included.
            myCmd.Parameters.Add("?", OleDb.OleDbType.Date).Value = dtdueupto.Value.Date.Date
            myReader = myCmd.ExecuteReader
            While myReader.Read
                drrow = Dt.NewRow
                drrow("paycode") = myReader(0)
                drrow("feename") = myReader(1)
                drrow("duedate") = myReader(2)
                drrow("amount") = myReader(3)
                drrow("instno") = myReader(4)
                Dt.Rows.Add(drrow)
            End While
            For Each drrow In Dt.Rows
                myReader.Close()
                ' An Admission fee is printed only when the student's Admission_For equals the
                ' selected class; otherwise GoTo Lab1 skips the row without writing a line break.
                If drrow("feename") = "Admission" Then
                    myCmd = New OleDb.OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no1=? and yea=? and Admission_For=?", myCon)
                    myCmd.Parameters.AddWithValue("?", lvitem.Text)
                    myCmd.Parameters.AddWithValue("?", cmbclass.Text)
                    myCmd.Parameters.AddWithValue("?", cmbclass.Text)
                    Dim EXS As Object = myCmd.ExecuteScalar
                    If EXS > 0 Then
                    Else : GoTo Lab1
                    End If
                End If
                ' A Transport fee is printed only when the student is marked transport='Yes' for
                ' the selected academic year.
                If drrow("feename") = "Transport" Then
                    myCmd = New OleDb.OleDbCommand("select count(*) from Adm_CurrentStudent where admin_no1=? and academicyear=? and transport='Yes'", myCon)
                    myCmd.Parameters.AddWithValue("?", lvitem.Text)
                    myCmd.Parameters.AddWithValue("?", cmbacademicyr.Text)
                    Dim EXS As Object = myCmd.ExecuteScalar
                    If EXS > 0 Then
                    Else : GoTo Lab1
                    End If
                End If
                Dim COLSPA As Double = 0
                myReader.Close()
                myCmd = New OleDb.OleDbCommand("select Credit,Voch_dt,Voch_No from vocher_trans where Admin_no=? and acadamicyear=? and paycode=? and Sub_Voch_No=1", myCon)
                myCmd.Parameters.AddWithValue("?", lvitem.Text)
                myCmd.Parameters.AddWithValue("?", cmbacademicyr.Text)
                myCmd.Parameters.AddWithValue("?", drrow("paycode"))
                myReader = myCmd.ExecuteReader
                ' COLSPA keeps the Credit of the last matching voucher row and stays 0 when there
                ' is none.
                While myReader.Read
                    COLSPA = myReader(0)
                End While
                ' A fee counts as due only when COLSPA is zero or less. A paid fee writes nothing
                ' here, but the PrintLine below still adds an empty line for it.
                If COLSPA > 0 Then
                Else
                    ' Columns are padded to fixed widths: 20 for the name, 4 for the instalment
                    ' and 10 for the amount, which is right-aligned. For example, 1500 formats as
                    ' "1,500.00", 8 characters, so it gets 2 leading spaces.
                    Print(1, SPC(1), CStr(drrow("feename")), SPC(20 - Len(CStr(drrow("feename")))))
                    Print(1, SPC(1), CStr(drrow("instno")), SPC(4 - Len(CStr(drrow("instno")))))
                    Print(1, SPC(10 - Len(FormatNumber(drrow("amount"), 2))), FormatNumber(drrow("amount"), 2))
                    Total = Total + Val(drrow("amount"))
                End If
                PrintLine(1)
Lab1:
            Next
            Print(1, SPC(1), StrDup(35, "-")) : PrintLine(1)
            Print(1, SPC(1), "", SPC(20 - Len("")))
            Print(1, SPC(1), "", SPC(4 - Len("")))
            ' The total is right-aligned under the amount column, then reset so the next student's
            ' slip starts from 0.
            Print(1, SPC(10 - Len(FormatNumber(Total, 2))), FormatNumber(Total, 2)) : Total = 0
            PrintLine(1)
            Print(1, SPC(1), StrDup(35, "-"))
            ' The free text from txtmatter is printed at the foot of each slip.
            Print(1, SPC(1), txtmatter.Text) : PrintLine(1)
            PrintLine(1) : PrintLine(1)
        Next
        FileClose(1)
        ' LaserPrint picks which print routine receives the finished file.
        If LaserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            PrintCom("Report.txt")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub frmFeeDueSlip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select SEC from SEC", Me.cmbsec, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select cls from cls", Me.cmbclass, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select grp from grp", Me.cmbgrp, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select medium from medium", Me.cmbmedium, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select ACADEMIC from ACADEMIC", Me.cmbacademicyr, 0, ControlNameAddEnum.ComboBox, 1)
        ' After the combos are filled, the academic year defaults to the value held in
        ' acadamicyear.
        cmbacademicyr.Text = acadamicyear
    End Sub
End Class
