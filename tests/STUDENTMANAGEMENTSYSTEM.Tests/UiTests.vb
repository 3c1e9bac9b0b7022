''' <summary>What the user reaches on screen: the settings form's exam types.</summary>
Public Class UiTests

    <Fact>
    Public Sub SettingsAddsAnExamTypeOnItsOwnPage()
        Dim settings As frmschoolname = OpenFromMenu(Of frmschoolname)(StartAsAdmin(), "Setup", "Settings")
        settings.TabControl1.SelectedIndex = 7
        Assert.Equal("EXAM TYPES", settings.TabControl1.SelectedTab.Text)
        ' PerformClick does nothing on a button the user cannot see.
        settings.ExamTypeTextBox.Text = "Quarterly"
        Assert.Empty(Answering(Sub() settings.Button12.PerformClick()))
        Assert.Equal("Quarterly", settings.ExamTypesListView.Items.Cast(Of ListViewItem)().Single().SubItems(1).Text)
        Assert.Equal("Quarterly", CStr(Sql("select exam_list from exam_list").ExecuteScalar()))
        Assert.Equal({"Exam Type already exists"}, Answering(Sub() settings.Button12.PerformClick()))
        settings.Close()
    End Sub
End Class
