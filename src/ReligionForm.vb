''' <summary>
''' Loads all religions into an editable grid and saves the whole DataSet on button click, showing
''' "Data Saved" only when the save returns a positive count.
''' </summary>
Public Class ReligionForm
    Dim ReligionsData As DataSet

    Private Sub ReligionForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub

    Private Sub FillGrid()
        ReligionsData = ReligionClass.GetReligions()
        ReligionDataGridView.AutoGenerateColumns = False
        ReligionDataGridView.DataSource = ReligionsData.Tables(0)
    End Sub

    Private Sub ShowButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ' Both edit commits push pending typed values into the DataSet first, or the last edit
        ' could be left out of the save.
        ReligionDataGridView.EndEdit()
        ReligionDataGridView.BindingContext(ReligionDataGridView.DataSource).EndCurrentEdit()
        If ReligionClass.SaveReligions(ReligionsData) > 0 Then
            MessageLabel.Text = "Data Saved"
        End If
    End Sub
End Class
