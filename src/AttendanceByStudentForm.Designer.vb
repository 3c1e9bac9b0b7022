<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AttendanceByStudentForm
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AdminNoTextBox = New System.Windows.Forms.TextBox()
        Me.PickButton = New System.Windows.Forms.Button()
        Me.StudentNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AttendanceDataGridView = New System.Windows.Forms.DataGridView()
        Me.tDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Remarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FromDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.ToDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.AbsentsCheckBox = New System.Windows.Forms.CheckBox()
        Me.TotalAbsentLabel = New System.Windows.Forms.Label()
        Me.TotalPresentDaysLabel = New System.Windows.Forms.Label()
        Me.NoofWorkingDaysLabel = New System.Windows.Forms.Label()
        CType(Me.AttendanceDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.FormattingEnabled = True
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(15, 37)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(101, 24)
        Me.AcademicYearComboBox.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Academic Year:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(133, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Admin No:"
        '
        'AdminNoTextBox
        '
        Me.AdminNoTextBox.Location = New System.Drawing.Point(136, 37)
        Me.AdminNoTextBox.Name = "AdminNoTextBox"
        Me.AdminNoTextBox.Size = New System.Drawing.Size(93, 22)
        Me.AdminNoTextBox.TabIndex = 10
        '
        'PickButton
        '
        Me.PickButton.Location = New System.Drawing.Point(235, 36)
        Me.PickButton.Name = "PickButton"
        Me.PickButton.Size = New System.Drawing.Size(26, 23)
        Me.PickButton.TabIndex = 11
        Me.PickButton.Text = "..."
        Me.PickButton.UseVisualStyleBackColor = True
        '
        'StudentNameTextBox
        '
        Me.StudentNameTextBox.Enabled = False
        Me.StudentNameTextBox.Location = New System.Drawing.Point(267, 36)
        Me.StudentNameTextBox.Name = "StudentNameTextBox"
        Me.StudentNameTextBox.Size = New System.Drawing.Size(187, 22)
        Me.StudentNameTextBox.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(264, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Student Name:"
        '
        'AttendanceDataGridView
        '
        Me.AttendanceDataGridView.AllowUserToAddRows = False
        Me.AttendanceDataGridView.AllowUserToDeleteRows = False
        Me.AttendanceDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AttendanceDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tDate, Me.AM, Me.PM, Me.Remarks})
        Me.AttendanceDataGridView.Location = New System.Drawing.Point(15, 115)
        Me.AttendanceDataGridView.Name = "AttendanceDataGridView"
        Me.AttendanceDataGridView.ReadOnly = True
        Me.AttendanceDataGridView.Size = New System.Drawing.Size(422, 354)
        Me.AttendanceDataGridView.TabIndex = 14
        '
        'tDate
        '
        Me.tDate.DataPropertyName = "tDate"
        Me.tDate.HeaderText = "Date"
        Me.tDate.Name = "tDate"
        Me.tDate.ReadOnly = True
        '
        'AM
        '
        Me.AM.DataPropertyName = "AM"
        Me.AM.FalseValue = "N"
        Me.AM.HeaderText = "AM"
        Me.AM.Name = "AM"
        Me.AM.ReadOnly = True
        Me.AM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.AM.TrueValue = "Y"
        '
        'PM
        '
        Me.PM.DataPropertyName = "PM"
        Me.PM.FalseValue = "N"
        Me.PM.HeaderText = "PM"
        Me.PM.Name = "PM"
        Me.PM.ReadOnly = True
        Me.PM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PM.TrueValue = "Y"
        '
        'Remarks
        '
        Me.Remarks.HeaderText = "Remarks"
        Me.Remarks.Name = "Remarks"
        Me.Remarks.ReadOnly = True
        Me.Remarks.Width = 70
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 16)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "From Date:"
        '
        'FromDateTimePicker
        '
        Me.FromDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDateTimePicker.Location = New System.Drawing.Point(15, 85)
        Me.FromDateTimePicker.Name = "FromDateTimePicker"
        Me.FromDateTimePicker.Size = New System.Drawing.Size(101, 22)
        Me.FromDateTimePicker.TabIndex = 16
        '
        'ToDateTimePicker
        '
        Me.ToDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDateTimePicker.Location = New System.Drawing.Point(136, 85)
        Me.ToDateTimePicker.Name = "ToDateTimePicker"
        Me.ToDateTimePicker.Size = New System.Drawing.Size(93, 22)
        Me.ToDateTimePicker.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(133, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 16)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "To Date:"
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(327, 86)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(61, 24)
        Me.ShowButton.TabIndex = 19
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(390, 86)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(61, 24)
        Me.PrintButton.TabIndex = 20
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'AbsentsCheckBox
        '
        Me.AbsentsCheckBox.AutoSize = True
        Me.AbsentsCheckBox.Checked = True
        Me.AbsentsCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AbsentsCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbsentsCheckBox.Location = New System.Drawing.Point(232, 86)
        Me.AbsentsCheckBox.Name = "AbsentsCheckBox"
        Me.AbsentsCheckBox.Size = New System.Drawing.Size(96, 19)
        Me.AbsentsCheckBox.TabIndex = 21
        Me.AbsentsCheckBox.Text = "Only Absents"
        Me.AbsentsCheckBox.UseVisualStyleBackColor = True
        '
        'TotalAbsentLabel
        '
        Me.TotalAbsentLabel.AutoSize = True
        Me.TotalAbsentLabel.Location = New System.Drawing.Point(339, 475)
        Me.TotalAbsentLabel.Name = "TotalAbsentLabel"
        Me.TotalAbsentLabel.Size = New System.Drawing.Size(87, 16)
        Me.TotalAbsentLabel.TabIndex = 32
        Me.TotalAbsentLabel.Text = "Total Absent:"
        '
        'TotalPresentDaysLabel
        '
        Me.TotalPresentDaysLabel.AutoSize = True
        Me.TotalPresentDaysLabel.Location = New System.Drawing.Point(196, 475)
        Me.TotalPresentDaysLabel.Name = "TotalPresentDaysLabel"
        Me.TotalPresentDaysLabel.Size = New System.Drawing.Size(91, 16)
        Me.TotalPresentDaysLabel.TabIndex = 31
        Me.TotalPresentDaysLabel.Text = "Total Present:"
        '
        'NoofWorkingDaysLabel
        '
        Me.NoofWorkingDaysLabel.AutoSize = True
        Me.NoofWorkingDaysLabel.Location = New System.Drawing.Point(12, 475)
        Me.NoofWorkingDaysLabel.Name = "NoofWorkingDaysLabel"
        Me.NoofWorkingDaysLabel.Size = New System.Drawing.Size(131, 16)
        Me.NoofWorkingDaysLabel.TabIndex = 30
        Me.NoofWorkingDaysLabel.Text = "No of Working Days:"
        '
        'AttendanceByStudentForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(466, 500)
        Me.Controls.Add(Me.TotalAbsentLabel)
        Me.Controls.Add(Me.TotalPresentDaysLabel)
        Me.Controls.Add(Me.NoofWorkingDaysLabel)
        Me.Controls.Add(Me.AbsentsCheckBox)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.ToDateTimePicker)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FromDateTimePicker)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AttendanceDataGridView)
        Me.Controls.Add(Me.StudentNameTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PickButton)
        Me.Controls.Add(Me.AdminNoTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AttendanceByStudentForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "STUDENT WISE ATTENDANCE"
        CType(Me.AttendanceDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AdminNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PickButton As System.Windows.Forms.Button
    Friend WithEvents StudentNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AttendanceDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FromDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents tDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Remarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AbsentsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TotalAbsentLabel As System.Windows.Forms.Label
    Friend WithEvents TotalPresentDaysLabel As System.Windows.Forms.Label
    Friend WithEvents NoofWorkingDaysLabel As System.Windows.Forms.Label
End Class
