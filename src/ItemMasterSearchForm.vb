''' <summary>
''' Shows the items of a chosen group in a grid and returns the first-cell value of the row picked
''' through the edit command in Pk_No, then closes. Loading binds the groups, selects the first and
''' fills the grid. Committing another group refills it.
''' </summary>
Public Class ItemMasterSearchForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays 0 unless an edit choice sets it before closing.
    ''' </summary>
    Public Pk_No As Integer

    Private myItems As System.Data.DataSet
    Private Sub ItemMasterSearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet = Item_GroupsClass.GetGroups(True)
        GroupComboBox.DataSource = ds.Tables(0)
        GroupComboBox.DisplayMember = "GroupName"
        GroupComboBox.ValueMember = "GroupID"
        GroupComboBox.SelectedIndex = 0
        FillGrid()
    End Sub

    Private Sub FillGrid()
        myItems = item_masterClass.GetItems(CInt(GroupComboBox.SelectedValue))
        ' Only the grid's designed columns show.
        ItemsDataGridView.AutoGenerateColumns = False
        ItemsDataGridView.DataSource = myItems.Tables(0)
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles editToolStripMenuItem.Click
        ' Does nothing when no row is current or its first cell is empty.
        If ItemsDataGridView.CurrentRow IsNot Nothing AndAlso ItemsDataGridView.CurrentRow.Cells(0).Value IsNot Nothing Then
            Me.Pk_No = Convert.ToInt32(ItemsDataGridView.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub

    Private Sub GroupComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupComboBox.SelectionChangeCommitted
        FillGrid()
    End Sub
End Class
