<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DayBookForm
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
        Me.ShowButton = New System.Windows.Forms.Button
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.label1 = New System.Windows.Forms.Label
        Me.DayBookDataGridView = New System.Windows.Forms.DataGridView
        Me.AccountName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Narration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.transNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.transType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Debit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Credit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PrintButton = New System.Windows.Forms.Button
        CType(Me.DayBookDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(173, 12)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(67, 23)
        Me.ShowButton.TabIndex = 58
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tDateTimePicker.Location = New System.Drawing.Point(55, 12)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.Size = New System.Drawing.Size(105, 22)
        Me.tDateTimePicker.TabIndex = 57
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Location = New System.Drawing.Point(9, 15)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(40, 16)
        Me.label1.TabIndex = 56
        Me.label1.Text = "Date:"
        '
        'DayBookDataGridView
        '
        Me.DayBookDataGridView.AllowUserToAddRows = False
        Me.DayBookDataGridView.AllowUserToDeleteRows = False
        Me.DayBookDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DayBookDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AccountName, Me.Narration, Me.transNo, Me.transType, Me.Debit, Me.Credit})
        Me.DayBookDataGridView.Location = New System.Drawing.Point(12, 47)
        Me.DayBookDataGridView.Name = "DayBookDataGridView"
        Me.DayBookDataGridView.ReadOnly = True
        Me.DayBookDataGridView.Size = New System.Drawing.Size(725, 327)
        Me.DayBookDataGridView.TabIndex = 59
        '
        'AccountName
        '
        Me.AccountName.DataPropertyName = "AccountName"
        Me.AccountName.HeaderText = "AccountName"
        Me.AccountName.Name = "AccountName"
        Me.AccountName.ReadOnly = True
        Me.AccountName.Width = 150
        '
        'Narration
        '
        Me.Narration.DataPropertyName = "Narration"
        Me.Narration.HeaderText = "Narration"
        Me.Narration.Name = "Narration"
        Me.Narration.ReadOnly = True
        Me.Narration.Width = 200
        '
        'transNo
        '
        Me.transNo.DataPropertyName = "transNo"
        Me.transNo.HeaderText = "Voch.No"
        Me.transNo.Name = "transNo"
        Me.transNo.ReadOnly = True
        Me.transNo.Width = 70
        '
        'transType
        '
        Me.transType.DataPropertyName = "transType"
        Me.transType.HeaderText = "Voch.Type"
        Me.transType.Name = "transType"
        Me.transType.ReadOnly = True
        '
        'Debit
        '
        Me.Debit.DataPropertyName = "Debit"
        Me.Debit.HeaderText = "Debit"
        Me.Debit.Name = "Debit"
        Me.Debit.ReadOnly = True
        Me.Debit.Width = 70
        '
        'Credit
        '
        Me.Credit.DataPropertyName = "Credit"
        Me.Credit.HeaderText = "Credit"
        Me.Credit.Name = "Credit"
        Me.Credit.ReadOnly = True
        Me.Credit.Width = 70
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(246, 11)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(67, 23)
        Me.PrintButton.TabIndex = 60
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'DayBookForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(749, 389)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.DayBookDataGridView)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.tDateTimePicker)
        Me.Controls.Add(Me.label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DayBookForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Day Book"
        CType(Me.DayBookDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Private WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents DayBookDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents AccountName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Narration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents transNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents transType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Credit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrintButton As System.Windows.Forms.Button
End Class
