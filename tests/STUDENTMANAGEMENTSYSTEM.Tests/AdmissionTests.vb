''' <summary>The admission register, opened from the main menu as a trial user does.</summary>
Public Class AdmissionTests

    Private Shared Sub Admit(ByVal frm As frmAdminRegister, ByVal no As String, ByVal name As String, ByVal father As String)
        frm.AdminNoTextBox.Text = no
        frm.FirstNameTextBox.Text = name
        frm.GroupComboBox.Text = "No"
        frm.ClassComboBox.Text = "I"
        frm.SectionComboBox.Text = "A"
        frm.FatNameTextBox.Text = father
        frm.SaveButton.PerformClick()
    End Sub

    <Fact>
    Public Sub StudentsAreAdmittedFoundChangedAndDeleted()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim frm As frmAdminRegister = OpenFromMenu(Of frmAdminRegister)(menu, "Admissions", "Admission Register")
        Admit(frm, "101", "Asha", "Ravi")
        Assert.Equal("Data Saved", frm.MessageLabel.Text)
        Admit(frm, "102", "Binu", "Mohan")
        ' A duplicate admission number and an empty name are refused.
        Admit(frm, "101", "Chitra", "")
        Assert.Equal("Admission No already exists.", frm.MessageLabel.Text)
        Admit(frm, "103", "", "")
        Assert.Equal("Student Name is required.", frm.MessageLabel.Text)
        ' The fee reports and Student Performance find a student by his group.
        frm.FirstNameTextBox.Text = "Chitra" : frm.GroupComboBox.Text = ""
        frm.SaveButton.PerformClick()
        Assert.Equal("Group is required.", frm.MessageLabel.Text)
        ' Only 101 and 102 were stored; none of the three refused saves added a record.
        Assert.Equal(2, StudentAdminClass.GetAdminRecordsCount())

        frm.ClearButton.PerformClick()
        frm.AdminNoTextBox.Text = "101"
        frm.FindButton.PerformClick()
        Assert.Equal("Asha", frm.FirstNameTextBox.Text)
        Assert.Equal("I", frm.ClassComboBox.Text)
        Assert.Equal("Ravi", frm.FatNameTextBox.Text)
        frm.CityTextBox.Text = "Town"
        frm.FatNameTextBox.Text = "Ravi Kumar"
        frm.ModifyButton.PerformClick()
        Assert.Equal("Data Modified", frm.MessageLabel.Text)
        Assert.Equal("Town", StudentAdminClass.GetStudentByAdmNo("101").city)
        ' The father's name is kept in ParentInfo, joined through admin_no, while the typed
        ' admission number is stored in admin_no1.
        Assert.Equal("Ravi Kumar", Sql("select fat_Name from ParentInfo p inner join Adm_CurrentStudent a on p.admin_no=a.admin_no where a.admin_no1='101'").ExecuteScalar())

        frm.ClearButton.PerformClick()
        frm.AdminNoTextBox.Text = "102"
        frm.FindButton.PerformClick()
        ' Delete asks for confirmation, and Answering runs the click with that question answered
        ' Yes.
        Answering(Sub() frm.DeleteButton.PerformClick(), DialogResult.Yes)
        Assert.Equal("Data Deleted", frm.MessageLabel.Text)
        Assert.Equal(1, StudentAdminClass.GetAdminRecordsCount())
        ' The deleted student's ParentInfo row goes with him, which leaves only the row for 101.
        Assert.Equal(1, CInt(Sql("select count(*) from ParentInfo").ExecuteScalar()))
    End Sub

    <Fact>
    Public Sub FindShowsTheRollNumberAndOffersNoClassChange()
        Dim frm As frmAdminRegister = OpenFromMenu(Of frmAdminRegister)(StartAsAdmin(), "Admissions", "Admission Register")
        ' Admit leaves the roll number box alone, so this 7 is saved with the student.
        frm.RollNoTextBox.Text = "7"
        Admit(frm, "101", "Asha", "Ravi")
        frm.AdminNoTextBox.Text = "101"
        frm.FindButton.PerformClick()
        Assert.Equal("7", frm.RollNoTextBox.Text)
        ' Or over the three flags is False only when every control is disabled; the And after
        ' Clear needs all three enabled again.
        Assert.False(frm.ClassComboBox.Enabled Or frm.SectionComboBox.Enabled Or frm.RollNoTextBox.Enabled)
        frm.ClearButton.PerformClick()
        Assert.True(frm.ClassComboBox.Enabled And frm.SectionComboBox.Enabled And frm.RollNoTextBox.Enabled)
    End Sub
End Class
