<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmployeeSalaryViewForm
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PaymentMonthComboBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PaymentYearDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.EmpTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.SalaryDataGridView = New System.Windows.Forms.DataGridView()
        Me.EmpId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmpName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Designation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qualification = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DOJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Earnings = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Increments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Deductions = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total_Salary = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.SalaryDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PaymentMonthComboBox
        '
        Me.PaymentMonthComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PaymentMonthComboBox.FormattingEnabled = True
        Me.PaymentMonthComboBox.Location = New System.Drawing.Point(63, 12)
        Me.PaymentMonthComboBox.Name = "PaymentMonthComboBox"
        Me.PaymentMonthComboBox.Size = New System.Drawing.Size(130, 24)
        Me.PaymentMonthComboBox.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Month:"
        '
        'PaymentYearDateTimePicker
        '
        Me.PaymentYearDateTimePicker.CustomFormat = "yyyy"
        Me.PaymentYearDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.PaymentYearDateTimePicker.Location = New System.Drawing.Point(256, 12)
        Me.PaymentYearDateTimePicker.Name = "PaymentYearDateTimePicker"
        Me.PaymentYearDateTimePicker.Size = New System.Drawing.Size(65, 22)
        Me.PaymentYearDateTimePicker.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(210, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Year:"
        '
        'EmpTypeComboBox
        '
        Me.EmpTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmpTypeComboBox.FormattingEnabled = True
        Me.EmpTypeComboBox.Items.AddRange(New Object() {"High School", "Primary School", "Kinder Garden", "All"})
        Me.EmpTypeComboBox.Location = New System.Drawing.Point(386, 12)
        Me.EmpTypeComboBox.Name = "EmpTypeComboBox"
        Me.EmpTypeComboBox.Size = New System.Drawing.Size(122, 24)
        Me.EmpTypeComboBox.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(337, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Type:"
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(520, 12)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(60, 24)
        Me.ShowButton.TabIndex = 14
        Me.ShowButton.Text = "&Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'SalaryDataGridView
        '
        Me.SalaryDataGridView.AllowUserToAddRows = False
        Me.SalaryDataGridView.AllowUserToDeleteRows = False
        Me.SalaryDataGridView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SalaryDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SalaryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EmpId, Me.EmpName, Me.Designation, Me.Qualification, Me.DOJ, Me.Earnings, Me.Increments, Me.Deductions, Me.LOP, Me.Total_Salary})
        Me.SalaryDataGridView.Location = New System.Drawing.Point(13, 49)
        Me.SalaryDataGridView.Name = "SalaryDataGridView"
        Me.SalaryDataGridView.ReadOnly = True
        Me.SalaryDataGridView.Size = New System.Drawing.Size(907, 371)
        Me.SalaryDataGridView.TabIndex = 15
        '
        'EmpId
        '
        Me.EmpId.DataPropertyName = "EmpId"
        Me.EmpId.HeaderText = "EmpId"
        Me.EmpId.Name = "EmpId"
        Me.EmpId.ReadOnly = True
        Me.EmpId.Width = 60
        '
        'EmpName
        '
        Me.EmpName.DataPropertyName = "EmpName"
        Me.EmpName.HeaderText = "Name"
        Me.EmpName.Name = "EmpName"
        Me.EmpName.ReadOnly = True
        Me.EmpName.Width = 130
        '
        'Designation
        '
        Me.Designation.DataPropertyName = "Designation"
        Me.Designation.HeaderText = "Designation"
        Me.Designation.Name = "Designation"
        Me.Designation.ReadOnly = True
        Me.Designation.Width = 90
        '
        'Qualification
        '
        Me.Qualification.DataPropertyName = "Qualification"
        Me.Qualification.HeaderText = "Qualification"
        Me.Qualification.Name = "Qualification"
        Me.Qualification.ReadOnly = True
        Me.Qualification.Width = 90
        '
        'DOJ
        '
        Me.DOJ.DataPropertyName = "DOJ"
        Me.DOJ.HeaderText = "DOJ"
        Me.DOJ.Name = "DOJ"
        Me.DOJ.ReadOnly = True
        Me.DOJ.Width = 80
        '
        'Earnings
        '
        Me.Earnings.DataPropertyName = "Earnings"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Earnings.DefaultCellStyle = DataGridViewCellStyle6
        Me.Earnings.HeaderText = "Earnings"
        Me.Earnings.Name = "Earnings"
        Me.Earnings.ReadOnly = True
        Me.Earnings.Width = 70
        '
        'Increments
        '
        Me.Increments.DataPropertyName = "IncrementAmount"
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Increments.DefaultCellStyle = DataGridViewCellStyle7
        Me.Increments.HeaderText = "Increments"
        Me.Increments.Name = "Increments"
        Me.Increments.ReadOnly = True
        Me.Increments.Width = 80
        '
        'Deductions
        '
        Me.Deductions.DataPropertyName = "Deductions"
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Deductions.DefaultCellStyle = DataGridViewCellStyle8
        Me.Deductions.HeaderText = "Deductions"
        Me.Deductions.Name = "Deductions"
        Me.Deductions.ReadOnly = True
        Me.Deductions.Width = 80
        '
        'LOP
        '
        Me.LOP.DataPropertyName = "LOP"
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.LOP.DefaultCellStyle = DataGridViewCellStyle9
        Me.LOP.HeaderText = "LOP"
        Me.LOP.Name = "LOP"
        Me.LOP.ReadOnly = True
        Me.LOP.Width = 60
        '
        'Total_Salary
        '
        Me.Total_Salary.DataPropertyName = "Net_Salary"
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Total_Salary.DefaultCellStyle = DataGridViewCellStyle10
        Me.Total_Salary.HeaderText = "Net.Salary"
        Me.Total_Salary.Name = "Total_Salary"
        Me.Total_Salary.ReadOnly = True
        '
        'EmployeeSalaryViewForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(932, 432)
        Me.Controls.Add(Me.SalaryDataGridView)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.EmpTypeComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PaymentYearDateTimePicker)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PaymentMonthComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmployeeSalaryViewForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employees Salary View"
        CType(Me.SalaryDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PaymentMonthComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PaymentYearDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EmpTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents SalaryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents EmpId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Designation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qualification As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Earnings As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Increments As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Deductions As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total_Salary As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
