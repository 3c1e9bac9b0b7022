' Lists students with status 'C' for a chosen academic year and medium, and lets the user open a
' student's details or set the student back to status 'A'. Both search handlers send the same join
' query to Items_Add_Query to fill ListView2. The first column is admin_no1, which the menu
' handlers read from the selected row. The shared globals acadamicyear, glbadmin, myCon, myCmd and
' myReader link this form to the rest of the program.
Imports System.Data.OleDb
Public Class frmCC

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmCC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select MEDIUM from MEDIUM", cmbmedium2, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select academic from academic", cmbacademicyr, 0, ControlNameAddEnum.ComboBox, 1)
        ' Defaults the combos after they are filled, using the shared acadamicyear value and
        ' ENGLISH as the medium.
        cmbacademicyr.Text = acadamicyear
        cmbmedium2.Text = "ENGLISH"
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If (cmbacademicyr.Text = "") Or (cmbmedium2.Text = "") Then
            MessageLabel.Text = "Please Select All fields"
            Exit Sub
        End If
        ' Single quotes are doubled so a value such as O'Neil becomes O''Neil inside the SQL
        ' literal.
        Items_Add_Query("select s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name, c.yea, c.sec from Adm_currentstudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1 where c.academicyear='" & cmbacademicyr.Text.Replace("'", "''") & "' and s.medium='" & cmbmedium2.Text.Replace("'", "''") & "' and s.status='C'", ListView2, 0, ControlNameAddEnum.ListView, 3)

    End Sub

    Private Sub ViewDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDetailsToolStripMenuItem.Click
        If ListView2.SelectedItems.Count > 0 AndAlso IsDBNull(ListView2.SelectedItems(0).Text) = False Then
            ' The selected admission number is put into the shared glbadmin before
            ' frmAdminRegister is shown.
            glbadmin = ListView2.SelectedItems(0).Text
            Dim fc As New frmAdminRegister
            fc.Show()
        End If
    End Sub

    Private Sub CourseNotCompletedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseNotCompletedToolStripMenuItem.Click
        ' Closes the shared reader first because an OleDb connection cannot run a command while a
        ' data reader is open on it.
        myReader.Close()
        If ListView2.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("You Are Going To Activate This Student Again...Do You Want To Continue...?", vbYesNo) = vbYes Then
            myCmd = New OleDbCommand("update adm_currentstudent set status='A' where admin_no1=?", myCon)
            myCmd.Parameters.AddWithValue("@admin_no1", ListView2.SelectedItems(0).Text)
            Dim i = myCmd.ExecuteNonQuery
            ' Reloads only when exactly one row changed; the reactivated student no longer has
            ' status 'C', so it leaves the list.
            If i = 1 Then
                Items_Add_Query("select s.admin_no1, s.first_name & ' ' & s.middle_name & ' ' & s.last_name, c.yea, c.sec from Adm_currentstudent s INNER JOIN Adm_StudentClasses c ON s.admin_no1=c.admin_no1 where c.academicyear='" & cmbacademicyr.Text.Replace("'", "''") & "' and s.medium='" & cmbmedium2.Text.Replace("'", "''") & "' and s.status='C'", ListView2, 0, ControlNameAddEnum.ListView, 3)
            End If
        End If
    End Sub
End Class
