<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StoresForm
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
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.StoreIdTextBox = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.ItemsDataGridView = New System.Windows.Forms.DataGridView
        Me.trans_id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.itemCode = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.qty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.amount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.fsButton1 = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.TaxTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.DiscountTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.BillAmountTextBox = New NumericControl.NumericTextBox(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.RemarksTextBox = New System.Windows.Forms.TextBox
        Me.AdmNoTextBox = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.LedgerAccountComboBox = New System.Windows.Forms.ComboBox
        Me.CashAccountComboBox = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        CType(Me.ItemsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tDateTimePicker.Location = New System.Drawing.Point(120, 52)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.Size = New System.Drawing.Size(131, 22)
        Me.tDateTimePicker.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(13, 55)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Date:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(264, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Adm.No(s):"
        '
        'StoreIdTextBox
        '
        Me.StoreIdTextBox.Enabled = False
        Me.StoreIdTextBox.Location = New System.Drawing.Point(120, 16)
        Me.StoreIdTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.StoreIdTextBox.Name = "StoreIdTextBox"
        Me.StoreIdTextBox.Size = New System.Drawing.Size(131, 22)
        Me.StoreIdTextBox.TabIndex = 1
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(13, 19)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(57, 16)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Store Id:"
        '
        'ItemsDataGridView
        '
        Me.ItemsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ItemsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.trans_id, Me.itemCode, Me.qty, Me.rate, Me.amount})
        Me.ItemsDataGridView.Location = New System.Drawing.Point(16, 122)
        Me.ItemsDataGridView.Name = "ItemsDataGridView"
        Me.ItemsDataGridView.Size = New System.Drawing.Size(571, 183)
        Me.ItemsDataGridView.TabIndex = 10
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
        Me.itemCode.Width = 250
        '
        'qty
        '
        Me.qty.DataPropertyName = "qty"
        Me.qty.HeaderText = "Qty"
        Me.qty.Name = "qty"
        Me.qty.Width = 80
        '
        'rate
        '
        Me.rate.DataPropertyName = "rate"
        Me.rate.HeaderText = "Rate"
        Me.rate.Name = "rate"
        Me.rate.Width = 80
        '
        'amount
        '
        Me.amount.DataPropertyName = "amount"
        Me.amount.HeaderText = "Amount"
        Me.amount.Name = "amount"
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(22, 428)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 22
        '
        'fsButton1
        '
        Me.fsButton1.Location = New System.Drawing.Point(257, 393)
        Me.fsButton1.Name = "fsButton1"
        Me.fsButton1.Size = New System.Drawing.Size(75, 23)
        Me.fsButton1.TabIndex = 21
        Me.fsButton1.Text = "Search"
        Me.fsButton1.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(183, 393)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(68, 23)
        Me.ClearButton.TabIndex = 20
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(102, 393)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 19
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'TaxTextBox
        '
        Me.TaxTextBox.AllowDecimal = False
        Me.TaxTextBox.Location = New System.Drawing.Point(54, 320)
        Me.TaxTextBox.Name = "TaxTextBox"
        Me.TaxTextBox.Size = New System.Drawing.Size(75, 22)
        Me.TaxTextBox.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(13, 323)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Tax:"
        '
        'DiscountTextBox
        '
        Me.DiscountTextBox.AllowDecimal = False
        Me.DiscountTextBox.Location = New System.Drawing.Point(210, 320)
        Me.DiscountTextBox.Name = "DiscountTextBox"
        Me.DiscountTextBox.Size = New System.Drawing.Size(75, 22)
        Me.DiscountTextBox.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(140, 323)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Discount:"
        '
        'BillAmountTextBox
        '
        Me.BillAmountTextBox.AllowDecimal = False
        Me.BillAmountTextBox.Enabled = False
        Me.BillAmountTextBox.Location = New System.Drawing.Point(379, 320)
        Me.BillAmountTextBox.Name = "BillAmountTextBox"
        Me.BillAmountTextBox.Size = New System.Drawing.Size(139, 22)
        Me.BillAmountTextBox.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(295, 323)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Bill Amount:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(13, 362)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Remarks:"
        '
        'RemarksTextBox
        '
        Me.RemarksTextBox.Location = New System.Drawing.Point(102, 356)
        Me.RemarksTextBox.Name = "RemarksTextBox"
        Me.RemarksTextBox.Size = New System.Drawing.Size(416, 22)
        Me.RemarksTextBox.TabIndex = 18
        '
        'AdmNoTextBox
        '
        Me.AdmNoTextBox.Location = New System.Drawing.Point(371, 16)
        Me.AdmNoTextBox.Name = "AdmNoTextBox"
        Me.AdmNoTextBox.Size = New System.Drawing.Size(216, 22)
        Me.AdmNoTextBox.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(13, 89)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 16)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Ledger Account:"
        '
        'LedgerAccountComboBox
        '
        Me.LedgerAccountComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LedgerAccountComboBox.FormattingEnabled = True
        Me.LedgerAccountComboBox.Location = New System.Drawing.Point(120, 86)
        Me.LedgerAccountComboBox.Name = "LedgerAccountComboBox"
        Me.LedgerAccountComboBox.Size = New System.Drawing.Size(212, 24)
        Me.LedgerAccountComboBox.TabIndex = 9
        '
        'CashAccountComboBox
        '
        Me.CashAccountComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CashAccountComboBox.FormattingEnabled = True
        Me.CashAccountComboBox.Location = New System.Drawing.Point(371, 52)
        Me.CashAccountComboBox.Name = "CashAccountComboBox"
        Me.CashAccountComboBox.Size = New System.Drawing.Size(216, 24)
        Me.CashAccountComboBox.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(264, 55)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Cash Account:"
        '
        'StoresForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(605, 465)
        Me.Controls.Add(Me.CashAccountComboBox)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LedgerAccountComboBox)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.AdmNoTextBox)
        Me.Controls.Add(Me.RemarksTextBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BillAmountTextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DiscountTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.fsButton1)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.TaxTextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ItemsDataGridView)
        Me.Controls.Add(Me.tDateTimePicker)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StoreIdTextBox)
        Me.Controls.Add(Me.label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StoresForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stores"
        CType(Me.ItemsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents StoreIdTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents ItemsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents fsButton1 As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents TaxTextBox As NumericControl.NumericTextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DiscountTextBox As NumericControl.NumericTextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BillAmountTextBox As NumericControl.NumericTextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RemarksTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AdmNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents trans_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents itemCode As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LedgerAccountComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CashAccountComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label9 As System.Windows.Forms.Label
End Class
