''' <summary>
''' Lets the user choose either a supplier or a purchase sub-head account, plus a date range, and
''' asks Purchase_MasterClass for the matching purchase report. Load fills both combo boxes, the
''' radio-button handlers enable only the combo box for the checked option, and the Show handler
''' uses that option to pick the report call.
''' </summary>
Public Class PurchaseReportsForm

    Private Sub SupplierRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierRadioButton.CheckedChanged

        ' CheckedChanged also fires on the button being unchecked, so only the newly checked
        ' button sets the combo states.
        If Me.SupplierRadioButton.Checked Then
            Me.SupplierComboBox.Enabled = True
            Me.PurchaseAccountComboBox.Enabled = False
        End If

    End Sub

    Private Sub PurchaseAccountRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseAccountRadioButton.CheckedChanged

        If Me.PurchaseAccountRadioButton.Checked Then
            Me.SupplierComboBox.Enabled = False
            Me.PurchaseAccountComboBox.Enabled = True
        End If

    End Sub

    Private Sub PurchaseReportsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '..Load Supplier.
        Dim ds As DataSet
        ds = Supplier_MasterClass.GetSuppliers()

        ' Only the first table of the returned DataSet is bound.
        Me.SupplierComboBox.DataSource = ds.Tables(0)
        Me.SupplierComboBox.DisplayMember = "supplier_name"
        Me.SupplierComboBox.ValueMember = "supplier_id"


        '..Load Sub Heads. 
        Dim lstPurchseSubHeads As List(Of SubHeads_Properties) = SubHeadsClass.GetSubHeadsListByHead(26)
        Dim objSH As New SubHeads_Properties
        ' An "All" entry with SHNo -1 is appended after the sub-heads of head 26 and preselected
        ' below.
        objSH.SHNo = -1
        objSH.SHName = "All"
        lstPurchseSubHeads.Add(objSH)

        Me.PurchaseAccountComboBox.DataSource = lstPurchseSubHeads
        Me.PurchaseAccountComboBox.DisplayMember = "SHName"
        Me.PurchaseAccountComboBox.ValueMember = "SHNo"
        Me.PurchaseAccountComboBox.SelectedValue = -1

    End Sub

    Private Sub ShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButton.Click

        ' With no supplier selected, the click does nothing.
        If Me.SupplierRadioButton.Checked AndAlso Me.SupplierComboBox.SelectedIndex = -1 Then Exit Sub

        If Me.SupplierRadioButton.Checked Then

            Purchase_MasterClass.PurchaseBySupplier(CInt(Me.SupplierComboBox.SelectedValue), Me.SupplierComboBox.Text, Me.FromDateTimePicker.Value, Me.ToDateTimePicker.Value, Me.StatusLabel, Me.StatusProgressBar)

        ElseIf Me.PurchaseAccountRadioButton.Checked Then

            ' Choosing "All" passes -1 as the account number.
            Purchase_MasterClass.PurchaseByAccount(CInt(Me.PurchaseAccountComboBox.SelectedValue), Me.PurchaseAccountComboBox.Text, Me.FromDateTimePicker.Value, Me.ToDateTimePicker.Value, Me.StatusLabel, Me.StatusProgressBar)

        End If

    End Sub

End Class
