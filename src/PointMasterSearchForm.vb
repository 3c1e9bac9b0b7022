''' <summary>
''' Lets the user pick a route, lists that route's points in a grid, and on Edit stores the current
''' row's first-cell value in Pk_No and closes, so the caller reads Pk_No once the form shuts. On
''' load it binds the routes, selects the first one and calls the commit handler directly, since
''' selecting in code does not raise SelectionChangeCommitted.
''' </summary>
Public Class PointMasterSearchForm
    Dim myPoints As DataSet
    Public Pk_No As Integer

    Private Sub PointMasterSearchForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myRoutes As List(Of RouteMasterClass_Properties) = RouteMasterClass.GetRouteList()
        RouteComboBox.DataSource = myRoutes
        RouteComboBox.DisplayMember = "routeName"
        RouteComboBox.ValueMember = "ID"
        If RouteComboBox.Items.Count > 0 Then
            RouteComboBox.SelectedIndex = 0
            RouteComboBox_SelectionChangeCommitted(Nothing, Nothing)
        End If
    End Sub

    Private Sub FillGrid()
        myPoints = PointMasterClass.GetPoints(CInt(RouteComboBox.SelectedValue))
        ' Rows added through the grid default their third column to the selected route's ID.
        myPoints.Tables(0).Columns(2).DefaultValue = CInt(RouteComboBox.SelectedValue)
        PointsDataGridView.AutoGenerateColumns = False
        PointsDataGridView.DataSource = myPoints.Tables(0)
        ' Numbers the second column by position after binding, e.g. three points show 1, 2, 3.
        For i As Integer = 0 To myPoints.Tables(0).Rows.Count - 1
            PointsDataGridView.Rows(i).Cells(1).Value = i + 1
        Next i

    End Sub

    Private Sub RouteComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles RouteComboBox.SelectionChangeCommitted
        FillGrid()
    End Sub

    Private Sub editToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles editToolStripMenuItem.Click
        ' With no current row or an empty key, Pk_No keeps its previous value and the form stays
        ' open.
        If PointsDataGridView.CurrentRow IsNot Nothing AndAlso PointsDataGridView.CurrentRow.Cells(0).Value IsNot Nothing Then
            Pk_No = CInt(PointsDataGridView.CurrentRow.Cells(0).Value)
            Me.Close()
        End If
    End Sub

End Class
