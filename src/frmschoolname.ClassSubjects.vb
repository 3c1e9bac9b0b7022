' Builds a class's subject list for the chosen year and medium in the shared mySubjects table. The
' move-all handler turns each item of the class-subjects list view into a new row. The delete
' handler removes the selected grid row's record through SubjectListClass, then reruns the year
' selection handler. The subject text box keeps a short name in step.
Partial Public Class frmschoolname
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' NewRow fails unless this table exists with every column that move-all fills.
    ''' </summary>
    Dim mySubjects As DataTable

    Friend WithEvents cmbyear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbmedium As System.Windows.Forms.ComboBox

    Private Sub MoveAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveAllButton.Click

        If ClassSubjectsListView.Items.Count > 0 Then
            Dim i As Integer = 1
            Dim newrowz As DataRow
            ' A copy of the list is walked (as Windows' ListView does), so removing items skips none.
            For Each lvi As ListViewItem In Me.ClassSubjectsListView.Items.Cast(Of ListViewItem).ToArray()
                lvi.Remove()
                newrowz = mySubjects.NewRow
                newrowz("YR") = cmbyear.Text
                newrowz("MEDIUM") = cmbmedium.Text
                newrowz("acyear") = acadamicyear
                newrowz("SUBJECT") = lvi.Text
                ' Each item needs at least one subitem, which holds the short name.
                newrowz("ShortName") = lvi.SubItems.Item(1).Text
                ' Rows are numbered in list order from 1, so three items get 1, 2, 3.
                newrowz("orderNo") = i
                newrowz("passMarks") = 35
                newrowz("IncInPer") = "Y"
                mySubjects.Rows.Add(newrowz)
                i += 1
            Next
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem4.Click
        ' Rows whose id1 is null are skipped without asking.
        If IsDBNull(Me.SubjectsDataGridView.CurrentRow.Cells("id1").Value) = False Then
            If MessageBox.Show("Are you sure you want to delete", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                If SubjectListClass.Delete(Convert.ToInt32(Me.SubjectsDataGridView.CurrentRow.Cells("id1").Value)) > 0 Then
                    cmbyear_SelectedIndexChanged(Nothing, Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub SubjectTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectTextBox.TextChanged
        ' For example, "Science" gives "Sci". Shorter text is copied whole, because Substring(0,
        ' 3) would throw on it.
        If SubjectTextBox.TextLength >= 3 Then
            ShortNameTextBox.Text = SubjectTextBox.Text.Substring(0, 3)
        Else
            ShortNameTextBox.Text = SubjectTextBox.Text
        End If
    End Sub

End Class
