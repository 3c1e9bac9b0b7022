''' <summary>
''' Loads the stores dated between the two pickers into the grid, both on load and on Show; choosing
''' edit puts the current row's key in Pk_No and closes the form, so the caller reads Pk_No
''' afterwards.
''' </summary>
Public Class StoresSearchForm
    ''' <summary>
    ''' Keeps its earlier value, zero on a new form, if the form closes without an edit choice.
    ''' </summary>
    Public Pk_No As Integer

    Private Sub FillGrid()
        Dim ds As DataSet = StoreUsageClass.GetStores(FromDateTimePicker.Value, ToDateTimePicker.Value)
        StoreDataGridView.AutoGenerateColumns = False
        StoreDataGridView.DataSource = ds.Tables(0)
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        FillGrid()
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' Rows whose second cell is DBNull are ignored, but the key is read from the first cell.
        If StoreDataGridView.CurrentRow IsNot Nothing AndAlso Not IsDBNull(StoreDataGridView.CurrentRow.Cells(1).Value) Then
            Pk_No = Convert.ToInt32(StoreDataGridView.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub

    Private Sub StoresSearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub
End Class
