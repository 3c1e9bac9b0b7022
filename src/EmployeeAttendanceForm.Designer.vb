<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmployeeAttendanceForm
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
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.EmployeesDataGridView = New System.Windows.Forms.DataGridView()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmpId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmpName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AM_LeaveType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PM_LeaveType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        CType(Me.EmployeesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TypeComboBox
        '
        Me.TypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Items.AddRange(New Object() {"High School", "Primary School", "Kinder Garden", "All"})
        Me.TypeComboBox.Location = New System.Drawing.Point(57, 11)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(141, 24)
        Me.TypeComboBox.TabIndex = 76
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(15, 14)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(36, 15)
        Me.Label30.TabIndex = 75
        Me.Label30.Text = "Type:"
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tDateTimePicker.Location = New System.Drawing.Point(252, 12)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.Size = New System.Drawing.Size(116, 22)
        Me.tDateTimePicker.TabIndex = 78
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(210, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(36, 15)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Date:"
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(374, 11)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(64, 23)
        Me.ShowButton.TabIndex = 81
        Me.ShowButton.Text = "&Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'EmployeesDataGridView
        '
        Me.EmployeesDataGridView.AllowUserToAddRows = False
        Me.EmployeesDataGridView.AllowUserToDeleteRows = False
        Me.EmployeesDataGridView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EmployeesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EmployeesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.EmpId, Me.EmpName, Me.AM, Me.PM, Me.AM_LeaveType, Me.PM_LeaveType})
        Me.EmployeesDataGridView.Location = New System.Drawing.Point(18, 48)
        Me.EmployeesDataGridView.Name = "EmployeesDataGridView"
        Me.EmployeesDataGridView.Size = New System.Drawing.Size(611, 385)
        Me.EmployeesDataGridView.TabIndex = 82
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(554, 439)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 83
        Me.SaveButton.Text = "S&ave"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(18, 439)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(140, 23)
        Me.DeleteButton.TabIndex = 84
        Me.DeleteButton.Text = "&Delete Entire Day"
        Me.DeleteButton.UseVisualStyleBackColor = True
        Me.DeleteButton.Visible = False
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.ReadOnly = True
        Me.Id.Visible = False
        '
        'EmpId
        '
        Me.EmpId.DataPropertyName = "EmpId"
        Me.EmpId.HeaderText = "EmpId"
        Me.EmpId.Name = "EmpId"
        Me.EmpId.ReadOnly = True
        Me.EmpId.Width = 70
        '
        'EmpName
        '
        Me.EmpName.DataPropertyName = "EmpName"
        Me.EmpName.HeaderText = "Name"
        Me.EmpName.Name = "EmpName"
        Me.EmpName.ReadOnly = True
        Me.EmpName.Width = 150
        '
        'AM
        '
        Me.AM.DataPropertyName = "AM"
        Me.AM.FalseValue = "N"
        Me.AM.HeaderText = "AM"
        Me.AM.Name = "AM"
        Me.AM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.AM.TrueValue = "Y"
        Me.AM.Width = 60
        '
        'PM
        '
        Me.PM.DataPropertyName = "PM"
        Me.PM.FalseValue = "N"
        Me.PM.HeaderText = "PM"
        Me.PM.Name = "PM"
        Me.PM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PM.TrueValue = "Y"
        Me.PM.Width = 60
        '
        'AM_LeaveType
        '
        Me.AM_LeaveType.DataPropertyName = "AM_LeaveType"
        Me.AM_LeaveType.HeaderText = "AM.Leave"
        Me.AM_LeaveType.Name = "AM_LeaveType"
        Me.AM_LeaveType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AM_LeaveType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'PM_LeaveType
        '
        Me.PM_LeaveType.DataPropertyName = "PM_LeaveType"
        Me.PM_LeaveType.HeaderText = "PM.Leave"
        Me.PM_LeaveType.Items.AddRange(New Object() {"Loss of Pay", "Casual Leave", "Sick Leave", "Earned Leave", "No Leave"})
        Me.PM_LeaveType.Name = "PM_LeaveType"
        Me.PM_LeaveType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PM_LeaveType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'EmployeeAttendanceForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(646, 476)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.EmployeesDataGridView)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.tDateTimePicker)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TypeComboBox)
        Me.Controls.Add(Me.Label30)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmployeeAttendanceForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Attendance"
        CType(Me.EmployeesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents EmployeesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AM_LeaveType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents PM_LeaveType As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
