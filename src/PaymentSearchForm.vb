''' <summary>
''' Shows payment vouchers dated between the two pickers in a grid, refreshed on load and on Show.
''' The edit menu copies the current row's first two cells into Pk_Id and Pk_HNo and closes the
''' form, so a caller reads those fields afterwards.
''' </summary>
Public Class PaymentSearchForm
    Public Pk_Id As Integer
    Public Pk_HNo As Integer

    Private Sub PaymentSearchForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()

    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        FillGrid()
    End Sub


    Private Sub FillGrid()
        Dim _list As List(Of VouchersClass_Properties) = VouchersClass.GetVouchersList("Payment", Me.FromDateTimePicker.Value, Me.ToDateTimePicker.Value)
        ' Only columns already defined on the grid are shown, not one per property.
        PaymentDataGridView.AutoGenerateColumns = False
        PaymentDataGridView.DataSource = _list
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' With no current row or an empty first cell, nothing happens: both fields keep their
        ' values and the form stays open.
        If PaymentDataGridView.CurrentRow IsNot Nothing AndAlso PaymentDataGridView.CurrentRow.Cells(0).Value IsNot Nothing Then
            Pk_Id = Convert.ToInt32(PaymentDataGridView.CurrentRow.Cells(0).Value)
            Pk_HNo = Convert.ToInt32(PaymentDataGridView.CurrentRow.Cells(1).Value)
            Me.Close()
        End If
    End Sub
End Class
