<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PurchaseForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PurchaseIdTextBox = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SupplierComboBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.InvDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.InvNoTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ItemsDataGridView = New System.Windows.Forms.DataGridView
        Me.trans_id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.itemCode = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.qty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label5 = New System.Windows.Forms.Label
        Me.TaxTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.fsButton1 = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.DiscountTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.BillAmountTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.PurchaseComboBox = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        CType(Me.ItemsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PurchaseIdTextBox
        '
        Me.PurchaseIdTextBox.Enabled = False
        Me.PurchaseIdTextBox.Location = New System.Drawing.Point(102, 17)
        Me.PurchaseIdTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PurchaseIdTextBox.Name = "PurchaseIdTextBox"
        Me.PurchaseIdTextBox.Size = New System.Drawing.Size(139, 22)
        Me.PurchaseIdTextBox.TabIndex = 1
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(13, 20)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(82, 16)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Purchase Id:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(264, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Supplier Id:"
        '
        'SupplierComboBox
        '
        Me.SupplierComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SupplierComboBox.FormattingEnabled = True
        Me.SupplierComboBox.Location = New System.Drawing.Point(353, 17)
        Me.SupplierComboBox.Name = "SupplierComboBox"
        Me.SupplierComboBox.Size = New System.Drawing.Size(230, 24)
        Me.SupplierComboBox.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(264, 57)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Inv.Date:"
        '
        'InvDateTimePicker
        '
        Me.InvDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.InvDateTimePicker.Location = New System.Drawing.Point(353, 54)
        Me.InvDateTimePicker.Name = "InvDateTimePicker"
        Me.InvDateTimePicker.Size = New System.Drawing.Size(139, 22)
        Me.InvDateTimePicker.TabIndex = 7
        '
        'InvNoTextBox
        '
        Me.InvNoTextBox.Location = New System.Drawing.Point(102, 54)
        Me.InvNoTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.InvNoTextBox.Name = "InvNoTextBox"
        Me.InvNoTextBox.Size = New System.Drawing.Size(139, 22)
        Me.InvNoTextBox.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(13, 57)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Inv No:"
        '
        'ItemsDataGridView
        '
        Me.ItemsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ItemsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.trans_id, Me.itemCode, Me.qty, Me.rate, Me.Amount})
        Me.ItemsDataGridView.Location = New System.Drawing.Point(16, 97)
        Me.ItemsDataGridView.Name = "ItemsDataGridView"
        Me.ItemsDataGridView.Size = New System.Drawing.Size(476, 211)
        Me.ItemsDataGridView.TabIndex = 8
        '
        'trans_id
        '
        Me.trans_id.DataPropertyName = "trans_id"
        Me.trans_id.HeaderText = "trans_id"
        Me.trans_id.Name = "trans_id"
        Me.trans_id.Visible = False
        '
        'itemCode
        '
        Me.itemCode.DataPropertyName = "itemCode"
        Me.itemCode.HeaderText = "Item Name"
        Me.itemCode.Name = "itemCode"
        Me.itemCode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.itemCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.itemCode.Width = 200
        '
        'qty
        '
        Me.qty.DataPropertyName = "qty"
        Me.qty.HeaderText = "Qty"
        Me.qty.Name = "qty"
        Me.qty.Width = 50
        '
        'rate
        '
        Me.rate.DataPropertyName = "rate"
        Me.rate.HeaderText = "Rate"
        Me.rate.Name = "rate"
        Me.rate.Width = 60
        '
        'Amount
        '
        Me.Amount.DataPropertyName = "amount"
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(13, 326)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Tax:"
        '
        'TaxTextBox
        '
        Me.TaxTextBox.AllowDecimal = False
        Me.TaxTextBox.Location = New System.Drawing.Point(54, 323)
        Me.TaxTextBox.Name = "TaxTextBox"
        Me.TaxTextBox.Size = New System.Drawing.Size(93, 22)
        Me.TaxTextBox.TabIndex = 10
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(22, 439)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 20
        '
        'fsButton1
        '
        Me.fsButton1.Location = New System.Drawing.Point(257, 404)
        Me.fsButton1.Name = "fsButton1"
        Me.fsButton1.Size = New System.Drawing.Size(75, 23)
        Me.fsButton1.TabIndex = 19
        Me.fsButton1.Text = "Search"
        Me.fsButton1.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(183, 404)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(68, 23)
        Me.ClearButton.TabIndex = 18
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(102, 404)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 17
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.AllowDecimal = False
        Me.DiscountTextBox.Location = New System.Drawing.Point(220, 323)
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.Size = New System.Drawing.Size(92, 22)
        Me.DiscountTextBox.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(154, 326)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Discount:"
        '
        'BillAmountTextBox
        '
        Me.BillAmountTextBox.AllowDecimal = False
        Me.BillAmountTextBox.Enabled = False
        Me.BillAmountTextBox.Location = New System.Drawing.Point(403, 323)
        Me.BillAmountTextBox.Name = "BillAmountTextBox"
        Me.BillAmountTextBox.Size = New System.Drawing.Size(89, 22)
        Me.BillAmountTextBox.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(319, 326)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Bill Amount:"
        '
        'PurchaseComboBox
        '
        Me.PurchaseComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PurchaseComboBox.FormattingEnabled = True
        Me.PurchaseComboBox.Location = New System.Drawing.Point(139, 361)
        Me.PurchaseComboBox.Name = "PurchaseComboBox"
        Me.PurchaseComboBox.Size = New System.Drawing.Size(230, 24)
        Me.PurchaseComboBox.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(13, 364)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 16)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Purchase Account:"
        '
        'PurchaseForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(603, 468)
        Me.Controls.Add(Me.PurchaseComboBox)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.BillAmountTextBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DiscountTextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.fsButton1)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.TaxTextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ItemsDataGridView)
        Me.Controls.Add(Me.InvNoTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.InvDateTimePicker)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SupplierComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PurchaseIdTextBox)
        Me.Controls.Add(Me.label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PurchaseForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase"
        CType(Me.ItemsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents PurchaseIdTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SupplierComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents InvDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents InvNoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ItemsDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TaxTextBox As NumericControl.NumericTextBox
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents fsButton1 As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents trans_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents itemCode As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountTextBox As NumericControl.NumericTextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BillAmountTextBox As NumericControl.NumericTextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PurchaseComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label8 As System.Windows.Forms.Label
End Class
