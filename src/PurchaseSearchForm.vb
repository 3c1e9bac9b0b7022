' Lists purchases dated between the two pickers in a grid. The grid is filled on load and again on
' each Show click, and the user can choose one row for editing.
Imports System.Data.SqlClient
Public Class PurchaseSearchForm

    ''' <summary>
    ''' Stays 0 until Edit picks a row, then holds that row's first-cell value.
    ''' </summary>
    Public Pk_No As Integer

    Private Sub PurchaseSearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        FillGrid()
    End Sub
    Private Sub FillGrid()
        Dim DS As DataSet = Purchase_MasterClass.GetPurchases(FromDateTimePicker.Value, ToDateTimePicker.Value)
        PurchaseDataGridView.AutoGenerateColumns = False
        PurchaseDataGridView.DataSource = DS.Tables(0)
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' Rows with a null second cell are ignored, which leaves Pk_No unchanged and the form
        ' open.
        If PurchaseDataGridView.CurrentRow IsNot Nothing AndAlso Not IsDBNull(PurchaseDataGridView.CurrentRow.Cells(1).Value) Then
            Pk_No = Convert.ToInt32(PurchaseDataGridView.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub
End Class
