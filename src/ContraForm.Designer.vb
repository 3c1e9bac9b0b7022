<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContraForm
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
        Me.TransDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.label4 = New System.Windows.Forms.Label
        Me.JVNoTextBox = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.SubHeadListView = New System.Windows.Forms.ListView
        Me.SubAccountCol = New System.Windows.Forms.ColumnHeader
        Me.IdCol = New System.Windows.Forms.ColumnHeader
        Me.TotalCreditTextBox = New System.Windows.Forms.TextBox
        Me.label10 = New System.Windows.Forms.Label
        Me.TotalDebitTextBox = New System.Windows.Forms.TextBox
        Me.label8 = New System.Windows.Forms.Label
        Me.AccountsDataGridView = New System.Windows.Forms.DataGridView
        Me.HeadAccount = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.SubHeadAccount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Details = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Debit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Credit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubHeadId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NarrationTextBox = New System.Windows.Forms.TextBox
        Me.label15 = New System.Windows.Forms.Label
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.SearchButton = New System.Windows.Forms.Button
        Me.ClearButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        CType(Me.AccountsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TransDateTimePicker
        '
        Me.TransDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TransDateTimePicker.Location = New System.Drawing.Point(157, 47)
        Me.TransDateTimePicker.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TransDateTimePicker.Name = "TransDateTimePicker"
        Me.TransDateTimePicker.Size = New System.Drawing.Size(126, 22)
        Me.TransDateTimePicker.TabIndex = 3
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.Color.Transparent
        Me.label4.ForeColor = System.Drawing.Color.Black
        Me.label4.Location = New System.Drawing.Point(13, 50)
        Me.label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(114, 16)
        Me.label4.TabIndex = 2
        Me.label4.Text = "Transaction Date:"
        '
        'JVNoTextBox
        '
        Me.JVNoTextBox.Enabled = False
        Me.JVNoTextBox.Location = New System.Drawing.Point(157, 17)
        Me.JVNoTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.JVNoTextBox.Name = "JVNoTextBox"
        Me.JVNoTextBox.Size = New System.Drawing.Size(126, 22)
        Me.JVNoTextBox.TabIndex = 1
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(13, 20)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(74, 16)
        Me.label3.TabIndex = 0
        Me.label3.Text = "Contra. No:"
        '
        'SubHeadListView
        '
        Me.SubHeadListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SubAccountCol, Me.IdCol})
        Me.SubHeadListView.FullRowSelect = True
        Me.SubHeadListView.Location = New System.Drawing.Point(185, 135)
        Me.SubHeadListView.Name = "SubHeadListView"
        Me.SubHeadListView.Size = New System.Drawing.Size(292, 142)
        Me.SubHeadListView.TabIndex = 5
        Me.SubHeadListView.UseCompatibleStateImageBehavior = False
        Me.SubHeadListView.View = System.Windows.Forms.View.Details
        Me.SubHeadListView.Visible = False
        '
        'SubAccountCol
        '
        Me.SubAccountCol.Text = "Sub Head of A/c"
        Me.SubAccountCol.Width = 226
        '
        'IdCol
        '
        Me.IdCol.Text = "Id"
        Me.IdCol.Width = 40
        '
        'TotalCreditTextBox
        '
        Me.TotalCreditTextBox.Enabled = False
        Me.TotalCreditTextBox.Location = New System.Drawing.Point(157, 357)
        Me.TotalCreditTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TotalCreditTextBox.Name = "TotalCreditTextBox"
        Me.TotalCreditTextBox.Size = New System.Drawing.Size(126, 22)
        Me.TotalCreditTextBox.TabIndex = 11
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.BackColor = System.Drawing.Color.Transparent
        Me.label10.ForeColor = System.Drawing.Color.Black
        Me.label10.Location = New System.Drawing.Point(13, 360)
        Me.label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(80, 16)
        Me.label10.TabIndex = 10
        Me.label10.Text = "Total Credit:"
        '
        'TotalDebitTextBox
        '
        Me.TotalDebitTextBox.Enabled = False
        Me.TotalDebitTextBox.Location = New System.Drawing.Point(157, 327)
        Me.TotalDebitTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TotalDebitTextBox.Name = "TotalDebitTextBox"
        Me.TotalDebitTextBox.Size = New System.Drawing.Size(126, 22)
        Me.TotalDebitTextBox.TabIndex = 9
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.BackColor = System.Drawing.Color.Transparent
        Me.label8.ForeColor = System.Drawing.Color.Black
        Me.label8.Location = New System.Drawing.Point(13, 330)
        Me.label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(77, 16)
        Me.label8.TabIndex = 8
        Me.label8.Text = "Total Debit:"
        '
        'AccountsDataGridView
        '
        Me.AccountsDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AccountsDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.AccountsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AccountsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HeadAccount, Me.SubHeadAccount, Me.Details, Me.Debit, Me.Credit, Me.SubHeadId})
        Me.AccountsDataGridView.GridColor = System.Drawing.SystemColors.Window
        Me.AccountsDataGridView.Location = New System.Drawing.Point(16, 85)
        Me.AccountsDataGridView.Margin = New System.Windows.Forms.Padding(3, 12, 3, 12)
        Me.AccountsDataGridView.Name = "AccountsDataGridView"
        Me.AccountsDataGridView.RowHeadersWidth = 21
        Me.AccountsDataGridView.Size = New System.Drawing.Size(512, 174)
        Me.AccountsDataGridView.TabIndex = 4
        '
        'HeadAccount
        '
        Me.HeadAccount.DataPropertyName = "HeadAccount"
        Me.HeadAccount.HeaderText = "Head of A/c"
        Me.HeadAccount.Name = "HeadAccount"
        Me.HeadAccount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HeadAccount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.HeadAccount.Width = 150
        '
        'SubHeadAccount
        '
        Me.SubHeadAccount.DataPropertyName = "SubHeadAccount"
        Me.SubHeadAccount.HeaderText = "Sub Head of A/c"
        Me.SubHeadAccount.Name = "SubHeadAccount"
        Me.SubHeadAccount.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SubHeadAccount.Width = 150
        '
        'Details
        '
        Me.Details.DataPropertyName = "Details"
        Me.Details.HeaderText = "Details"
        Me.Details.Name = "Details"
        Me.Details.Visible = False
        '
        'Debit
        '
        Me.Debit.DataPropertyName = "Debit"
        Me.Debit.HeaderText = "Debit"
        Me.Debit.Name = "Debit"
        Me.Debit.Width = 80
        '
        'Credit
        '
        Me.Credit.DataPropertyName = "Credit"
        Me.Credit.HeaderText = "Credit"
        Me.Credit.Name = "Credit"
        Me.Credit.Width = 80
        '
        'SubHeadId
        '
        Me.SubHeadId.DataPropertyName = "SubHeadId"
        Me.SubHeadId.HeaderText = "SubHeadId"
        Me.SubHeadId.Name = "SubHeadId"
        Me.SubHeadId.Visible = False
        '
        'NarrationTextBox
        '
        Me.NarrationTextBox.Location = New System.Drawing.Point(157, 275)
        Me.NarrationTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.NarrationTextBox.Multiline = True
        Me.NarrationTextBox.Name = "NarrationTextBox"
        Me.NarrationTextBox.Size = New System.Drawing.Size(209, 44)
        Me.NarrationTextBox.TabIndex = 7
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.BackColor = System.Drawing.Color.Transparent
        Me.label15.ForeColor = System.Drawing.Color.Black
        Me.label15.Location = New System.Drawing.Point(13, 278)
        Me.label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(66, 16)
        Me.label15.TabIndex = 6
        Me.label15.Text = "Narration:"
        '
        'MessageLabel
        '
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Location = New System.Drawing.Point(22, 431)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(0, 16)
        Me.MessageLabel.TabIndex = 15
        '
        'SearchButton
        '
        Me.SearchButton.Location = New System.Drawing.Point(308, 396)
        Me.SearchButton.Name = "SearchButton"
        Me.SearchButton.Size = New System.Drawing.Size(75, 23)
        Me.SearchButton.TabIndex = 14
        Me.SearchButton.Text = "Search"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(238, 396)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(64, 23)
        Me.ClearButton.TabIndex = 13
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(157, 396)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 12
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'ContraForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(546, 470)
        Me.Controls.Add(Me.SearchButton)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.SubHeadListView)
        Me.Controls.Add(Me.TotalCreditTextBox)
        Me.Controls.Add(Me.label10)
        Me.Controls.Add(Me.TotalDebitTextBox)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.AccountsDataGridView)
        Me.Controls.Add(Me.NarrationTextBox)
        Me.Controls.Add(Me.label15)
        Me.Controls.Add(Me.TransDateTimePicker)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.JVNoTextBox)
        Me.Controls.Add(Me.label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ContraForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contra"
        CType(Me.AccountsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TransDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents JVNoTextBox As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents SubHeadListView As System.Windows.Forms.ListView
    Private WithEvents SubAccountCol As System.Windows.Forms.ColumnHeader
    Private WithEvents IdCol As System.Windows.Forms.ColumnHeader
    Private WithEvents TotalCreditTextBox As System.Windows.Forms.TextBox
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents TotalDebitTextBox As System.Windows.Forms.TextBox
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents AccountsDataGridView As System.Windows.Forms.DataGridView
    Private WithEvents NarrationTextBox As System.Windows.Forms.TextBox
    Private WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents HeadAccount As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents SubHeadAccount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Credit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubHeadId As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
