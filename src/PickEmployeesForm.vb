''' <summary>
''' Lists employees of one type as a pick dialog: choosing a type refills the list, and a
''' double-click or Enter on a selected item stores it in SelectedEmployee and closes with
''' DialogResult OK.
''' </summary>
Public Class PickEmployeesForm
    Public SelectedEmployee As ListViewItem

    Private Sub EmpTypeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmpTypeComboBox.SelectedIndexChanged
        Dim DT As DataTable = EmployeeClass.GetPickEmployeesByType(EmpTypeComboBox.Text.Substring(0, 1))
        EmployeesListView.Items.Clear()
        For Each Row As DataRow In DT.Rows
            ' The id is the item text; name and designation become sub-items 1 and 2.
            Dim LV As ListViewItem = EmployeesListView.Items.Add(Row.Item("EmpId"))
            LV.SubItems.Add(Row.Item("EmpName"))
            LV.SubItems.Add(Row.Item("Designation"))
        Next
    End Sub

    Private Sub EmployeesListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmployeesListView.DoubleClick
        If EmployeesListView.SelectedItems.Count > 0 Then
            SelectedEmployee = EmployeesListView.SelectedItems(0)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub EmployeesListView_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles EmployeesListView.KeyPress
        ' Chr(13) is Enter, handled like a double-click.
        If e.KeyChar = Chr(13) Then
            EmployeesListView_DoubleClick(Nothing, Nothing)
        End If
    End Sub
End Class
