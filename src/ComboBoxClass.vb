''' <summary>
''' Fills combo boxes with master lists.
''' </summary>
Public Class ComboBoxClass

    ''' <summary>
    ''' Binds the fee list: SelectedItem is a FeeMasterClass_Properties and SelectedValue its Id.
    ''' </summary>
    Public Shared Sub FeeNames(ByVal FeeComboBox As ComboBox)
        FeeComboBox.DataSource = FeeMasterClass.GetFeeList()
        FeeComboBox.DisplayMember = "FeeName"
        FeeComboBox.ValueMember = "Id"
    End Sub

End Class
