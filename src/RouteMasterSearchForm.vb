''' <summary>
''' Fills a grid with routes when the form loads, and when the edit menu item is clicked on a row
''' with a key, stores that row's key and name in public fields and closes the form.
''' </summary>
Public Class RouteMasterSearchForm

    Public Pk_No As Integer
    Public Pk_Name As String

    Dim myRoutes As DataSet

    Private Sub FillGrid()

        myRoutes = RouteMasterClass.GetRoutes()

        OverHeadsDataGridView.AutoGenerateColumns = False
        OverHeadsDataGridView.DataSource = myRoutes.Tables(0)

        ' Writes a 1-based serial number into column 1, so the third row shows 3.
        For i As Integer = 0 To myRoutes.Tables(0).Rows.Count - 1
            OverHeadsDataGridView.Rows(i).Cells(1).Value = i + 1
        Next

    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click

        ' With no selected row or no key, nothing is stored and the form stays open.
        If OverHeadsDataGridView.CurrentRow IsNot Nothing AndAlso OverHeadsDataGridView.CurrentRow.Cells(0).Value IsNot Nothing Then
            Pk_No = Convert.ToInt32(OverHeadsDataGridView.CurrentRow.Cells(0).Value)
            Pk_Name = CStr(OverHeadsDataGridView.CurrentRow.Cells(2).Value)
            Me.Close()
        End If

    End Sub

    Private Sub RouteMasterSearchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub
End Class
