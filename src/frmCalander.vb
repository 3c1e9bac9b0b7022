''' <summary>
''' Keeps a holiday list in table hlist, grouped by academic year. On load, the year combo box is
''' filled from table ACADEMIC and then set to acadamicyear. Button1 shows the dates and occasions
''' for the chosen year, Butsave adds a row from the date picker, occasion text and year, and the
''' Delete menu item removes the selected row. After a successful change, each of these reruns the
''' same year query into ListView1 and copies its item count into txtnoh. All commands share the
''' myCmd and myCon objects.
''' </summary>
Public Class frmCalander
    Private Sub txtadmin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtoccasion.TextChanged

    End Sub

    Private Sub Butsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsave.Click
        ' The blank entry at the top of the year list reads as "" and fails this check.
        If cmbacademicyr.Text = "" Or txtoccasion.Text = "" Then
            MessageLabel.Text = "All Fields Should be Filled"
        Else
            Dim o
            myCmd = New OleDb.OleDbCommand("insert into hlist(hdate,occasion,acayear) values(?,?,?)", myCon)
            ' Taking .Date sets the time to midnight, so the stored value holds only the picked
            ' day.
            myCmd.Parameters.Add("@hdate", OleDb.OleDbType.Date).Value = dtholiday.Value.Date
            myCmd.Parameters.AddWithValue("@occasion", txtoccasion.Text)
            myCmd.Parameters.AddWithValue("@acayear", cmbacademicyr.Text)
            o = myCmd.ExecuteNonQuery
            ' The list is reloaded and the occasion box cleared only when exactly one row was
            ' inserted, but the total below is written either way.
            If o = 1 Then
                txtoccasion.Text = ""
                Items_Add_Query("select hdate,occasion from hlist where acayear='" & cmbacademicyr.Text & "'", ListView1, 0, ControlNameAddEnum.ListView, 1)
            End If
            txtnoh.Text = ListView1.Items.Count
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cmbacademicyr.Text = "" Then
            MessageLabel.Text = "Please Fill Academic Year"
        Else
            Items_Add_Query("select hdate,occasion from hlist where acayear='" & cmbacademicyr.Text & "'", ListView1, 0, ControlNameAddEnum.ListView, 1)

            txtnoh.Text = ListView1.Items.Count
        End If
    End Sub

    Private Sub ButExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButExit.Click
        Me.Close()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        myReader.Close()
        Dim o
        ' Nothing happens unless a row is selected in the list.
        If ListView1.SelectedItems.Count > 0 AndAlso Not IsDBNull(ListView1.SelectedItems(0).Text) Then
            If MsgBox("You Are Going To Delete Record.Do You Want To Continue..?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Rows are matched by date, occasion and academic year, and the list and total are
                ' refreshed whenever any row is removed.
                myCmd = New OleDb.OleDbCommand("delete from hlist where hdate=datevalue(?) and occasion=? and acayear=?", myCon)
                ' The date is sent as the list's display text and turned back into a date by
                ' datevalue in the query, so the match depends on that text parsing to the stored
                ' day.
                myCmd.Parameters.AddWithValue("@hdate", ListView1.SelectedItems(0).Text)
                myCmd.Parameters.AddWithValue("@occasion", ListView1.SelectedItems(0).SubItems(1).Text)
                myCmd.Parameters.AddWithValue("@acayear", cmbacademicyr.Text)
                o = myCmd.ExecuteNonQuery
                If o > 0 Then
                    Items_Add_Query("select hdate,occasion from hlist where acayear='" & cmbacademicyr.Text & "'", ListView1, 0, ControlNameAddEnum.ListView, 1)
                    txtnoh.Text = ListView1.Items.Count
                End If
            End If
        End If
    End Sub

    Private Sub frmCalander_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select ACADEMIC from ACADEMIC", cmbacademicyr, 0, ControlNameAddEnum.ComboBox, 1)
        ' This runs after the combo box is filled, so the default year becomes the shown
        ' selection.
        cmbacademicyr.Text = acadamicyear
    End Sub
End Class
