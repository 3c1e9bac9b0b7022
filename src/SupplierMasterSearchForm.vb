''' <summary>
''' Shows the supplier list in a grid for picking one. When edit is chosen on a row whose first cell
''' is not null, that cell's value goes into Pk_No as an integer and the form closes. If no usable
''' row is chosen, Pk_No keeps its previous value.
''' </summary>
Public Class SupplierMasterSearchForm
    Public Pk_No As Integer
    Private Sub SupplierMasterSearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FillGrid()
    End Sub
    Private Sub FillGrid()
        Dim myDataSet As DataSet
        myDataSet = Supplier_MasterClass.GetSuppliers
        ' Only columns defined in the designer appear, bound to the first table of the returned
        ' DataSet.
        SuppliersDataGridView.AutoGenerateColumns = False
        SuppliersDataGridView.DataSource = myDataSet.Tables(0)
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' Needs a current row and a non-null first cell, so that the integer conversion cannot
        ' fail.
        If SuppliersDataGridView.CurrentRow IsNot Nothing AndAlso Not IsDBNull(SuppliersDataGridView.CurrentRow.Cells(0).Value) Then
            Pk_No = Convert.ToInt32(SuppliersDataGridView.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub
End Class
