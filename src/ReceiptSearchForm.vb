''' <summary>
''' Lists receipt vouchers dated between the two pickers and lets the user pick one. The grid fills
''' on load and again on Show. Edit copies the current row's first two cells into the public Pk_Id
''' and Pk_HNo fields, then closes the form.
''' </summary>
Public Class ReceiptSearchForm

    Public Pk_Id As Integer
    Public Pk_HNo As Integer
   
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        FillGrid()
    End Sub

    Private Sub FillGrid()
        Dim list As List(Of VouchersClass_Properties)
        list = VouchersClass.GetVouchersList("Receipt", FromDateTimePicker.Value, ToDateTimePicker.Value)
        ReceiptDataGridView.AutoGenerateColumns = False
        ReceiptDataGridView.DataSource = list
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' With no current row or an empty first cell, nothing is set and the form stays open. Both
        ' fields then keep their prior values, which are 0 by default.
        If Me.ReceiptDataGridView.CurrentRow IsNot Nothing AndAlso Me.ReceiptDataGridView.CurrentRow.Cells(0).Value IsNot Nothing Then
            Pk_Id = Convert.ToInt32(Me.ReceiptDataGridView.CurrentRow.Cells(0).Value)
            Pk_HNo = Convert.ToInt32(Me.ReceiptDataGridView.CurrentRow.Cells(1).Value)
            Me.Close()
        End If
    End Sub

    Private Sub ReceiptSearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub
End Class
