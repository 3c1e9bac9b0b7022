''' <summary>
''' Lets the user pick an overhead record. On load, the OHType2 list is bound to the overhead types
''' and the grid is filled from the first table returned by OverHeadsClass.GetOverHeads. The edit
''' menu item stores the current row's first-cell value in Pk_OHNo and closes the form, so a caller
''' reads Pk_OHNo after closing; otherwise it keeps its prior value, 0 on a new form.
''' </summary>
Public Class OverHeadsSearchForm

    Dim myOverHeads As DataSet
    Public Pk_OHNo As Integer

    Private Sub OverHeadsSearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim ObjOverHeadTypesClass As List(Of OverHeadTypesClass_Prop)
        ObjOverHeadTypesClass = OverHeadTypesClass.GetTypes

        OHType2.DataSource = ObjOverHeadTypesClass
        OHType2.DisplayMember = "Name"
        OHType2.ValueMember = "Id"

        Call FillGrid()

    End Sub
    Private Sub FillGrid()
        myOverHeads = OverHeadsClass.GetOverHeads
        OverHeadsDataGridView.AutoGenerateColumns = False
        OverHeadsDataGridView.DataSource = myOverHeads.Tables(0)


        Dim i As Integer
        With OverHeadsDataGridView
            ' Grid rows are matched to table rows by index, so cell 3 gets the table's third
            ' column as an integer, and cell 1 gets a serial number: three rows get 1, 2 and 3.
            For i = 0 To myOverHeads.Tables(0).Rows.Count - 1
                .Rows(i).Cells(3).Value = Convert.ToInt32(myOverHeads.Tables(0).Rows(i)(2))
                .Rows(i).Cells(1).Value = i + 1
            Next
        End With
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' With no current row or an empty key cell, Pk_OHNo is left unchanged and the form stays
        ' open.
        If OverHeadsDataGridView.CurrentRow IsNot Nothing AndAlso OverHeadsDataGridView.CurrentRow.Cells(0).Value IsNot Nothing Then
            Pk_OHNo = Convert.ToInt32(OverHeadsDataGridView.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub
End Class
