<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConsolidatedFeeForm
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
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.FeesDataGridView = New System.Windows.Forms.DataGridView()
        Me.ClassName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FeeType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToBeReceivedFees = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReceivedFees = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PendingFees = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromMonthPicker = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToMonthPicker = New System.Windows.Forms.DateTimePicker()
        Me.PrintButton = New System.Windows.Forms.Button()
        CType(Me.FeesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.FormattingEnabled = True
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(115, 5)
        Me.AcademicYearComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(121, 24)
        Me.AcademicYearComboBox.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Academic Year:"
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(584, 7)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(58, 23)
        Me.ShowButton.TabIndex = 32
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'FeesDataGridView
        '
        Me.FeesDataGridView.AllowUserToAddRows = False
        Me.FeesDataGridView.AllowUserToDeleteRows = False
        Me.FeesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FeesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClassName, Me.FeeType, Me.ToBeReceivedFees, Me.ReceivedFees, Me.PendingFees})
        Me.FeesDataGridView.Location = New System.Drawing.Point(12, 35)
        Me.FeesDataGridView.Name = "FeesDataGridView"
        Me.FeesDataGridView.ReadOnly = True
        Me.FeesDataGridView.Size = New System.Drawing.Size(709, 512)
        Me.FeesDataGridView.TabIndex = 35
        '
        'ClassName
        '
        Me.ClassName.DataPropertyName = "Class"
        Me.ClassName.HeaderText = "Class"
        Me.ClassName.Name = "ClassName"
        Me.ClassName.ReadOnly = True
        '
        'FeeType
        '
        Me.FeeType.DataPropertyName = "FeeType"
        Me.FeeType.HeaderText = "Fee Type"
        Me.FeeType.Name = "FeeType"
        Me.FeeType.ReadOnly = True
        Me.FeeType.Width = 170
        '
        'ToBeReceivedFees
        '
        Me.ToBeReceivedFees.DataPropertyName = "ToBeReceivedFees"
        Me.ToBeReceivedFees.HeaderText = "To Be Rec.Fees"
        Me.ToBeReceivedFees.Name = "ToBeReceivedFees"
        Me.ToBeReceivedFees.ReadOnly = True
        Me.ToBeReceivedFees.Width = 150
        '
        'ReceivedFees
        '
        Me.ReceivedFees.DataPropertyName = "ReceivedFees"
        Me.ReceivedFees.HeaderText = "Rec.Fees"
        Me.ReceivedFees.Name = "ReceivedFees"
        Me.ReceivedFees.ReadOnly = True
        Me.ReceivedFees.Width = 120
        '
        'PendingFees
        '
        Me.PendingFees.DataPropertyName = "PendingFees"
        Me.PendingFees.HeaderText = "Pending.Fees"
        Me.PendingFees.Name = "PendingFees"
        Me.PendingFees.ReadOnly = True
        '
        'FromMonthPicker
        '
        Me.FromMonthPicker.CustomFormat = "MMM-yyyy"
        Me.FromMonthPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromMonthPicker.Location = New System.Drawing.Point(327, 7)
        Me.FromMonthPicker.Name = "FromMonthPicker"
        Me.FromMonthPicker.Size = New System.Drawing.Size(87, 22)
        Me.FromMonthPicker.TabIndex = 36
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(246, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 16)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "From Month:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(422, 10)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "To Month:"
        '
        'ToMonthPicker
        '
        Me.ToMonthPicker.CustomFormat = "MMM-yyyy"
        Me.ToMonthPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ToMonthPicker.Location = New System.Drawing.Point(490, 7)
        Me.ToMonthPicker.Name = "ToMonthPicker"
        Me.ToMonthPicker.Size = New System.Drawing.Size(87, 22)
        Me.ToMonthPicker.TabIndex = 38
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(647, 7)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(58, 23)
        Me.PrintButton.TabIndex = 40
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'ConsolidatedFeeForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(734, 568)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToMonthPicker)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FromMonthPicker)
        Me.Controls.Add(Me.FeesDataGridView)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConsolidatedFeeForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONSOLIDATED FEE STATEMENT"
        CType(Me.FeesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents FeesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ClassName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FeeType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToBeReceivedFees As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceivedFees As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PendingFees As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromMonthPicker As System.Windows.Forms.DateTimePicker
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToMonthPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents PrintButton As System.Windows.Forms.Button
End Class
