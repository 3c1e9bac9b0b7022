''' <summary>
''' Lets the user pick a head, lists that head's sub-heads in a grid, and hands back the chosen
''' sub-head's key in Pk_SHNo. Load fills the head list, committing a head reloads the grid, and the
''' edit menu item stores the key and closes the form.
''' </summary>
Public Class SubHeadsSearchForm

    Private mySubHeads As DataSet
    Public Pk_SHNo As Integer
    Private Sub SubHeadsSearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim _headsList As List(Of heads_Properties)
        _headsList = HeadsClass.GetHeadsList
        HeadComboBox.DataSource = _headsList
        HeadComboBox.DisplayMember = "hName"
        HeadComboBox.ValueMember = "hId"
    End Sub

    Private Sub OverHeadComboBox_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverHeadComboBox.SelectionChangeCommitted
    End Sub

    Private Sub HeadComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles HeadComboBox.SelectionChangeCommitted
        FillGrid()
    End Sub
    Private Sub FillGrid()
        mySubHeads = SubHeadsClass.GetSubHeads(Convert.ToInt32(HeadComboBox.SelectedValue))
        ' New grid rows get the selected head and over-head ids as defaults in their third and
        ' fourth columns.
        mySubHeads.Tables(0).Columns(2).DefaultValue = Convert.ToInt32(HeadComboBox.SelectedValue)
        mySubHeads.Tables(0).Columns(3).DefaultValue = Convert.ToInt32(OverHeadComboBox.SelectedValue)

        SubHeadsDataGridView.AutoGenerateColumns = False
        SubHeadsDataGridView.DataSource = mySubHeads.Tables(0)
        For i As Integer = 0 To mySubHeads.Tables(0).Rows.Count - 1
            ' The second cell holds a 1-based serial number, so row 0 shows 1.
            SubHeadsDataGridView.Rows(i).Cells(1).Value = i + 1
        Next
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' Without a current row or a key in its first cell, Pk_SHNo stays as it was and the form
        ' stays open.
        If SubHeadsDataGridView.CurrentRow Is Nothing OrElse SubHeadsDataGridView.CurrentRow.Cells(0).Value Is Nothing OrElse IsDBNull(SubHeadsDataGridView.CurrentRow.Cells(0).Value) Then
        Else
            Pk_SHNo = Convert.ToInt32(SubHeadsDataGridView.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub
End Class
