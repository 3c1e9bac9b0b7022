''' <summary>
''' Edits email records in a grid bound to the first table of the DataSet loaded on open; saving
''' commits pending grid edits, then passes the whole DataSet to EmailsClass.SaveEmails.
''' </summary>
Public Class EmailSettingsForm
    Private Emails As DataSet

    Private Sub SavePhoneButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavePhoneButton.Click
        EmailsDataGridView.EndEdit()
        EmailsDataGridView.BindingContext(EmailsDataGridView.DataSource).EndCurrentEdit()
        ' The confirmation shows only when the returned count is positive.
        If EmailsClass.SaveEmails(Emails) > 0 Then
            MessageBox.Show("Data Saved")
        End If

    End Sub

    Private Sub EmailSettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Emails = EmailsClass.GetEmails
        EmailsDataGridView.AutoGenerateColumns = False
        EmailsDataGridView.DataSource = Emails.Tables(0)
    End Sub
End Class
