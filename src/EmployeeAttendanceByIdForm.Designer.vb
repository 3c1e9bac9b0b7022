<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmployeeAttendanceByIdForm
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.EmpIdTextBox = New System.Windows.Forms.TextBox
        Me.ToDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.FromDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.ShowButton = New System.Windows.Forms.Button
        Me.AttendanceDataGridView = New System.Windows.Forms.DataGridView
        Me.tDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AM_LeaveType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PM_LeaveType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PickButton = New System.Windows.Forms.Button
        Me.PrintButton = New System.Windows.Forms.Button
        CType(Me.AttendanceDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 15)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Emp Id:"
        '
        'EmpIdTextBox
        '
        Me.EmpIdTextBox.Location = New System.Drawing.Point(67, 15)
        Me.EmpIdTextBox.Name = "EmpIdTextBox"
        Me.EmpIdTextBox.Size = New System.Drawing.Size(61, 22)
        Me.EmpIdTextBox.TabIndex = 86
        '
        'ToDateTimePicker
        '
        Me.ToDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDateTimePicker.Location = New System.Drawing.Point(395, 15)
        Me.ToDateTimePicker.Name = "ToDateTimePicker"
        Me.ToDateTimePicker.Size = New System.Drawing.Size(94, 22)
        Me.ToDateTimePicker.TabIndex = 90
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(336, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(53, 15)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "To Date:"
        '
        'FromDateTimePicker
        '
        Me.FromDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDateTimePicker.Location = New System.Drawing.Point(234, 15)
        Me.FromDateTimePicker.Name = "FromDateTimePicker"
        Me.FromDateTimePicker.Size = New System.Drawing.Size(96, 22)
        Me.FromDateTimePicker.TabIndex = 88
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(160, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(68, 15)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "From Date:"
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(495, 15)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(75, 23)
        Me.ShowButton.TabIndex = 91
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'AttendanceDataGridView
        '
        Me.AttendanceDataGridView.AllowUserToAddRows = False
        Me.AttendanceDataGridView.AllowUserToDeleteRows = False
        Me.AttendanceDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AttendanceDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tDate, Me.AM, Me.PM, Me.AM_LeaveType, Me.PM_LeaveType})
        Me.AttendanceDataGridView.Location = New System.Drawing.Point(15, 55)
        Me.AttendanceDataGridView.Name = "AttendanceDataGridView"
        Me.AttendanceDataGridView.ReadOnly = True
        Me.AttendanceDataGridView.Size = New System.Drawing.Size(505, 415)
        Me.AttendanceDataGridView.TabIndex = 92
        '
        'tDate
        '
        Me.tDate.DataPropertyName = "tDate"
        Me.tDate.HeaderText = "Date"
        Me.tDate.Name = "tDate"
        Me.tDate.ReadOnly = True
        Me.tDate.Width = 120
        '
        'AM
        '
        Me.AM.DataPropertyName = "AM"
        Me.AM.HeaderText = "AM"
        Me.AM.Name = "AM"
        Me.AM.ReadOnly = True
        Me.AM.Width = 60
        '
        'PM
        '
        Me.PM.DataPropertyName = "PM"
        Me.PM.HeaderText = "PM"
        Me.PM.Name = "PM"
        Me.PM.ReadOnly = True
        Me.PM.Width = 60
        '
        'AM_LeaveType
        '
        Me.AM_LeaveType.DataPropertyName = "AM_LeaveType"
        Me.AM_LeaveType.HeaderText = "AM_Leave"
        Me.AM_LeaveType.Name = "AM_LeaveType"
        Me.AM_LeaveType.ReadOnly = True
        '
        'PM_LeaveType
        '
        Me.PM_LeaveType.DataPropertyName = "PM_LeaveType"
        Me.PM_LeaveType.HeaderText = "PM_Leave"
        Me.PM_LeaveType.Name = "PM_LeaveType"
        Me.PM_LeaveType.ReadOnly = True
        '
        'PickButton
        '
        Me.PickButton.Location = New System.Drawing.Point(134, 14)
        Me.PickButton.Name = "PickButton"
        Me.PickButton.Size = New System.Drawing.Size(25, 23)
        Me.PickButton.TabIndex = 93
        Me.PickButton.Text = "..."
        Me.PickButton.UseVisualStyleBackColor = True
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(576, 15)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(75, 23)
        Me.PrintButton.TabIndex = 94
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'EmployeeAttendanceByIdForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(667, 487)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.PickButton)
        Me.Controls.Add(Me.AttendanceDataGridView)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.ToDateTimePicker)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FromDateTimePicker)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.EmpIdTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmployeeAttendanceByIdForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Attendance By Id"
        CType(Me.AttendanceDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EmpIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ToDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FromDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents AttendanceDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents tDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AM_LeaveType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PM_LeaveType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PickButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton As System.Windows.Forms.Button
End Class
