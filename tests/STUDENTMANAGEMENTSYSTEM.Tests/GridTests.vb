Imports System.Reflection
''' <summary>Grid check boxes whose cells hold "Y" and "N" (TrueValue and FalseValue), clicked as the user does.</summary>
Public Class GridTests

    <Fact>
    Public Sub ClickingAPresentBoxInAttendanceEntrySavesAbsentAsN()
        Dim menu As MainMenuForm = StartAsAdmin()
        Sql("insert into MEDIUM values(?)", "English").ExecuteNonQuery()
        Sql("insert into cls values(?)", "VI").ExecuteNonQuery()
        Sql("insert into sec values(?)", "A").ExecuteNonQuery()
        Dim st As New StudentAdminClass_Properties
        st.admin_no1 = "101" : st.first_name = "Anu" : st.academicyear = acadamicyear
        st.Admission_For = "VI" : st.joinedclass = "VI" : st.yea = "VI" : st.sec = "A" : st.grp = "Gen"
        st.medium = "English" : st.status = "A" : st.rollNo = 1 : st.admindate = Date.Today : st.dob = New Date(2015, 6, 1)
        st.Photo = New Byte() {} : st.Email = "" : st.Mobile = ""
        StudentAdminClass.Insert(st)

        Dim f As frmAttendance = OpenFromMenu(Of frmAttendance)(menu, "Attendance", "Attendance Entry")
        f.MediumComboBox.Text = "English" : f.ClassComboBox.Text = "VI" : f.SectionComboBox.Text = "A"
        ' On a Sunday the picker is moved back one day, so the attendance date the test uses is
        ' never a Sunday.
        If Date.Today.DayOfWeek = DayOfWeek.Sunday Then f.tDateTimePicker.Value = Date.Today.AddDays(-1)
        ' Setting Text on the combo boxes does not raise the committed-selection event that a real
        ' pick raises, so it is raised here, and that is what loads the section's students into
        ' the grid.
        Raise(f.SectionComboBox, "OnSelectionChangeCommitted", EventArgs.Empty)
        Dim grid = f.StudentsDataGridView
        ' A newly loaded student row starts with the morning box ticked, held in the cell as "Y".
        Assert.Equal("Y", grid.Rows(0).Cells("AM").Value)

        ' The user's click on the ticked AM box: the press makes it the current cell, the click
        ' toggles it; a click on Remarks then ends the edit.
        Dim box = grid.GetCellDisplayRectangle(grid.Columns("AM").Index, 0, False)
        ' The mouse point is the centre of the AM cell's displayed rectangle, so the grid's hit
        ' test lands on that cell's box.
        Dim at As New MouseEventArgs(MouseButtons.Left, 1, box.X + box.Width \ 2, box.Y + box.Height \ 2, 0)
        Raise(grid, "OnMouseDown", at)
        Raise(grid, "OnMouseClick", at)
        Raise(grid, "OnMouseUp", at)
        ' Moving the current cell ends the check-box edit, and only then does the cell hold its
        ' FalseValue "N".
        grid.CurrentCell = grid.Rows(0).Cells("Remarks")
        Assert.Equal("N", grid.Rows(0).Cells("AM").Value)

        Answering(Sub() f.ButSave.PerformClick())
        Assert.Equal("N", Sql("select AM from Student_Attendance").ExecuteScalar())
        ' Only the AM box was clicked, so PM keeps the "Y" it was loaded with.
        Assert.Equal("Y", Sql("select PM from Student_Attendance").ExecuteScalar())
    End Sub

    <Fact>
    Public Sub TheDeleteKeyOnAdminsRowInUsersIsRefused()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim f As frmUsers = OpenFromMenu(Of frmUsers)(menu, "Setup", "Users")
        Dim grid = f.DataGridView1
        Assert.Equal("admin", grid.Rows(0).Cells(0).Value)
        ' The admin row is selected first because the Delete key acts on the grid's selected rows.
        grid.Rows(0).Selected = True
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Assert.Equal("Invalid delete", f.MessageLabel.Text)
        f.ButSave.PerformClick()
        ' Counting the admin's login rows after Save shows that the refused delete left the table
        ' unchanged.
        Assert.Equal(1L, Convert.ToInt64(Sql("select count(*) from login where userid='admin'").ExecuteScalar()))
    End Sub
End Class
