' Lists vouchers between the two picked dates, filling the grid on load and again on ShowButton.
' The edit menu item stores the current row's voucher number in Pk_JVNo and closes the form.
Imports System.Data.SqlClient
Public Class JV_SearchForm
    Public Pk_JVNo As Integer

#Region "Events"
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        FillGrid()
    End Sub
#End Region

#Region "Methods"
    Private Sub FillGrid()
        ' The pickers' full Value, time of day included, is passed as the range bounds.
        Dim myJVs As List(Of VouchersClass_Properties) = VouchersClass.GetJVsList(FromDateTimePicker.Value, ToDateTimePicker.Value)
        JVDataGridView.AutoGenerateColumns = False
        JVDataGridView.DataSource = myJVs
    End Sub
#End Region

#Region "ContextMenuStrip_Events"
    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' If there is no current row or the cell in column 1 is DBNull, the form stays open.
        If JVDataGridView.CurrentRow IsNot Nothing AndAlso Not IsDBNull(JVDataGridView.CurrentRow.Cells(1).Value) Then
            Pk_JVNo = Convert.ToInt32(JVDataGridView.CurrentRow.Cells(1).Value)
            Me.Close()
        End If
    End Sub
#End Region

    Private Sub JV_SearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub
End Class
