''' <summary>
''' Binds the first table of the units DataSet to an editable grid, and on save hands that same
''' DataSet to UnitsClass.SaveUnits.
''' </summary>
Public Class UnitsForm
    Dim myUnits As DataSet
    Private Sub UnitsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myUnits = UnitsClass.GetUnits
        UnitsDataGridView.DataSource = myUnits.Tables(0)
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Commits the open cell edit, then the current row, so that the last change is in the
        ' table before saving.
        UnitsDataGridView.EndEdit()
        UnitsDataGridView.BindingContext(UnitsDataGridView.DataSource).EndCurrentEdit()
        UnitsClass.SaveUnits(myUnits)
    End Sub
End Class
