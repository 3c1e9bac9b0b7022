''' <summary>
''' Shows the installments of one fee for a class and medium in the academic year held in
''' acadamicyear, and lets the user change or delete them. The caller sets ClassName, Medium and
''' FeeId before showing the form. The Load handler builds a filter from these with grp "No" and
''' binds the returned list to the grid. Modify and menu delete call the Load handler directly to
''' rebind after a successful change. If the filter returns no installments, the form closes itself.
''' </summary>
Public Class frmClassFeeDetails
    Public ClassName As String
    Public Medium As String
    Public FeeId As Integer

    Private Sub ModifyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyToolStripMenuItem.Click
        Dim FClass As New ClassFeeInstModifyForm

        ' Column 3 holds the installment Id, column 0 its number and column 1 its date; these
        ' reads need a selected current row.
        FClass.Id = InstsDataGridView.CurrentRow.Cells(3).Value
        FClass.InstNo = InstsDataGridView.CurrentRow.Cells(0).Value
        FClass.tDate = InstsDataGridView.CurrentRow.Cells(1).Value
        FClass.Concession = False
        ' Only an OK result triggers a reload; the dialog is disposed either way.
        If FClass.ShowDialog = DialogResult.OK Then
            frmClassFeeDetails_Load(Nothing, Nothing)
        End If
        FClass.Dispose()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        If MessageBox.Show("Are you sure you want to delete", "Confirmation!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then
            Dim FParticulars As New FeeParticularsClass_Properties
            FParticulars.grp = "No"
            FParticulars.classfor = ClassName
            FParticulars.medium = Medium
            FParticulars.academicyear = acadamicyear
            FParticulars.feeId = FeeId

            ' The delete is keyed by this installment number plus the same filter values the Load
            ' handler uses.
            FParticulars.instno = InstsDataGridView.CurrentRow.Cells(0).Value
            If FeeParticularsClass.DeleteByInstallment(FParticulars) > 0 Then
                frmClassFeeDetails_Load(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub InstsDataGridView_UserDeletingRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles InstsDataGridView.UserDeletingRow
        If MessageBox.Show("Are you sure you want to delete", "Confirmation!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then
            Dim FParticulars As New FeeParticularsClass_Properties
            FParticulars.grp = "No"
            FParticulars.classfor = ClassName
            FParticulars.medium = Medium
            FParticulars.academicyear = acadamicyear
            FParticulars.feeId = FeeId
            FParticulars.instno = e.Row.Cells(0).Value
            ' The grid removes the row itself only when the database delete reports at least one
            ' row; a declined prompt or zero count keeps it.
            If FeeParticularsClass.DeleteByInstallment(FParticulars) > 0 Then
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        Else
            e.Cancel = True
        End If
    End Sub


    Private Sub frmClassFeeDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FParticulars As New FeeParticularsClass_Properties
        FParticulars.grp = "No"
        FParticulars.classfor = ClassName
        FParticulars.medium = Medium
        FParticulars.academicyear = acadamicyear
        FParticulars.feeId = FeeId
        Dim dt As DataTable = Nothing
        Dim data As List(Of FeeParticularsClass_Properties) = FeeParticularsClass.GetInstallmentsByFeeType(FParticulars, dt)
        ' Only designer-defined columns appear, so the column indexes used above stay fixed.
        InstsDataGridView.AutoGenerateColumns = False
        InstsDataGridView.DataSource = data
        ' Deleting the last installment through the menu reloads into this branch, which closes
        ' the form.
        If data.Count = 0 Then
            MessageBox.Show("No data found")
            Me.Close()
        End If
    End Sub
End Class
