<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SectionRollNoAllotmentForm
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
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.SectionComboBox = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ClassComboBox = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gender = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sec = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.rollNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SaveButton = New System.Windows.Forms.Button
        Me.PrintButton = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RollNoPanel = New System.Windows.Forms.Panel
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SortComboBox = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.StartingNoTextBox = New System.Windows.Forms.TextBox
        Me.RollNoRadioButton = New System.Windows.Forms.RadioButton
        Me.SectionRadioButton = New System.Windows.Forms.RadioButton
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.RollNoPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.FormattingEnabled = True
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(121, 10)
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
        Me.Label6.Location = New System.Drawing.Point(10, 13)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Academic Year:"
        '
        'SectionComboBox
        '
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.FormattingEnabled = True
        Me.SectionComboBox.Location = New System.Drawing.Point(67, 3)
        Me.SectionComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.Size = New System.Drawing.Size(76, 24)
        Me.SectionComboBox.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(4, 9)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Section:"
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.FormattingEnabled = True
        Me.ClassComboBox.Location = New System.Drawing.Point(301, 10)
        Me.ClassComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(101, 24)
        Me.ClassComboBox.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(249, 13)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Class:"
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.admin_no1, Me.StudentName, Me.gender, Me.sec, Me.rollNo})
        Me.StudentsDataGridView.Location = New System.Drawing.Point(13, 95)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.RowHeadersWidth = 31
        Me.StudentsDataGridView.Size = New System.Drawing.Size(590, 375)
        Me.StudentsDataGridView.TabIndex = 37
        '
        'admin_no1
        '
        Me.admin_no1.DataPropertyName = "admin_no1"
        Me.admin_no1.HeaderText = "Admin.No"
        Me.admin_no1.Name = "admin_no1"
        Me.admin_no1.ReadOnly = True
        Me.admin_no1.Width = 90
        '
        'StudentName
        '
        Me.StudentName.DataPropertyName = "StudentName"
        Me.StudentName.HeaderText = "StudentName"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        Me.StudentName.Width = 200
        '
        'gender
        '
        Me.gender.DataPropertyName = "gender"
        Me.gender.HeaderText = "Gender"
        Me.gender.Name = "gender"
        Me.gender.ReadOnly = True
        '
        'sec
        '
        Me.sec.DataPropertyName = "sec"
        Me.sec.HeaderText = "Section"
        Me.sec.Name = "sec"
        Me.sec.ReadOnly = True
        Me.sec.Width = 70
        '
        'rollNo
        '
        Me.rollNo.DataPropertyName = "rollNo"
        Me.rollNo.HeaderText = "Roll.No"
        Me.rollNo.Name = "rollNo"
        Me.rollNo.Visible = False
        Me.rollNo.Width = 70
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(469, 476)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(64, 23)
        Me.SaveButton.TabIndex = 38
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'PrintButton
        '
        Me.PrintButton.Location = New System.Drawing.Point(539, 476)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(64, 23)
        Me.PrintButton.TabIndex = 39
        Me.PrintButton.Text = "Print"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RollNoPanel)
        Me.GroupBox1.Controls.Add(Me.RollNoRadioButton)
        Me.GroupBox1.Controls.Add(Me.SectionRadioButton)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(662, 46)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Allotment"
        '
        'RollNoPanel
        '
        Me.RollNoPanel.Controls.Add(Me.ApplyButton)
        Me.RollNoPanel.Controls.Add(Me.Label2)
        Me.RollNoPanel.Controls.Add(Me.Label5)
        Me.RollNoPanel.Controls.Add(Me.SectionComboBox)
        Me.RollNoPanel.Controls.Add(Me.SortComboBox)
        Me.RollNoPanel.Controls.Add(Me.Label1)
        Me.RollNoPanel.Controls.Add(Me.StartingNoTextBox)
        Me.RollNoPanel.Enabled = False
        Me.RollNoPanel.Location = New System.Drawing.Point(160, 11)
        Me.RollNoPanel.Name = "RollNoPanel"
        Me.RollNoPanel.Size = New System.Drawing.Size(497, 31)
        Me.RollNoPanel.TabIndex = 2
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(429, 4)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(62, 23)
        Me.ApplyButton.TabIndex = 41
        Me.ApplyButton.Text = "Apply"
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(271, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 16)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Sort:"
        '
        'SortComboBox
        '
        Me.SortComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SortComboBox.FormattingEnabled = True
        Me.SortComboBox.Items.AddRange(New Object() {"Admin No", "Student Name", "Gender"})
        Me.SortComboBox.Location = New System.Drawing.Point(309, 3)
        Me.SortComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.SortComboBox.Name = "SortComboBox"
        Me.SortComboBox.Size = New System.Drawing.Size(114, 24)
        Me.SortComboBox.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(150, 8)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 16)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Starting No:"
        '
        'StartingNoTextBox
        '
        Me.StartingNoTextBox.Location = New System.Drawing.Point(234, 3)
        Me.StartingNoTextBox.Name = "StartingNoTextBox"
        Me.StartingNoTextBox.Size = New System.Drawing.Size(30, 22)
        Me.StartingNoTextBox.TabIndex = 37
        Me.StartingNoTextBox.Text = "1"
        '
        'RollNoRadioButton
        '
        Me.RollNoRadioButton.AutoSize = True
        Me.RollNoRadioButton.Checked = True
        Me.RollNoRadioButton.Location = New System.Drawing.Point(83, 18)
        Me.RollNoRadioButton.Name = "RollNoRadioButton"
        Me.RollNoRadioButton.Size = New System.Drawing.Size(71, 20)
        Me.RollNoRadioButton.TabIndex = 1
        Me.RollNoRadioButton.TabStop = True
        Me.RollNoRadioButton.Text = "Roll No"
        Me.RollNoRadioButton.UseVisualStyleBackColor = True
        '
        'SectionRadioButton
        '
        Me.SectionRadioButton.AutoSize = True
        Me.SectionRadioButton.Location = New System.Drawing.Point(6, 18)
        Me.SectionRadioButton.Name = "SectionRadioButton"
        Me.SectionRadioButton.Size = New System.Drawing.Size(71, 20)
        Me.SectionRadioButton.TabIndex = 0
        Me.SectionRadioButton.Text = "Section"
        Me.SectionRadioButton.UseVisualStyleBackColor = True
        Me.SectionRadioButton.Visible = False
        '
        'SectionRollNoAllotmentForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(684, 511)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SectionRollNoAllotmentForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Roll No Allotment"
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.RollNoPanel.ResumeLayout(False)
        Me.RollNoPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RollNoRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SectionRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StartingNoTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents SortComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RollNoPanel As System.Windows.Forms.Panel
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gender As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sec As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents rollNo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
