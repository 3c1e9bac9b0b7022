''' <summary>
''' Lists contra vouchers dated between the two pickers in a grid, refreshed on load and on Show,
''' and lets the user choose one through the edit menu, which stores the chosen row's number in
''' Pk_JVNo and closes the form.
''' </summary>
Public Class Contra_SearchForm

    ''' <summary>
    ''' Stays 0 if the form closes without a choice.
    ''' </summary>
    Public Pk_JVNo As Integer

    Private Sub ShowButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        FillGrid()
    End Sub

    Private Sub FillGrid()
        Dim _List As List(Of VouchersClass_Properties) = VouchersClass.GetContraList(FromDateTimePicker.Value, ToDateTimePicker.Value)
        JVDataGridView.AutoGenerateColumns = False
        JVDataGridView.DataSource = _List
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        If JVDataGridView.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Rows with an empty second cell leave the form open.
        If IsDBNull(JVDataGridView.CurrentRow.Cells(1).Value) = False Then
            Pk_JVNo = Convert.ToInt32(JVDataGridView.CurrentRow.Cells(1).Value)
            Me.Close()
        End If
    End Sub

    Private Sub JV_SearchForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FillGrid()
    End Sub

End Class
