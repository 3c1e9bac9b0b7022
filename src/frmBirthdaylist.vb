''' <summary>
''' Lists students whose date of birth falls on the day and month picked in dtdueupto, whatever the
''' birth year, and prints that list. ButShow_Click runs the query and fills ListView3.
''' ButPrint_Click first reruns that query if ListView3 is empty. It then writes a fixed-width text
''' report of ListView3's rows to Report.txt and sends it to the print routine chosen by laserPrint.
''' </summary>
Public Class frmBirthdaylist

    Private Sub Butexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butexit.Click
        Me.Close()
    End Sub

    Private Sub ButShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButShow.Click

        Dim m, d As String
        ' m holds the day and d the month. Each is zero-padded so the pair matches
        ' Format(dob,'dd/MM'); for example, 5 March gives "05/03".
        m = dtdueupto.Value.Day
        d = dtdueupto.Value.Month

        If m.Length = 1 Then m = "0" & m
        If d.Length = 1 Then d = "0" & d
        Items_Add_Query("select s.admin_no1,s.first_name & ' ' & s.middle_name & ' ' & s.last_name, s.medium, c.yea, c.sec from adm_currentstudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1 where Format(s.dob,'dd/MM')='" & m & "/" & d & "'", ListView3, 0, ControlNameAddEnum.ListView, 4)

        If ListView3.Items.Count = 0 Then
            MessageLabel.Text = "No Birth Day Celebrating Students Found For The Selected Date"
        Else
            MessageLabel.Text = ""
        End If

    End Sub

    Private Sub ButPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrint.Click
        Dim lvi As ListViewItem
        Dim c, cty As String

        If ListView3.Items.Count = 0 Then ButShow_Click(sender, e)
        c = ""
        cty = ""

        ' The shared reader is closed before the command is reused. If schoolname has several
        ' rows, the last non-null values are kept.
        myReader.Close()
        myCmd = New OleDb.OleDbCommand("select schname,cityortown from schoolname", myCon)
        myReader = myCmd.ExecuteReader
        Do While myReader.Read
            If Not IsDBNull(myReader.Item(0)) Then c = myReader.Item(0)
            If Not IsDBNull(myReader.Item(1)) Then cty = myReader.Item(1)
        Loop

        myReader.Close()

        FileOpen(1, Application.StartupPath & "\Report.txt", OpenMode.Output)

        Dim PageNo As Int16 = 0

        ' Centres the text on about column 43: a 20-character school name gets 1 + 32 leading
        ' spaces.
        Print(1, SPC(1), SPC((42 - ((Len(c) / 2)))), c)
        PrintLine(1)
        Print(1, SPC(1), SPC((42 - ((Len(cty) / 2)))), cty)
        PrintLine(1)
        PrintLine(1)
        Print(1, SPC(1), "BIRTH DAY LIST ON:", SPC(1), CStr(dtdueupto.Value.Date))
        PrintLine(1)
        PrintLine(1)

        Print(1, SPC(1), StrDup(69, "-"))
        PrintLine(1)
        Print(1, SPC(1), "ADMIN.NO  ")
        Print(1, SPC(1), " STUDENT NAME             ")
        Print(1, SPC(1), "MEDIUM ")
        Print(1, SPC(1), "YEAR   ")
        Print(1, SPC(1), "SECTION")
        PrintLine(1)
        Print(1, SPC(1), StrDup(69, "-"))
        PrintLine(1)
        For Each lvi In ListView3.Items
            ' Each cell is padded to its header's width (10, 26, 7, 7 and 7) so the columns line
            ' up under the header.
            Print(1, SPC(1), lvi.Text, SPC(10 - Len(lvi.Text)))
            Print(1, SPC(1), lvi.SubItems(1).Text, SPC(26 - Len(lvi.SubItems(1).Text)))
            Print(1, SPC(1), lvi.SubItems(2).Text, SPC(7 - Len(lvi.SubItems(2).Text)))
            Print(1, SPC(1), lvi.SubItems(3).Text, SPC(7 - Len(lvi.SubItems(3).Text)))
            Print(1, SPC(1), lvi.SubItems(4).Text, SPC(7 - Len(lvi.SubItems(4).Text)))

            PrintLine(1)
        Next
        PrintLine(1)
        Print(1, SPC(1), StrDup(69, "-"))
        PrintLine(1)

        ' The file is closed before printing so that all output is written to Report.txt.
        FileClose(1)
        If laserPrint = True Then
            PrintComLaser("Report.txt")
        Else
            Call PrintCom("report.txt")
        End If

    End Sub
End Class
