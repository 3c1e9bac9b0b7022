<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MarksProgressCardForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MarksProgressCardForm))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ClassAverageLabel = New System.Windows.Forms.Label()
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RollNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubjectsListView = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FailLabel = New System.Windows.Forms.Label()
        Me.AbsentLabel = New System.Windows.Forms.Label()
        Me.PassLabel = New System.Windows.Forms.Label()
        Me.TotalNoofStudentsLabel = New System.Windows.Forms.Label()
        Me.HideRollNoCheckBox = New System.Windows.Forms.CheckBox()
        Me.HideAdminNoCheckBox = New System.Windows.Forms.CheckBox()
        Me.IncPerCheckBox = New System.Windows.Forms.CheckBox()
        Me.OrderByComboBox = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ExamComboBox = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.MediumComboBox = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox()
        Me.ClassComboBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SectionsListBox = New System.Windows.Forms.CheckedListBox()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.ViewButton = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        Me.ImageList2.Images.SetKeyName(4, "")
        Me.ImageList2.Images.SetKeyName(5, "")
        Me.ImageList2.Images.SetKeyName(6, "")
        Me.ImageList2.Images.SetKeyName(7, "")
        '
        'ClassAverageLabel
        '
        Me.ClassAverageLabel.AutoSize = True
        Me.ClassAverageLabel.Location = New System.Drawing.Point(653, 603)
        Me.ClassAverageLabel.Name = "ClassAverageLabel"
        Me.ClassAverageLabel.Size = New System.Drawing.Size(100, 16)
        Me.ClassAverageLabel.TabIndex = 104
        Me.ClassAverageLabel.Text = "Class Average:"
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.admin_no1, Me.RollNo, Me.DataGridViewTextBoxColumn7})
        Me.StudentsDataGridView.Location = New System.Drawing.Point(15, 98)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.ReadOnly = True
        Me.StudentsDataGridView.RowHeadersWidth = 21
        Me.StudentsDataGridView.Size = New System.Drawing.Size(783, 499)
        Me.StudentsDataGridView.TabIndex = 87
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "admin_no"
        Me.DataGridViewTextBoxColumn1.HeaderText = "admin_no"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'admin_no1
        '
        Me.admin_no1.DataPropertyName = "admin_no1"
        Me.admin_no1.HeaderText = "Admin.No"
        Me.admin_no1.Name = "admin_no1"
        Me.admin_no1.ReadOnly = True
        Me.admin_no1.Width = 80
        '
        'RollNo
        '
        Me.RollNo.DataPropertyName = "RollNo"
        Me.RollNo.HeaderText = "Roll.No"
        Me.RollNo.Name = "RollNo"
        Me.RollNo.ReadOnly = True
        Me.RollNo.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "StudentName"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Student Name"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 200
        '
        'SubjectsListView
        '
        Me.SubjectsListView.CheckBoxes = True
        Me.SubjectsListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.SubjectsListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.SubjectsListView.Location = New System.Drawing.Point(483, 18)
        Me.SubjectsListView.Name = "SubjectsListView"
        Me.SubjectsListView.Size = New System.Drawing.Size(139, 52)
        Me.SubjectsListView.TabIndex = 101
        Me.SubjectsListView.UseCompatibleStateImageBehavior = False
        Me.SubjectsListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Subject"
        Me.ColumnHeader1.Width = 112
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Id"
        Me.ColumnHeader2.Width = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(420, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 15)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "Subjects:"
        '
        'FailLabel
        '
        Me.FailLabel.AutoSize = True
        Me.FailLabel.Location = New System.Drawing.Point(487, 603)
        Me.FailLabel.Name = "FailLabel"
        Me.FailLabel.Size = New System.Drawing.Size(49, 16)
        Me.FailLabel.TabIndex = 99
        Me.FailLabel.Text = "Failed:"
        '
        'AbsentLabel
        '
        Me.AbsentLabel.AutoSize = True
        Me.AbsentLabel.Location = New System.Drawing.Point(574, 603)
        Me.AbsentLabel.Name = "AbsentLabel"
        Me.AbsentLabel.Size = New System.Drawing.Size(60, 16)
        Me.AbsentLabel.TabIndex = 98
        Me.AbsentLabel.Text = "Absents:"
        '
        'PassLabel
        '
        Me.PassLabel.AutoSize = True
        Me.PassLabel.Location = New System.Drawing.Point(398, 603)
        Me.PassLabel.Name = "PassLabel"
        Me.PassLabel.Size = New System.Drawing.Size(58, 16)
        Me.PassLabel.TabIndex = 97
        Me.PassLabel.Text = "Passed:"
        '
        'TotalNoofStudentsLabel
        '
        Me.TotalNoofStudentsLabel.AutoSize = True
        Me.TotalNoofStudentsLabel.Location = New System.Drawing.Point(265, 604)
        Me.TotalNoofStudentsLabel.Name = "TotalNoofStudentsLabel"
        Me.TotalNoofStudentsLabel.Size = New System.Drawing.Size(98, 16)
        Me.TotalNoofStudentsLabel.TabIndex = 96
        Me.TotalNoofStudentsLabel.Text = "No of Students:"
        '
        'HideRollNoCheckBox
        '
        Me.HideRollNoCheckBox.AutoSize = True
        Me.HideRollNoCheckBox.Location = New System.Drawing.Point(139, 603)
        Me.HideRollNoCheckBox.Name = "HideRollNoCheckBox"
        Me.HideRollNoCheckBox.Size = New System.Drawing.Size(104, 20)
        Me.HideRollNoCheckBox.TabIndex = 95
        Me.HideRollNoCheckBox.Text = "Hide Roll No"
        Me.HideRollNoCheckBox.UseVisualStyleBackColor = True
        Me.HideRollNoCheckBox.Visible = False
        '
        'HideAdminNoCheckBox
        '
        Me.HideAdminNoCheckBox.AutoSize = True
        Me.HideAdminNoCheckBox.Location = New System.Drawing.Point(15, 603)
        Me.HideAdminNoCheckBox.Name = "HideAdminNoCheckBox"
        Me.HideAdminNoCheckBox.Size = New System.Drawing.Size(118, 20)
        Me.HideAdminNoCheckBox.TabIndex = 94
        Me.HideAdminNoCheckBox.Text = "Hide Admin No"
        Me.HideAdminNoCheckBox.UseVisualStyleBackColor = True
        Me.HideAdminNoCheckBox.Visible = False
        '
        'IncPerCheckBox
        '
        Me.IncPerCheckBox.AutoSize = True
        Me.IncPerCheckBox.Checked = True
        Me.IncPerCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.IncPerCheckBox.Location = New System.Drawing.Point(483, 72)
        Me.IncPerCheckBox.Name = "IncPerCheckBox"
        Me.IncPerCheckBox.Size = New System.Drawing.Size(133, 20)
        Me.IncPerCheckBox.TabIndex = 93
        Me.IncPerCheckBox.Text = "Show All Subjects"
        Me.IncPerCheckBox.UseVisualStyleBackColor = True
        '
        'OrderByComboBox
        '
        Me.OrderByComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OrderByComboBox.Items.AddRange(New Object() {"Rank", "Admin No", "Roll No", "Student Name"})
        Me.OrderByComboBox.Location = New System.Drawing.Point(675, 14)
        Me.OrderByComboBox.Name = "OrderByComboBox"
        Me.OrderByComboBox.Size = New System.Drawing.Size(123, 24)
        Me.OrderByComboBox.TabIndex = 91
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(628, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Order:"
        '
        'ExamComboBox
        '
        Me.ExamComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExamComboBox.Location = New System.Drawing.Point(71, 50)
        Me.ExamComboBox.Name = "ExamComboBox"
        Me.ExamComboBox.Size = New System.Drawing.Size(230, 24)
        Me.ExamComboBox.TabIndex = 86
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 15)
        Me.Label6.TabIndex = 85
        Me.Label6.Text = "Exam:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 15)
        Me.Label11.TabIndex = 79
        Me.Label11.Text = "Medium:"
        '
        'MediumComboBox
        '
        Me.MediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.MediumComboBox.Location = New System.Drawing.Point(71, 14)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(91, 24)
        Me.MediumComboBox.TabIndex = 78
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(-16, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 15)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "Ac.Yr."
        Me.Label10.Visible = False
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AcademicYearComboBox.Items.AddRange(New Object() {"2006-07", "2007-08", "2008-09", "2009-10", "2010-11", ""})
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(-43, 26)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(85, 24)
        Me.AcademicYearComboBox.TabIndex = 83
        Me.AcademicYearComboBox.Visible = False
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.Location = New System.Drawing.Point(214, 15)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(87, 24)
        Me.ClassComboBox.TabIndex = 81
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(168, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Class:"
        '
        'SectionsListBox
        '
        Me.SectionsListBox.CheckOnClick = True
        Me.SectionsListBox.FormattingEnabled = True
        Me.SectionsListBox.Location = New System.Drawing.Point(342, 15)
        Me.SectionsListBox.Name = "SectionsListBox"
        Me.SectionsListBox.Size = New System.Drawing.Size(72, 55)
        Me.SectionsListBox.TabIndex = 90
        '
        'PrintButton
        '
        Me.PrintButton.FlatAppearance.BorderSize = 0
        Me.PrintButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintButton.ForeColor = System.Drawing.Color.Black
        Me.PrintButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintButton.ImageIndex = 2
        Me.PrintButton.ImageList = Me.ImageList2
        Me.PrintButton.Location = New System.Drawing.Point(706, 48)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(69, 22)
        Me.PrintButton.TabIndex = 89
        Me.PrintButton.Text = "PRINT"
        Me.PrintButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'ViewButton
        '
        Me.ViewButton.FlatAppearance.BorderSize = 0
        Me.ViewButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewButton.ForeColor = System.Drawing.Color.Black
        Me.ViewButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewButton.ImageIndex = 1
        Me.ViewButton.ImageList = Me.ImageList2
        Me.ViewButton.Location = New System.Drawing.Point(631, 48)
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.Size = New System.Drawing.Size(69, 22)
        Me.ViewButton.TabIndex = 88
        Me.ViewButton.Text = "VIEW"
        Me.ViewButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewButton.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(309, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 84
        Me.Label5.Text = "Sec:"
        '
        'MarksProgressCardForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(812, 624)
        Me.Controls.Add(Me.ClassAverageLabel)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.SubjectsListView)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FailLabel)
        Me.Controls.Add(Me.AbsentLabel)
        Me.Controls.Add(Me.PassLabel)
        Me.Controls.Add(Me.TotalNoofStudentsLabel)
        Me.Controls.Add(Me.HideRollNoCheckBox)
        Me.Controls.Add(Me.HideAdminNoCheckBox)
        Me.Controls.Add(Me.IncPerCheckBox)
        Me.Controls.Add(Me.OrderByComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ExamComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.MediumComboBox)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SectionsListBox)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.Label5)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MarksProgressCardForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MARKS PROGRESS CARD"
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ClassAverageLabel As System.Windows.Forms.Label
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RollNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubjectsListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FailLabel As System.Windows.Forms.Label
    Friend WithEvents AbsentLabel As System.Windows.Forms.Label
    Friend WithEvents PassLabel As System.Windows.Forms.Label
    Friend WithEvents TotalNoofStudentsLabel As System.Windows.Forms.Label
    Friend WithEvents HideRollNoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HideAdminNoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents IncPerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OrderByComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ExamComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MediumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SectionsListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
