''' <summary>
''' Shows or prints student strength for the chosen classes, using the acadamicyear value. Load
''' fills the checked list from the cls table. Show and Print each build a comma-separated list of
''' quoted class names, doubling any single quote, so A and B'C become 'A','B''C'. If nothing is
''' checked, they warn and stop. The radio buttons pick the breakdown: caste category, gender, or
''' otherwise religion. Show clears old grid columns before binding and coloring the grid. Print
''' binds the table and passes it to Strength_Report. The link label checks or clears every item,
''' using its own text as the toggle state.
''' </summary>
Public Class ClassWiseStrengthForm
    Private Sub ClassWiseStrengthForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Items_Add_Query("select cls from cls", ClassesCheckedListBox, 0, ControlNameAddEnum.CheckedListBox, 1)
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        Dim classList As String = ""
        For Each StrVal As String In ClassesCheckedListBox.CheckedItems
            classList += "'" + StrVal.Replace("'", "''") + "',"
        Next
        If classList.Length > 0 Then
            classList = classList.Substring(0, classList.Length - 1)
        Else
            MessageBox.Show("No Class selected")
            Exit Sub
        End If
        Dim Dt As DataTable
        If CasteCategoryRadioButton.Checked Then
            Dt = StudentAdminClass.GetStrengthByClasses(acadamicyear, classList)
        ElseIf GenderRadioButton.Checked Then
            Dt = StudentAdminClass.GetStrengthByGender(acadamicyear, classList)
        Else
            Dt = StudentAdminClass.GetStrengthByReligion(acadamicyear, classList)
        End If


        If ClassesDataGridView.ColumnCount > 0 Then
            ClassesDataGridView.Columns.Clear()
        End If
        ClassesDataGridView.AutoGenerateColumns = True
        ClassesDataGridView.DataSource = Dt
        FillReportColumnColor(ClassesDataGridView)
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Dim classList As String = ""
        For Each StrVal As String In ClassesCheckedListBox.CheckedItems
            classList += "'" + StrVal.Replace("'", "''") + "',"
        Next
        If classList.Length > 0 Then
            classList = classList.Substring(0, classList.Length - 1)
        Else
            MessageBox.Show("No Class selected")
            Exit Sub
        End If
        Dim Dt As DataTable
        If CasteCategoryRadioButton.Checked Then
            Dt = StudentAdminClass.GetStrengthByClasses(acadamicyear, classList)
        ElseIf GenderRadioButton.Checked Then
            Dt = StudentAdminClass.GetStrengthByGender(acadamicyear, classList)
        Else
            Dt = StudentAdminClass.GetStrengthByReligion(acadamicyear, classList)
        End If

        ClassesDataGridView.AutoGenerateColumns = True
        ClassesDataGridView.DataSource = Dt
        Strength_Report(Dt)

    End Sub

    Private Sub SelectAllLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SelectAllLinkLabel.LinkClicked
        Dim i As Integer = 0
        If SelectAllLinkLabel.Text = "Select All" Then
            For i = 0 To ClassesCheckedListBox.Items.Count - 1
                ClassesCheckedListBox.SetItemChecked(i, True)
            Next
            SelectAllLinkLabel.Text = "Clear All"
        Else
            For i = 0 To ClassesCheckedListBox.Items.Count - 1
                ClassesCheckedListBox.SetItemChecked(i, False)
            Next
            SelectAllLinkLabel.Text = "Select All"
        End If
    End Sub
End Class
