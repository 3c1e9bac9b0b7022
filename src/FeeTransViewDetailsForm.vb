''' <summary>
''' Displays the fee rows that the caller assigns to myFeesData before the form loads.
''' </summary>
Public Class FeeTransViewDetailsForm
    Public myFeesData As DataTable
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub FeeTransViewDetailsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With auto-generation off, only columns defined on the grid are shown.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = myFeesData
    End Sub
End Class
