''' <summary>
''' Edits the stored starting receipt number and receipt format. Load fetches the current record
''' from ReceiptNoClass.GetReceipt and preselects the matching format. The click checks, in order,
''' that a format is selected, that the number box is filled and that it is numeric. It then saves
''' through ReceiptNoClass.Modify and closes the form only if a row was changed.
''' </summary>
Public Class FeeSettingsForm

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ReceiptFormatListView.SelectedItems.Count = 0 Then
            MessageBox.Show("Receipt Format should be selected")
        Else
            If ReceiptNoTextBox.Text = String.Empty Then
                MessageBox.Show("Starting Receipt No should be filled")
            Else
                Dim startNo As Integer
                ' Input such as "12a" or a value beyond Int32 range fails here and is never saved.
                If Not Integer.TryParse(ReceiptNoTextBox.Text, startNo) Then
                    MessageBox.Show("Starting Receipt No should be a number")
                    Return
                End If
                Dim myrececiptno As New ReceiptNoClass_Properties
                ' Only text that parses as an Int32 reaches here.
                myrececiptno.feereceiptype = startNo
                ' Index 0 is safe because the selection count was checked above; only the first
                ' selected item is used.
                myrececiptno.receiptFormat = ReceiptFormatListView.SelectedItems(0).Text
                Dim RowCount As Integer = ReceiptNoClass.Modify(myrececiptno)
                ' If Modify reports zero rows, the form stays open without any message.
                If RowCount > 0 Then
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub FeeSettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myrreceiptno As ReceiptNoClass_Properties = ReceiptNoClass.GetReceipt
        ReceiptNoTextBox.Text = myrreceiptno.feereceiptype


        Dim item As ListViewItem
        For Each item In ReceiptFormatListView.Items
            ' The match is exact text; if nothing matches, no item is selected, and saving is
            ' refused until one is chosen.
            If item.Text = myrreceiptno.receiptFormat Then
                item.Selected = True
            End If
        Next

    End Sub
End Class
