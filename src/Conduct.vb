' Looks up a student by admission number and prints a conduct certificate of merit as a Word file.
' Leaving the admission box runs a query on the shared connection and reader. It fills the student
' boxes and works out the number of years studied. The print button reads those boxes, so the
' lookup must run first. It closes any Word window holding the output file, builds the document
' with the Gios Word library, saves it beside the executable and opens it.
Imports System.io
Imports Gios
Imports Gios.Word
Imports Gios.Word.WordArea
Imports System.Diagnostics
Imports System.Drawing.Font


Public Class Conduct


    Private Sub txtadmin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtadmin.Leave

        ' An empty box skips the lookup, so clearing the field leaves the form as it is.
        If txtadmin.Text = "" Then
            Exit Sub
        End If
        Dim noyear, joined As String
        Dim flag As Boolean

        flag = False
        ' Closes the shared reader from an earlier query so the connection is free to run this
        ' one.
        myReader.Close()
        myCmd = New OleDb.OleDbCommand("select s.first_name & ' ' & s.middle_name & ' ' & s.last_name,s.grp,s.yea,s.sec,p.fat_Name,s.academicyear from adm_currentstudent s INNER JOIN ParentInfo p ON s.admin_no=p.admin_no where s.admin_no1=?", myCon)
        ' OleDb binds the value to the single ? placeholder by position, so the parameter name is
        ' only a label.
        myCmd.Parameters.AddWithValue("@admin_no1", txtadmin.Text)
        myReader = myCmd.ExecuteReader

        ' The boxes are cleared first so a failed lookup does not leave the previous student's
        ' details behind.
        txtadminname.Text = ""
        cmbgrp.Text = ""
        cmbclass.Text = ""
        cmbsec.Text = ""
        txtparent.Text = ""
        txtacyear.Text = ""
        ' If several rows match, each one overwrites the boxes and the last one wins; flag records
        ' that at least one row was read.
        While myReader.Read


            txtadminname.Text = myReader.Item(0)
            cmbgrp.Text = myReader.Item(1)
            cmbclass.Text = myReader.Item(2)
            cmbsec.Text = myReader.Item(3)

            ' Null parent or joining year leaves the box empty.
            If Not IsDBNull(myReader.Item(4)) Then
                txtparent.Text = myReader.Item(4)
            End If
            If Not IsDBNull(myReader.Item(5)) Then
                txtacyear.Text = myReader.Item(5)
            End If
            flag = True

        End While
        txtpres.Text = acadamicyear
        If txtpres.Text <> "" And txtpres.Text.Length > 5 Then

            ' Takes the two characters at positions 6 and 7 of the academic-year text. A shorter
            ' value leaves noyear unset, which Val reads as 0.
            noyear = txtpres.Text.Substring(5, 2)
        End If


        If txtacyear.Text <> "" And txtacyear.Text.Length > 5 Then

            joined = txtacyear.Text.Substring(5, 2)
        End If

        ' Both branches give the difference plus one, counting the current year. For parts "24"
        ' and "21" the difference 3 becomes 4, and 0 becomes 1. This runs even when no student
        ' matched.
        txtnoyear.Text = Val(noyear) - Val(joined)
        If txtnoyear.Text = 0 Then
            txtnoyear.Text = 1
        Else
            txtnoyear.Text = Val(txtnoyear.Text) + 1
        End If
        If flag Then Butprint.Focus()

        ' An unknown number leaves the boxes empty and shows a message instead of moving focus to
        ' the print button.
        If flag = False Then

            MessageLabel.Text = "Invalid Admission Number"
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Ends every running Word process whose window shows the given document title, so the output
    ''' file is not held open when it is saved again.
    ''' </summary>
    Private Sub KillWord(ByVal Title As String)
        Dim app As Process
        Dim collection() As Process
        Dim intI As Integer
        collection = Process.GetProcessesByName("WINWORD")
        For intI = 0 To collection.Length - 1
            app = collection(intI)
            If app.MainWindowTitle = Title & " - " & "Microsoft Word" Then
                app.Kill()
                ' Waits two seconds after each kill to give the process time to exit and release
                ' the file.
                System.Threading.Thread.Sleep(2000)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes No tab stops; a count of zero or less writes none.
    ''' </summary>
    Private Sub WriteWordTabSpace(ByVal rd As Gios.Word.WordDocument, ByVal No As Short)
        Dim I As Short
        For I = 1 To No
            rd.WriteTabSpace()
        Next
    End Sub
    Private Sub WriteWordLine(ByVal rd As Gios.Word.WordDocument, ByVal No As Short)
        Dim I As Short
        For I = 1 To No
            rd.WriteLine()
        Next
    End Sub
    ''' <summary>
    ''' Builds the certificate from whatever the form boxes hold at that moment, so it prints blank
    ''' fields if no lookup succeeded.
    ''' </summary>
    Private Sub Butprint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butprint.Click
        KillWord("Bonafide")
        Dim WordDocInstance As WordDocument
        Dim TitleFont As System.Drawing.Font
        Dim fntTitle As System.Drawing.Font

        Dim fntSubTitle As System.Drawing.Font
        Dim fntStandard As System.Drawing.Font


        WordDocInstance = New WordDocument(WordDocumentFormat.Letter_8_5x11)
        TitleFont = New Font("Times New Roman", 24, FontStyle.Bold)
        fntTitle = New Font("Times New Roman", 14, FontStyle.Bold)
        fntSubTitle = New Font("Times New Roman", 18, FontStyle.Bold)
        fntStandard = New Font("Times New Roman", 14, FontStyle.Regular)


        WordDocInstance.SetTextAlign(WordTextAlign.Center)
        WordDocInstance.WriteLine()
        WordDocInstance.SetTextAlign(WordTextAlign.Center)

        WordDocInstance.SetFont(TitleFont)
        WordDocInstance.WriteLine("GREENFIELD MODEL SCHOOL")

        WordDocInstance.SetFont(fntTitle)
        WordDocInstance.WriteLine("12,Sample Road,Example Town – 000 000")

        
        WriteWordLine(WordDocInstance, 2)
        WordDocInstance.WriteLine()
        WordDocInstance.SetFont(fntSubTitle)
        WordDocInstance.SetTextAlign(WordTextAlign.Center)
        WordDocInstance.WriteLine("CERTIFICATE OF MERIT")


        WriteWordLine(WordDocInstance, 2)
        WordDocInstance.SetTextAlign(WordTextAlign.Left)
        WordDocInstance.SetFont(fntStandard)

        WordDocInstance.SetFont(fntSubTitle)
        WordDocInstance.SetTextAlign(WordTextAlign.Center)
        WordDocInstance.WriteLine("AWARDED TO")


        WriteWordLine(WordDocInstance, 2)

        ' The sentence is built from consecutive Write calls. Each filled-in value switches to the
        ' bold font, and the fixed words switch back to regular.
        WordDocInstance.WriteTabSpace()
        WordDocInstance.SetFont(fntTitle)
        WordDocInstance.Write(txtadminname.Text)

        WordDocInstance.SetFont(fntStandard)
        WordDocInstance.Write(" of Std. ")
        WordDocInstance.SetFont(fntTitle)
        WordDocInstance.Write(cmbclass.Text)
        WordDocInstance.Write(" ")
        WordDocInstance.Write(cmbsec.Text)
        WordDocInstance.SetFont(fntStandard)
        WordDocInstance.Write("    for his/her " & txtconduct.Text)
        WordDocInstance.SetTextAlign(WordTextAlign.Left)

        WordDocInstance.SetFont(fntStandard)

        WordDocInstance.Write(" Conduct during the academic year  ")
        WordDocInstance.SetFont(fntTitle)
        WordDocInstance.Write(txtpres.Text)

        WordDocInstance.WriteLine()
        WordDocInstance.WriteLine()
        WordDocInstance.Write("Congratulations! Keep it up.")
        WordDocInstance.WriteLine()
        WordDocInstance.WriteLine()

       
        WordDocInstance.SetTextAlign(WordTextAlign.Left)
        WordDocInstance.SetFont(fntStandard)
        WordDocInstance.WriteLine("DATE")
        WordDocInstance.SetFont(fntTitle)
        ' Writes only the date part of the issue picker's value.
        WordDocInstance.Write(issuedt.Value.Date)
        WordDocInstance.SetTextAlign(WordTextAlign.Left)
        WordDocInstance.SetFont(fntSubTitle)
        WriteWordTabSpace(WordDocInstance, 2)
        WordDocInstance.Write("Class Teacher")
        WriteWordTabSpace(WordDocInstance, 3)
        WordDocInstance.Write("PRINCIPAL")

        WordDocInstance.SetPageNumbering(1)
        ' Saving fails if the file is still open in another program. The message then asks for it
        ' to be closed, and the document is not opened.
        Try
            WordDocInstance.SaveToFile(Application.StartupPath & "\Bonafide.doc")
            Process.Start(Application.StartupPath & "\Bonafide.doc")
        Catch ex As Exception
            MessageLabel.Text = "Bonafide Certificate Word Document should be closed"
        End Try

    End Sub

    Private Sub Study_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the current academic year as soon as the form opens, before any lookup.
        txtpres.Text = acadamicyear
    End Sub
End Class
