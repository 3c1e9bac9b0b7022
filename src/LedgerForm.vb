''' <summary>
''' Lets the user pick a sub-head account and a date range, runs the ledger routine for that
''' account, then shows the Report.txt file from the application folder as plain text.
''' </summary>
Public Class LedgerForm
    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        ' CInt of SelectedValue depends on Load having bound the combo with SHNo as the value
        ' member.
        LedgerClass.Ledger_Date_Vochers_Add_In_Listview(CInt(AccountComboBox.SelectedValue), AccountComboBox.Text, FromDateTimePicker.Value, ToDateTimePicker.Value)
        ReportEditor.LoadFile(Application.StartupPath + "\Report.txt", RichTextBoxStreamType.PlainText)
    End Sub

    Private Sub LedgerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SHeads As List(Of SubHeads_Properties)
        SHeads = SubHeadsClass.GetSubHeadsAll()
        AccountComboBox.DataSource = SHeads
        AccountComboBox.DisplayMember = "SHName"
        AccountComboBox.ValueMember = "SHNo"
    End Sub
End Class
