' Loads the heads from HeadsClass into a grid, numbers the rows, and lets the user pick one. The
' edit menu item copies the current row's first cell into the public Pk_HNo and closes the form.
Imports System.Data
Public Class HeadsSearchForm
    Dim myHeads As DataSet
    Public Pk_HNo As Integer

#Region "Events"
    Private Sub HeadsSearchForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub
    Private Sub OverHeadComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverHeadComboBox.SelectionChangeCommitted

    End Sub
    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' When the first cell is empty, the form stays open and Pk_HNo keeps its earlier value,
        ' which is 0 if nothing was picked before.
        If HeadsDataGridView.CurrentRow.Cells(0).Value IsNot Nothing Then
            Pk_HNo = Convert.ToInt32(HeadsDataGridView.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub
    Private Sub OverHeadComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverHeadComboBox.SelectedIndexChanged

    End Sub
#End Region

#Region "Methods"
    Private Sub FillGrid()
        myHeads = HeadsClass.GetHeads()
        ' New rows take the combo's selected value in column 2. Convert.ToInt32 turns a missing
        ' selection (Nothing) into 0.
        myHeads.Tables(0).Columns(2).DefaultValue = Convert.ToInt32(OverHeadComboBox.SelectedValue)
        HeadsDataGridView.AutoGenerateColumns = False
        HeadsDataGridView.DataSource = myHeads.Tables(0)
        ' This runs after binding, so grid rows line up with table rows. It writes serial numbers
        ' into column 1; for example, the third row gets 3.
        For i = 0 To myHeads.Tables(0).Rows.Count - 1
            HeadsDataGridView.Rows(i).Cells(1).Value = i + 1
        Next
    End Sub
#End Region
End Class
