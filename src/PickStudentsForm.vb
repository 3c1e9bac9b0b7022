''' <summary>
''' Looks up students by class and section and hands one of them back to the caller. The caller sets
''' StudentsSelected to an existing ListViewItem, may set InactiveStudents, and then shows the form.
''' Picking a class or section, or pressing Show, reloads the grid. Double-clicking a row or
''' pressing Enter copies that row's twelve columns into StudentsSelected and closes the form with
''' DialogResult OK.
''' </summary>
Public Class PickStudentsForm

    ''' <summary>
    ''' This must not be Nothing before a row is picked, because the pick writes into this item
    ''' instead of creating one. Cells are appended after any cells the item already holds.
    ''' </summary>
    Public StudentsSelected As ListViewItem
    ''' <summary>
    ''' When True, Show loads the inactive students of the chosen class and section.
    ''' </summary>
    Public InactiveStudents As Boolean = False

    Private Sub ShowButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowButton.Click

        Dim LV1 As ListViewItem, row As DataRow, studentsList As DataTable
        If InactiveStudents Then
            studentsList = StudentAdminClass.GetInactiveStudentsByClassSection(acadamicyear, ClassComboBox.Text, SectionComboBox.Text)
        Else
            studentsList = StudentAdminClass.GetStudentsByClassSection(acadamicyear, ClassComboBox.Text, SectionComboBox.Text)
        End If

        ' Clearing first stops a reload from adding to rows left over from an earlier class or
        ' section.
        StudentsListView.Items.Clear()
        For Each row In studentsList.Rows

            ' admin_no1 becomes the item text (SubItems(0)), so the eleven cells that follow are
            ' SubItems(1) to SubItems(11), the indexes the pick copies back.
            LV1 = StudentsListView.Items.Add(row("admin_no1"))
            LV1.SubItems.Add(row("StudentName"))
            LV1.SubItems.Add(row("admin_No"))


            LV1.SubItems.Add(row("grp"))
            LV1.SubItems.Add(row("yea"))
            LV1.SubItems.Add(row("sec"))

            ' An empty cell stands in for a missing roll number so that later columns keep their
            ' positions; rollNo is SubItems(6).
            If IsDBNull(row("rollNo")) Then
                LV1.SubItems.Add("")
            Else

                LV1.SubItems.Add(row("rollNo"))
            End If

            LV1.SubItems.Add(row("medium"))
            LV1.SubItems.Add(row("academicyear"))
            LV1.SubItems.Add(row("Admission_For"))
            LV1.SubItems.Add(row("Email"))
            LV1.SubItems.Add(row("Mobile"))


        Next



        TotalStudentsLabel.Text = "Total Students: " & studentsList.Rows.Count

    End Sub

    Private Sub PickStudentsForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Items_Add_Query("select cls from cls", ClassComboBox, 0, ControlNameAddEnum.ComboBox, 1)
        Items_Add_Query("select sec from sec", SectionComboBox, 0, ControlNameAddEnum.ComboBox, 1)

        SectionComboBox.Items.Add("All")

        If SectionComboBox.Items.Count > 0 Then
            SectionComboBox.Text = "A"
        End If


    End Sub

    Private Sub StudentsListView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles StudentsListView.DoubleClick
        If StudentsListView.SelectedItems.Count > 0 Then
            ' The item text goes into Text, and subitems 1 to 11 are appended in grid order.
            StudentsSelected.Text = StudentsListView.SelectedItems(0).Text
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(1).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(2).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(3).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(4).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(5).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(6).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(7).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(8).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(9).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(10).Text)
            StudentsSelected.SubItems.Add(StudentsListView.SelectedItems(0).SubItems(11).Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub StudentsListView_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles StudentsListView.KeyPress

        ' Enter (character 13) reuses the double-click path, which ignores its arguments.
        If e.KeyChar = ChrW(13) Then
            StudentsListView_DoubleClick(Nothing, Nothing)
        End If

    End Sub

    Private Sub ClassComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles ClassComboBox.SelectionChangeCommitted
        ' This event fires only on a user's choice, not when Load sets the section text.
        ShowButton_Click(Nothing, Nothing)
    End Sub
    Private Sub SectionComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles SectionComboBox.SelectionChangeCommitted
        ShowButton_Click(Nothing, Nothing)
    End Sub
End Class
