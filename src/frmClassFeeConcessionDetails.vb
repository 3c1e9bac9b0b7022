''' <summary>
''' Lists the concession instalments for one fee and lets the user modify or delete them. The caller
''' sets the public fields before showing the form. Load copies them, plus acadamicyear, into a
''' query object and binds the returned list to the grid. Modify and both delete paths read the
''' current row's cells, call the data class, and reload the grid when the call succeeds.
''' </summary>
Public Class frmClassFeeConcessionDetails
    Public ClassName As String
    Public Medium As String
    Public FeeId As Integer
    Public AdminNo As Integer

    Private Sub ModifyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyToolStripMenuItem.Click
        Dim frm As New ClassFeeInstModifyForm

        ' Column 3 holds the row Id, column 0 the instalment number and column 1 the date.
        frm.Id = InstsDataGridView.CurrentRow.Cells(3).Value
        frm.InstNo = InstsDataGridView.CurrentRow.Cells(0).Value
        frm.tDate = InstsDataGridView.CurrentRow.Cells(1).Value
        frm.Concession = True
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Calling the Load handler again re-queries and rebinds the grid so the edit shows.
            frmClassFeeDetails_Load(Nothing, Nothing)
        End If
        frm.Dispose()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim msg As FeeParticularsConcessionClass_Properties

        If MessageBox.Show("Are you sure you want to delete", "Confirmation!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
            msg = New FeeParticularsConcessionClass_Properties
            ' The student's own instalment, by the hidden row Id as in UserDeletingRow.
            msg.ID = InstsDataGridView.CurrentRow.Cells(3).Value

            ' A delete count of zero skips the reload, so the grid stays unchanged.
            If FeeParticularsConcessionClass.DeleteByInstallment(msg) > 0 Then
                frmClassFeeDetails_Load(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub InstsDataGridView_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles InstsDataGridView.UserDeletingRow
        If MessageBox.Show("Are you sure you want to delete", "Confirmation!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
            Dim msg As New FeeParticularsConcessionClass_Properties
            msg.ID = e.Row.Cells(3).Value

            ' Cancel is cleared only when at least one record was deleted, so the grid drops a row
            ' only if the store did.
            If FeeParticularsConcessionClass.DeleteByInstallment(msg) > 0 Then
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub frmClassFeeDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim msg As New FeeParticularsConcessionClass_Properties
        Dim dt As Data.DataTable
        msg.grp = "No"
        msg.classfor = ClassName
        msg.medium = Medium
        msg.academicyear = acadamicyear
        msg.feeId = FeeId
        msg.adminNo = AdminNo

        Dim lst As List(Of FeeParticularsConcessionClass_Properties) = FeeParticularsConcessionClass.GetInstallmentsByFeeType(msg, dt)
        ' Only designer columns are shown, which keeps the cell indexes used by the handlers
        ' fixed.
        InstsDataGridView.AutoGenerateColumns = False
        InstsDataGridView.DataSource = lst

        ' With no rows, the user is told and the form closes instead of showing an empty grid.
        If lst.Count = 0 Then
            MessageBox.Show("No data found")
            Me.Close()
        End If
    End Sub
End Class
