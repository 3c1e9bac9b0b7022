<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MarksEntryForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MarksEntryForm))
        Me.Label11 = New System.Windows.Forms.Label
        Me.MediumComboBox = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox
        Me.ClassComboBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SectionComboBox = New System.Windows.Forms.ComboBox
        Me.SubjectComboBox = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ExamComboBox = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.SubjectWiseRadioButton = New System.Windows.Forms.RadioButton
        Me.ClassRadioButton = New System.Windows.Forms.RadioButton
        Me.StudentRadioButton = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.StudentsSubjDataGridView = New System.Windows.Forms.DataGridView
        Me.admin_no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RollNo_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Marks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Atten_1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.StudentNameTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PickButton = New System.Windows.Forms.Button
        Me.AdminNoTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.StudentPanel = New System.Windows.Forms.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MaxMarks_1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MarksCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.StudentsClassDataGridView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AdminNo_2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RollNo_2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HideAdminNoCheckBox = New System.Windows.Forms.CheckBox
        Me.HideRollNoCheckBox = New System.Windows.Forms.CheckBox
        Me.TotalMarksLabel = New System.Windows.Forms.Label
        Me.TotalNoofStudentsLabel = New System.Windows.Forms.Label
        Me.PresentLabel = New System.Windows.Forms.Label
        Me.AbsentLabel = New System.Windows.Forms.Label
        Me.SummaryPanel = New System.Windows.Forms.Panel
        Me.IncPerCheckBox = New System.Windows.Forms.CheckBox
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.HideLabel = New System.Windows.Forms.Label
        Me.HideComboBox = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.SortComboBox = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.StudentsSubjDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StudentPanel.SuspendLayout()
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StudentsClassDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SummaryPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(94, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 15)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Medium:"
        '
        'MediumComboBox
        '
        Me.MediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.MediumComboBox.Location = New System.Drawing.Point(97, 84)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(98, 24)
        Me.MediumComboBox.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Ac.Yr."
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.Items.AddRange(New Object() {"2006-07", "2007-08", "2008-09", "2009-10", "2010-11", ""})
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(15, 84)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(72, 24)
        Me.AcademicYearComboBox.TabIndex = 3
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.Location = New System.Drawing.Point(201, 84)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(68, 24)
        Me.ClassComboBox.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(198, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Class:"
        '
        'SectionComboBox
        '
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.Location = New System.Drawing.Point(275, 84)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.Size = New System.Drawing.Size(46, 24)
        Me.SectionComboBox.TabIndex = 9
        '
        'SubjectComboBox
        '
        Me.SubjectComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubjectComboBox.Location = New System.Drawing.Point(330, 84)
        Me.SubjectComboBox.Name = "SubjectComboBox"
        Me.SubjectComboBox.Size = New System.Drawing.Size(189, 24)
        Me.SubjectComboBox.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(327, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Subject:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(272, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Sec:"
        '
        'ExamComboBox
        '
        Me.ExamComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExamComboBox.Location = New System.Drawing.Point(529, 84)
        Me.ExamComboBox.Name = "ExamComboBox"
        Me.ExamComboBox.Size = New System.Drawing.Size(181, 24)
        Me.ExamComboBox.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(526, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Exam:"
        '
        'SubjectWiseRadioButton
        '
        Me.SubjectWiseRadioButton.AutoSize = True
        Me.SubjectWiseRadioButton.Location = New System.Drawing.Point(6, 21)
        Me.SubjectWiseRadioButton.Name = "SubjectWiseRadioButton"
        Me.SubjectWiseRadioButton.Size = New System.Drawing.Size(66, 19)
        Me.SubjectWiseRadioButton.TabIndex = 0
        Me.SubjectWiseRadioButton.Text = "Subject"
        Me.SubjectWiseRadioButton.UseVisualStyleBackColor = True
        '
        'ClassRadioButton
        '
        Me.ClassRadioButton.AutoSize = True
        Me.ClassRadioButton.Checked = True
        Me.ClassRadioButton.Location = New System.Drawing.Point(105, 21)
        Me.ClassRadioButton.Name = "ClassRadioButton"
        Me.ClassRadioButton.Size = New System.Drawing.Size(55, 19)
        Me.ClassRadioButton.TabIndex = 1
        Me.ClassRadioButton.TabStop = True
        Me.ClassRadioButton.Text = "Class"
        Me.ClassRadioButton.UseVisualStyleBackColor = True
        '
        'StudentRadioButton
        '
        Me.StudentRadioButton.AutoSize = True
        Me.StudentRadioButton.Location = New System.Drawing.Point(187, 21)
        Me.StudentRadioButton.Name = "StudentRadioButton"
        Me.StudentRadioButton.Size = New System.Drawing.Size(67, 19)
        Me.StudentRadioButton.TabIndex = 2
        Me.StudentRadioButton.Text = "Student"
        Me.StudentRadioButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SubjectWiseRadioButton)
        Me.GroupBox1.Controls.Add(Me.StudentRadioButton)
        Me.GroupBox1.Controls.Add(Me.ClassRadioButton)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(286, 45)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Entry Type"
        '
        'StudentsSubjDataGridView
        '
        Me.StudentsSubjDataGridView.AllowUserToAddRows = False
        Me.StudentsSubjDataGridView.AllowUserToDeleteRows = False
        Me.StudentsSubjDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsSubjDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.admin_no, Me.admin_no1, Me.RollNo_1, Me.StudentName, Me.Marks, Me.Atten_1})
        Me.StudentsSubjDataGridView.Location = New System.Drawing.Point(15, 121)
        Me.StudentsSubjDataGridView.Name = "StudentsSubjDataGridView"
        Me.StudentsSubjDataGridView.RowHeadersWidth = 21
        Me.StudentsSubjDataGridView.Size = New System.Drawing.Size(622, 463)
        Me.StudentsSubjDataGridView.TabIndex = 45
        '
        'admin_no
        '
        Me.admin_no.DataPropertyName = "admin_no"
        Me.admin_no.HeaderText = "admin_no"
        Me.admin_no.Name = "admin_no"
        Me.admin_no.ReadOnly = True
        Me.admin_no.Visible = False
        '
        'admin_no1
        '
        Me.admin_no1.DataPropertyName = "admin_no1"
        Me.admin_no1.HeaderText = "Admin.No"
        Me.admin_no1.Name = "admin_no1"
        Me.admin_no1.ReadOnly = True
        Me.admin_no1.Width = 80
        '
        'RollNo_1
        '
        Me.RollNo_1.DataPropertyName = "RollNo"
        Me.RollNo_1.HeaderText = "Roll.No"
        Me.RollNo_1.Name = "RollNo_1"
        Me.RollNo_1.ReadOnly = True
        Me.RollNo_1.Width = 60
        '
        'StudentName
        '
        Me.StudentName.DataPropertyName = "StudentName"
        Me.StudentName.HeaderText = "Student Name"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        Me.StudentName.Width = 300
        '
        'Marks
        '
        Me.Marks.DataPropertyName = "Marks"
        Me.Marks.HeaderText = "Marks"
        Me.Marks.Name = "Marks"
        Me.Marks.Width = 70
        '
        'Atten_1
        '
        Me.Atten_1.DataPropertyName = "attn"
        Me.Atten_1.HeaderText = "Atten"
        Me.Atten_1.Items.AddRange(New Object() {"P", "A"})
        Me.Atten_1.Name = "Atten_1"
        Me.Atten_1.Width = 60
        '
        'StudentNameTextBox
        '
        Me.StudentNameTextBox.Enabled = False
        Me.StudentNameTextBox.Location = New System.Drawing.Point(150, 22)
        Me.StudentNameTextBox.Name = "StudentNameTextBox"
        Me.StudentNameTextBox.Size = New System.Drawing.Size(251, 21)
        Me.StudentNameTextBox.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(147, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Student Name:"
        '
        'PickButton
        '
        Me.PickButton.Location = New System.Drawing.Point(112, 21)
        Me.PickButton.Name = "PickButton"
        Me.PickButton.Size = New System.Drawing.Size(26, 23)
        Me.PickButton.TabIndex = 2
        Me.PickButton.Text = "..."
        Me.PickButton.UseVisualStyleBackColor = True
        '
        'AdminNoTextBox
        '
        Me.AdminNoTextBox.Location = New System.Drawing.Point(4, 22)
        Me.AdminNoTextBox.Name = "AdminNoTextBox"
        Me.AdminNoTextBox.Size = New System.Drawing.Size(102, 21)
        Me.AdminNoTextBox.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Admin No:"
        '
        'StudentPanel
        '
        Me.StudentPanel.Controls.Add(Me.Label3)
        Me.StudentPanel.Controls.Add(Me.StudentNameTextBox)
        Me.StudentPanel.Controls.Add(Me.Label4)
        Me.StudentPanel.Controls.Add(Me.AdminNoTextBox)
        Me.StudentPanel.Controls.Add(Me.PickButton)
        Me.StudentPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StudentPanel.Location = New System.Drawing.Point(306, 12)
        Me.StudentPanel.Name = "StudentPanel"
        Me.StudentPanel.Size = New System.Drawing.Size(404, 45)
        Me.StudentPanel.TabIndex = 1
        Me.StudentPanel.Visible = False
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
        'DeleteButton
        '
        Me.DeleteButton.FlatAppearance.BorderSize = 0
        Me.DeleteButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.ForeColor = System.Drawing.Color.Black
        Me.DeleteButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeleteButton.ImageIndex = 6
        Me.DeleteButton.ImageList = Me.ImageList1
        Me.DeleteButton.Location = New System.Drawing.Point(629, 590)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(81, 22)
        Me.DeleteButton.TabIndex = 21
        Me.DeleteButton.Text = "DELETE"
        Me.DeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.FlatAppearance.BorderSize = 0
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.Color.Black
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveButton.ImageIndex = 0
        Me.SaveButton.ImageList = Me.ImageList1
        Me.SaveButton.Location = New System.Drawing.Point(554, 590)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(69, 22)
        Me.SaveButton.TabIndex = 19
        Me.SaveButton.Text = "SAVE MARKS"
        Me.SaveButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.MaxMarks_1, Me.MarksCol, Me.DataGridViewComboBoxColumn1})
        Me.StudentsDataGridView.Location = New System.Drawing.Point(15, 121)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.RowHeadersWidth = 21
        Me.StudentsDataGridView.Size = New System.Drawing.Size(556, 317)
        Me.StudentsDataGridView.TabIndex = 54
        Me.StudentsDataGridView.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn3.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "SUBJECT"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Subject"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 350
        '
        'MaxMarks_1
        '
        Me.MaxMarks_1.DataPropertyName = "MaxMarks"
        Me.MaxMarks_1.HeaderText = "MaxMarks"
        Me.MaxMarks_1.Name = "MaxMarks_1"
        Me.MaxMarks_1.Visible = False
        '
        'MarksCol
        '
        Me.MarksCol.DataPropertyName = "Marks"
        Me.MarksCol.HeaderText = "Marks"
        Me.MarksCol.Name = "MarksCol"
        Me.MarksCol.Width = 70
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.DataPropertyName = "attn"
        Me.DataGridViewComboBoxColumn1.HeaderText = "Atten"
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"P", "A"})
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Width = 50
        '
        'StudentsClassDataGridView
        '
        Me.StudentsClassDataGridView.AllowUserToAddRows = False
        Me.StudentsClassDataGridView.AllowUserToDeleteRows = False
        Me.StudentsClassDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsClassDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.AdminNo_2, Me.RollNo_2, Me.DataGridViewTextBoxColumn7})
        Me.StudentsClassDataGridView.Location = New System.Drawing.Point(15, 121)
        Me.StudentsClassDataGridView.Name = "StudentsClassDataGridView"
        Me.StudentsClassDataGridView.RowHeadersWidth = 21
        Me.StudentsClassDataGridView.Size = New System.Drawing.Size(695, 463)
        Me.StudentsClassDataGridView.TabIndex = 15
        Me.StudentsClassDataGridView.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "admin_no"
        Me.DataGridViewTextBoxColumn1.HeaderText = "admin_no"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'AdminNo_2
        '
        Me.AdminNo_2.DataPropertyName = "admin_no1"
        Me.AdminNo_2.HeaderText = "Admin.No"
        Me.AdminNo_2.Name = "AdminNo_2"
        Me.AdminNo_2.ReadOnly = True
        Me.AdminNo_2.Width = 80
        '
        'RollNo_2
        '
        Me.RollNo_2.DataPropertyName = "RollNo"
        Me.RollNo_2.HeaderText = "Roll.No"
        Me.RollNo_2.Name = "RollNo_2"
        Me.RollNo_2.ReadOnly = True
        Me.RollNo_2.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "StudentName"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Student Name"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 250
        '
        'HideAdminNoCheckBox
        '
        Me.HideAdminNoCheckBox.AutoSize = True
        Me.HideAdminNoCheckBox.Location = New System.Drawing.Point(136, 571)
        Me.HideAdminNoCheckBox.Name = "HideAdminNoCheckBox"
        Me.HideAdminNoCheckBox.Size = New System.Drawing.Size(118, 20)
        Me.HideAdminNoCheckBox.TabIndex = 16
        Me.HideAdminNoCheckBox.Text = "Hide Admin No"
        Me.HideAdminNoCheckBox.UseVisualStyleBackColor = True
        Me.HideAdminNoCheckBox.Visible = False
        '
        'HideRollNoCheckBox
        '
        Me.HideRollNoCheckBox.AutoSize = True
        Me.HideRollNoCheckBox.Location = New System.Drawing.Point(136, 592)
        Me.HideRollNoCheckBox.Name = "HideRollNoCheckBox"
        Me.HideRollNoCheckBox.Size = New System.Drawing.Size(104, 20)
        Me.HideRollNoCheckBox.TabIndex = 17
        Me.HideRollNoCheckBox.Text = "Hide Roll No"
        Me.HideRollNoCheckBox.UseVisualStyleBackColor = True
        Me.HideRollNoCheckBox.Visible = False
        '
        'TotalMarksLabel
        '
        Me.TotalMarksLabel.AutoSize = True
        Me.TotalMarksLabel.BackColor = System.Drawing.Color.Transparent
        Me.TotalMarksLabel.Location = New System.Drawing.Point(376, 451)
        Me.TotalMarksLabel.Name = "TotalMarksLabel"
        Me.TotalMarksLabel.Size = New System.Drawing.Size(82, 16)
        Me.TotalMarksLabel.TabIndex = 20
        Me.TotalMarksLabel.Text = "Total Marks:"
        '
        'TotalNoofStudentsLabel
        '
        Me.TotalNoofStudentsLabel.AutoSize = True
        Me.TotalNoofStudentsLabel.Location = New System.Drawing.Point(3, 4)
        Me.TotalNoofStudentsLabel.Name = "TotalNoofStudentsLabel"
        Me.TotalNoofStudentsLabel.Size = New System.Drawing.Size(98, 16)
        Me.TotalNoofStudentsLabel.TabIndex = 0
        Me.TotalNoofStudentsLabel.Text = "No of Students:"
        '
        'PresentLabel
        '
        Me.PresentLabel.AutoSize = True
        Me.PresentLabel.Location = New System.Drawing.Point(130, 4)
        Me.PresentLabel.Name = "PresentLabel"
        Me.PresentLabel.Size = New System.Drawing.Size(57, 16)
        Me.PresentLabel.TabIndex = 1
        Me.PresentLabel.Text = "Present:"
        '
        'AbsentLabel
        '
        Me.AbsentLabel.AutoSize = True
        Me.AbsentLabel.Location = New System.Drawing.Point(220, 4)
        Me.AbsentLabel.Name = "AbsentLabel"
        Me.AbsentLabel.Size = New System.Drawing.Size(53, 16)
        Me.AbsentLabel.TabIndex = 2
        Me.AbsentLabel.Text = "Absent:"
        '
        'SummaryPanel
        '
        Me.SummaryPanel.Controls.Add(Me.TotalNoofStudentsLabel)
        Me.SummaryPanel.Controls.Add(Me.AbsentLabel)
        Me.SummaryPanel.Controls.Add(Me.PresentLabel)
        Me.SummaryPanel.Location = New System.Drawing.Point(246, 590)
        Me.SummaryPanel.Name = "SummaryPanel"
        Me.SummaryPanel.Size = New System.Drawing.Size(302, 22)
        Me.SummaryPanel.TabIndex = 18
        '
        'IncPerCheckBox
        '
        Me.IncPerCheckBox.AutoSize = True
        Me.IncPerCheckBox.Location = New System.Drawing.Point(574, 63)
        Me.IncPerCheckBox.Name = "IncPerCheckBox"
        Me.IncPerCheckBox.Size = New System.Drawing.Size(133, 20)
        Me.IncPerCheckBox.TabIndex = 14
        Me.IncPerCheckBox.Text = "Show All Subjects"
        Me.IncPerCheckBox.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MessageLabel.Location = New System.Drawing.Point(303, 40)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(407, 23)
        Me.MessageLabel.TabIndex = 22
        Me.MessageLabel.Text = "Click on Column Headers Admin.No/Roll.No/Student Name for sorting order."
        '
        'HideLabel
        '
        Me.HideLabel.AutoSize = True
        Me.HideLabel.Location = New System.Drawing.Point(12, 596)
        Me.HideLabel.Name = "HideLabel"
        Me.HideLabel.Size = New System.Drawing.Size(40, 16)
        Me.HideLabel.TabIndex = 55
        Me.HideLabel.Text = "Hide:"
        '
        'HideComboBox
        '
        Me.HideComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HideComboBox.FormattingEnabled = True
        Me.HideComboBox.Items.AddRange(New Object() {"", "Admin No", "Roll No", "Both"})
        Me.HideComboBox.Location = New System.Drawing.Point(54, 591)
        Me.HideComboBox.Name = "HideComboBox"
        Me.HideComboBox.Size = New System.Drawing.Size(96, 24)
        Me.HideComboBox.TabIndex = 56
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(307, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 15)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Sort:"
        '
        'SortComboBox
        '
        Me.SortComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SortComboBox.Items.AddRange(New Object() {"Admin No", "Roll No", "Student Name"})
        Me.SortComboBox.Location = New System.Drawing.Point(349, 15)
        Me.SortComboBox.Name = "SortComboBox"
        Me.SortComboBox.Size = New System.Drawing.Size(144, 24)
        Me.SortComboBox.TabIndex = 58
        '
        'MarksEntryForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(724, 624)
        Me.Controls.Add(Me.StudentPanel)
        Me.Controls.Add(Me.SortComboBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.HideComboBox)
        Me.Controls.Add(Me.HideLabel)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.IncPerCheckBox)
        Me.Controls.Add(Me.SummaryPanel)
        Me.Controls.Add(Me.StudentsClassDataGridView)
        Me.Controls.Add(Me.StudentsSubjDataGridView)
        Me.Controls.Add(Me.TotalMarksLabel)
        Me.Controls.Add(Me.HideRollNoCheckBox)
        Me.Controls.Add(Me.HideAdminNoCheckBox)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ExamComboBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SectionComboBox)
        Me.Controls.Add(Me.SubjectComboBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.MediumComboBox)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MarksEntryForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MARKS ENTRY"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.StudentsSubjDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StudentPanel.ResumeLayout(False)
        Me.StudentPanel.PerformLayout()
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StudentsClassDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SummaryPanel.ResumeLayout(False)
        Me.SummaryPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MediumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SubjectComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ExamComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SubjectWiseRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ClassRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents StudentRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents StudentsSubjDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents StudentNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PickButton As System.Windows.Forms.Button
    Friend WithEvents AdminNoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StudentPanel As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents StudentsClassDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents HideAdminNoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HideRollNoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdminNo_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RollNo_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalMarksLabel As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MaxMarks_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MarksCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TotalNoofStudentsLabel As System.Windows.Forms.Label
    Friend WithEvents PresentLabel As System.Windows.Forms.Label
    Friend WithEvents AbsentLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryPanel As System.Windows.Forms.Panel
    Friend WithEvents admin_no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RollNo_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Marks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Atten_1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents IncPerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents HideLabel As System.Windows.Forms.Label
    Friend WithEvents HideComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SortComboBox As System.Windows.Forms.ComboBox
End Class
