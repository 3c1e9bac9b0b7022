<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttendance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttendance))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txtabsents = New System.Windows.Forms.TextBox
        Me.tDateTimePicker = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.SectionComboBox = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.ClassComboBox = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButSave = New System.Windows.Forms.Button
        Me.MediumComboBox = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbabsent = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Butview = New System.Windows.Forms.Button
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.AcademicYearComboBox = New System.Windows.Forms.ComboBox
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.listview1 = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.HideComboBox = New System.Windows.Forms.ComboBox
        Me.HideLabel = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.SortComboBox = New System.Windows.Forms.ComboBox
        Me.ClearButton = New System.Windows.Forms.Button
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rollNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AM = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PM = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Remarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AdminNo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1.SuspendLayout()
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
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(108, 26)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'txtabsents
        '
        Me.txtabsents.Location = New System.Drawing.Point(99, 435)
        Me.txtabsents.Name = "txtabsents"
        Me.txtabsents.ReadOnly = True
        Me.txtabsents.Size = New System.Drawing.Size(77, 20)
        Me.txtabsents.TabIndex = 300
        Me.txtabsents.Visible = False
        '
        'tDateTimePicker
        '
        Me.tDateTimePicker.Checked = False
        Me.tDateTimePicker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tDateTimePicker.Location = New System.Drawing.Point(403, 25)
        Me.tDateTimePicker.Name = "tDateTimePicker"
        Me.tDateTimePicker.Size = New System.Drawing.Size(92, 20)
        Me.tDateTimePicker.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(401, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Date"
        '
        'SectionComboBox
        '
        Me.SectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionComboBox.Items.AddRange(New Object() {"", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "R"})
        Me.SectionComboBox.Location = New System.Drawing.Point(307, 26)
        Me.SectionComboBox.Name = "SectionComboBox"
        Me.SectionComboBox.Size = New System.Drawing.Size(90, 21)
        Me.SectionComboBox.TabIndex = 7
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(305, 12)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(46, 13)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "Section:"
        '
        'ClassComboBox
        '
        Me.ClassComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClassComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.ClassComboBox.Location = New System.Drawing.Point(210, 26)
        Me.ClassComboBox.Name = "ClassComboBox"
        Me.ClassComboBox.Size = New System.Drawing.Size(91, 21)
        Me.ClassComboBox.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(207, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Class:"
        '
        'ButSave
        '
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButSave.ForeColor = System.Drawing.Color.Black
        Me.ButSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButSave.ImageIndex = 0
        Me.ButSave.ImageList = Me.ImageList1
        Me.ButSave.Location = New System.Drawing.Point(359, 435)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(65, 22)
        Me.ButSave.TabIndex = 16
        Me.ButSave.Text = "SAVE"
        Me.ButSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'MediumComboBox
        '
        Me.MediumComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MediumComboBox.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.MediumComboBox.Location = New System.Drawing.Point(112, 26)
        Me.MediumComboBox.Name = "MediumComboBox"
        Me.MediumComboBox.Size = New System.Drawing.Size(92, 21)
        Me.MediumComboBox.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(109, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Medium:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(11, 438)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 803
        Me.Label8.Text = "Total Absents:"
        Me.Label8.Visible = False
        '
        'cmbabsent
        '
        Me.cmbabsent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbabsent.Items.AddRange(New Object() {"", "DAY", "AM", "PM"})
        Me.cmbabsent.Location = New System.Drawing.Point(366, 66)
        Me.cmbabsent.Name = "cmbabsent"
        Me.cmbabsent.Size = New System.Drawing.Size(86, 21)
        Me.cmbabsent.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(363, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Absent"
        '
        'Butview
        '
        Me.Butview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butview.ForeColor = System.Drawing.Color.Black
        Me.Butview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butview.ImageIndex = 6
        Me.Butview.ImageList = Me.ImageList1
        Me.Butview.Location = New System.Drawing.Point(501, 24)
        Me.Butview.Name = "Butview"
        Me.Butview.Size = New System.Drawing.Size(63, 22)
        Me.Butview.TabIndex = 804
        Me.Butview.Text = "Show"
        Me.Butview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Butview.UseVisualStyleBackColor = True
        Me.Butview.Visible = False
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.admin_no1, Me.rollNo, Me.StudentName, Me.AM, Me.PM, Me.Remarks, Me.AdminNo1})
        Me.StudentsDataGridView.Location = New System.Drawing.Point(14, 53)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.Size = New System.Drawing.Size(597, 374)
        Me.StudentsDataGridView.TabIndex = 807
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(11, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 808
        Me.Label3.Text = "Academic Year:"
        '
        'AcademicYearComboBox
        '
        Me.AcademicYearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AcademicYearComboBox.Enabled = False
        Me.AcademicYearComboBox.Location = New System.Drawing.Point(14, 26)
        Me.AcademicYearComboBox.Name = "AcademicYearComboBox"
        Me.AcademicYearComboBox.Size = New System.Drawing.Size(90, 21)
        Me.AcademicYearComboBox.TabIndex = 809
        '
        'DeleteButton
        '
        Me.DeleteButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeleteButton.ImageIndex = 5
        Me.DeleteButton.ImageList = Me.ImageList1
        Me.DeleteButton.Location = New System.Drawing.Point(501, 435)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(67, 23)
        Me.DeleteButton.TabIndex = 810
        Me.DeleteButton.Text = "&Delete"
        Me.DeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DeleteButton.UseVisualStyleBackColor = True
        Me.DeleteButton.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(621, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 812
        Me.Label5.Text = "Attendace Given "
        '
        'listview1
        '
        Me.listview1.BackColor = System.Drawing.Color.LightYellow
        Me.listview1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader4})
        Me.listview1.FullRowSelect = True
        Me.listview1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.listview1.Location = New System.Drawing.Point(617, 74)
        Me.listview1.Name = "listview1"
        Me.listview1.Size = New System.Drawing.Size(169, 353)
        Me.listview1.TabIndex = 813
        Me.listview1.UseCompatibleStateImageBehavior = False
        Me.listview1.View = System.Windows.Forms.View.Details
        Me.listview1.Visible = False
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Class"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "sec"
        Me.ColumnHeader4.Width = 40
        '
        'HideComboBox
        '
        Me.HideComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HideComboBox.FormattingEnabled = True
        Me.HideComboBox.Items.AddRange(New Object() {"None", "Admin No", "Roll No", "Both"})
        Me.HideComboBox.Location = New System.Drawing.Point(224, 435)
        Me.HideComboBox.Name = "HideComboBox"
        Me.HideComboBox.Size = New System.Drawing.Size(96, 21)
        Me.HideComboBox.TabIndex = 815
        '
        'HideLabel
        '
        Me.HideLabel.AutoSize = True
        Me.HideLabel.Location = New System.Drawing.Point(186, 440)
        Me.HideLabel.Name = "HideLabel"
        Me.HideLabel.Size = New System.Drawing.Size(32, 13)
        Me.HideLabel.TabIndex = 814
        Me.HideLabel.Text = "Hide:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(571, 29)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 816
        Me.Label6.Text = "Sort:"
        '
        'SortComboBox
        '
        Me.SortComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SortComboBox.FormattingEnabled = True
        Me.SortComboBox.Items.AddRange(New Object() {"Admin No", "Student Name", "Roll No"})
        Me.SortComboBox.Location = New System.Drawing.Point(607, 24)
        Me.SortComboBox.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.SortComboBox.Name = "SortComboBox"
        Me.SortComboBox.Size = New System.Drawing.Size(114, 21)
        Me.SortComboBox.TabIndex = 817
        '
        'ClearButton
        '
        Me.ClearButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.ForeColor = System.Drawing.Color.Black
        Me.ClearButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ClearButton.ImageIndex = 6
        Me.ClearButton.ImageList = Me.ImageList1
        Me.ClearButton.Location = New System.Drawing.Point(430, 435)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(65, 22)
        Me.ClearButton.TabIndex = 818
        Me.ClearButton.Text = "CLEAR"
        Me.ClearButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'Id
        '
        Me.Id.DataPropertyName = "Id"
        Me.Id.HeaderText = "Id"
        Me.Id.Name = "Id"
        Me.Id.Visible = False
        '
        'admin_no1
        '
        Me.admin_no1.DataPropertyName = "admin_no1"
        Me.admin_no1.HeaderText = "Admin_No"
        Me.admin_no1.Name = "admin_no1"
        Me.admin_no1.ReadOnly = True
        Me.admin_no1.Width = 80
        '
        'rollNo
        '
        Me.rollNo.DataPropertyName = "rollNo"
        Me.rollNo.HeaderText = "Roll_No"
        Me.rollNo.Name = "rollNo"
        Me.rollNo.ReadOnly = True
        Me.rollNo.Width = 60
        '
        'StudentName
        '
        Me.StudentName.DataPropertyName = "StudentName"
        Me.StudentName.HeaderText = "StudentName"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        Me.StudentName.Width = 180
        '
        'AM
        '
        Me.AM.DataPropertyName = "AM"
        Me.AM.FalseValue = "N"
        Me.AM.HeaderText = "AM"
        Me.AM.Name = "AM"
        Me.AM.TrueValue = "Y"
        Me.AM.Width = 50
        '
        'PM
        '
        Me.PM.DataPropertyName = "PM"
        Me.PM.FalseValue = "N"
        Me.PM.HeaderText = "PM"
        Me.PM.Name = "PM"
        Me.PM.TrueValue = "Y"
        Me.PM.Width = 50
        '
        'Remarks
        '
        Me.Remarks.DataPropertyName = "Remarks"
        Me.Remarks.HeaderText = "Remarks"
        Me.Remarks.Name = "Remarks"
        Me.Remarks.Width = 110
        '
        'AdminNo1
        '
        Me.AdminNo1.DataPropertyName = "admin_no"
        Me.AdminNo1.HeaderText = "Admin.No"
        Me.AdminNo1.Name = "AdminNo1"
        Me.AdminNo1.Visible = False
        Me.AdminNo1.Width = 80
        '
        'frmAttendance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(798, 464)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SortComboBox)
        Me.Controls.Add(Me.HideComboBox)
        Me.Controls.Add(Me.HideLabel)
        Me.Controls.Add(Me.listview1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.AcademicYearComboBox)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbabsent)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ClassComboBox)
        Me.Controls.Add(Me.Butview)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.MediumComboBox)
        Me.Controls.Add(Me.txtabsents)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.SectionComboBox)
        Me.Controls.Add(Me.tDateTimePicker)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label4)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttendance"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "STUDENT ATTENDANCE ENTRY"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtabsents As System.Windows.Forms.TextBox
    Friend WithEvents tDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ClassComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents MediumComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbabsent As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Butview As System.Windows.Forms.Button
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AcademicYearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents listview1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents HideComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HideLabel As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents SortComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rollNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Remarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdminNo1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
