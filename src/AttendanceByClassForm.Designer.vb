<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AttendanceByClassForm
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
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ClassComboBox = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SectionComboBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.ShowButton = New System.Windows.Forms.Button()
        Me.AttendanceDataGridView = New System.Windows.Forms.DataGridView()
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RollNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AbsentsCheckBox = New System.Windows.Forms.CheckBox()
        Me.NoofWorkingDaysLabel = New System.Windows.Forms.Label()
        Me.TotalPresentDaysLabel = New System.Windows.Forms.Label()
        Me.TotalAbsentLabel = New System.Windows.Forms.Label()
        CType(Me.AttendanceDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.FormattingEnabled = True
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(14, 30)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(101, 24)
        Me.AcademicYearComboBox.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Academic Year:"
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tDateTimePicker.Location = New System.Drawing.Point(130, 30)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.Size = New System.Drawing.Size(101, 22)
        Me.tDateTimePicker.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(127, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Date:"
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.FormattingEnabled = True
        Me.ClassComboBox.Location = New System.Drawing.Point(248, 30)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(77, 24)
        Me.ClassComboBox.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(245, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 16)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Class:"
        '
        'SectionComboBox
        '
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.FormattingEnabled = True
        Me.SectionComboBox.Location = New System.Drawing.Point(341, 30)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.Size = New System.Drawing.Size(77, 24)
        Me.SectionComboBox.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(338, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Section:"
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(495, 30)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(61, 24)
        Me.PrintButton.TabIndex = 24
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'ShowButton
        '
        Me.ShowButton.Location = New System.Drawing.Point(428, 30)
        Me.ShowButton.Name = "ShowButton"
        Me.ShowButton.Size = New System.Drawing.Size(61, 24)
        Me.ShowButton.TabIndex = 23
        Me.ShowButton.Text = "Show"
        Me.ShowButton.UseVisualStyleBackColor = True
        '
        'AttendanceDataGridView
        '
        Me.AttendanceDataGridView.AllowUserToAddRows = False
        Me.AttendanceDataGridView.AllowUserToDeleteRows = False
        Me.AttendanceDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AttendanceDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AttendanceDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.admin_no1, Me.RollNo, Me.StudentName, Me.AM, Me.PM})
        Me.AttendanceDataGridView.Location = New System.Drawing.Point(14, 69)
        Me.AttendanceDataGridView.Name = "AttendanceDataGridView"
        Me.AttendanceDataGridView.ReadOnly = True
        Me.AttendanceDataGridView.Size = New System.Drawing.Size(530, 515)
        Me.AttendanceDataGridView.TabIndex = 25
        '
        'admin_no1
        '
        Me.admin_no1.DataPropertyName = "admin_no1"
        Me.admin_no1.HeaderText = "Admin_No"
        Me.admin_no1.Name = "admin_no1"
        Me.admin_no1.ReadOnly = True
        '
        'RollNo
        '
        Me.RollNo.DataPropertyName = "RollNo"
        Me.RollNo.HeaderText = "RollNo"
        Me.RollNo.Name = "RollNo"
        Me.RollNo.ReadOnly = True
        Me.RollNo.Width = 70
        '
        'StudentName
        '
        Me.StudentName.DataPropertyName = "StudentName"
        Me.StudentName.HeaderText = "StudentName"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        Me.StudentName.Width = 150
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
        Me.AM.Width = 70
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
        Me.PM.Width = 70
        '
        'AbsentsCheckBox
        '
        Me.AbsentsCheckBox.AutoSize = True
        Me.AbsentsCheckBox.Checked = True
        Me.AbsentsCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AbsentsCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbsentsCheckBox.Location = New System.Drawing.Point(428, 5)
        Me.AbsentsCheckBox.Name = "AbsentsCheckBox"
        Me.AbsentsCheckBox.Size = New System.Drawing.Size(96, 19)
        Me.AbsentsCheckBox.TabIndex = 26
        Me.AbsentsCheckBox.Text = "Only Absents"
        Me.AbsentsCheckBox.UseVisualStyleBackColor = True
        '
        'NoofWorkingDaysLabel
        '
        Me.NoofWorkingDaysLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NoofWorkingDaysLabel.AutoSize = True
        Me.NoofWorkingDaysLabel.Location = New System.Drawing.Point(12, 592)
        Me.NoofWorkingDaysLabel.Name = "NoofWorkingDaysLabel"
        Me.NoofWorkingDaysLabel.Size = New System.Drawing.Size(97, 16)
        Me.NoofWorkingDaysLabel.TabIndex = 27
        Me.NoofWorkingDaysLabel.Text = "Total Students:"
        '
        'TotalPresentDaysLabel
        '
        Me.TotalPresentDaysLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TotalPresentDaysLabel.AutoSize = True
        Me.TotalPresentDaysLabel.Location = New System.Drawing.Point(199, 592)
        Me.TotalPresentDaysLabel.Name = "TotalPresentDaysLabel"
        Me.TotalPresentDaysLabel.Size = New System.Drawing.Size(91, 16)
        Me.TotalPresentDaysLabel.TabIndex = 28
        Me.TotalPresentDaysLabel.Text = "Total Present:"
        '
        'TotalAbsentLabel
        '
        Me.TotalAbsentLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TotalAbsentLabel.AutoSize = True
        Me.TotalAbsentLabel.Location = New System.Drawing.Point(375, 592)
        Me.TotalAbsentLabel.Name = "TotalAbsentLabel"
        Me.TotalAbsentLabel.Size = New System.Drawing.Size(87, 16)
        Me.TotalAbsentLabel.TabIndex = 29
        Me.TotalAbsentLabel.Text = "Total Absent:"
        '
        'AttendanceByClassForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(571, 617)
        Me.Controls.Add(Me.TotalAbsentLabel)
        Me.Controls.Add(Me.TotalPresentDaysLabel)
        Me.Controls.Add(Me.NoofWorkingDaysLabel)
        Me.Controls.Add(Me.AbsentsCheckBox)
        Me.Controls.Add(Me.AttendanceDataGridView)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ShowButton)
        Me.Controls.Add(Me.SectionComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tDateTimePicker)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AttendanceByClassForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CLASS WISE ATTENDANCE"
        CType(Me.AttendanceDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ShowButton As System.Windows.Forms.Button
    Friend WithEvents AttendanceDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RollNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AbsentsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NoofWorkingDaysLabel As System.Windows.Forms.Label
    Friend WithEvents TotalPresentDaysLabel As System.Windows.Forms.Label
    Friend WithEvents TotalAbsentLabel As System.Windows.Forms.Label
End Class
