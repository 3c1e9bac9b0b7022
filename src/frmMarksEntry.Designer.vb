<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarksEntry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMarksEntry))
        Me.Label10 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Butshow = New System.Windows.Forms.Button
        Me.CMBCLASS = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbsec = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbacyr = New System.Windows.Forms.ComboBox
        Me.cmbsubject = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbord = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtdoe = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbexam = New System.Windows.Forms.ComboBox
        Me.txtmaxmarks = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtid = New System.Windows.Forms.TextBox
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DELETEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClassWiseRankingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SectionWiseRankingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.txttot = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.cmbmedium = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.StudentsDataGridView = New System.Windows.Forms.DataGridView
        Me.admin_no = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.admin_no1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StudentName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Marks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 15)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Ac.Yr."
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
        'Butshow
        '
        Me.Butshow.FlatAppearance.BorderSize = 0
        Me.Butshow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butshow.ForeColor = System.Drawing.Color.Black
        Me.Butshow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butshow.ImageIndex = 0
        Me.Butshow.ImageList = Me.ImageList1
        Me.Butshow.Location = New System.Drawing.Point(381, 73)
        Me.Butshow.Name = "Butshow"
        Me.Butshow.Size = New System.Drawing.Size(68, 25)
        Me.Butshow.TabIndex = 16
        Me.Butshow.Text = "SHOW"
        Me.Butshow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Butshow.UseVisualStyleBackColor = True
        '
        'CMBCLASS
        '
        Me.CMBCLASS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMBCLASS.Enabled = False
        Me.CMBCLASS.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.CMBCLASS.Location = New System.Drawing.Point(363, 15)
        Me.CMBCLASS.Name = "CMBCLASS"
        Me.CMBCLASS.Size = New System.Drawing.Size(91, 21)
        Me.CMBCLASS.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(318, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Class:"
        '
        'cmbsec
        '
        Me.cmbsec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsec.Enabled = False
        Me.cmbsec.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.cmbsec.Location = New System.Drawing.Point(44, 41)
        Me.cmbsec.Name = "cmbsec"
        Me.cmbsec.Size = New System.Drawing.Size(46, 21)
        Me.cmbsec.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Sec"
        '
        'cmbacyr
        '
        Me.cmbacyr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbacyr.Enabled = False
        Me.cmbacyr.Items.AddRange(New Object() {"2006-07", "2007-08", "2008-09", "2009-10", "2010-11", ""})
        Me.cmbacyr.Location = New System.Drawing.Point(44, 14)
        Me.cmbacyr.Name = "cmbacyr"
        Me.cmbacyr.Size = New System.Drawing.Size(85, 21)
        Me.cmbacyr.TabIndex = 28
        '
        'cmbsubject
        '
        Me.cmbsubject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsubject.Enabled = False
        Me.cmbsubject.Location = New System.Drawing.Point(145, 42)
        Me.cmbsubject.Name = "cmbsubject"
        Me.cmbsubject.Size = New System.Drawing.Size(167, 21)
        Me.cmbsubject.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(94, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Subject"
        '
        'cmbord
        '
        Me.cmbord.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbord.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.cmbord.Location = New System.Drawing.Point(95, 604)
        Me.cmbord.Name = "cmbord"
        Me.cmbord.Size = New System.Drawing.Size(91, 21)
        Me.cmbord.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(21, 607)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 20)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Order By"
        '
        'dtdoe
        '
        Me.dtdoe.Enabled = False
        Me.dtdoe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtdoe.Location = New System.Drawing.Point(363, 42)
        Me.dtdoe.Name = "dtdoe"
        Me.dtdoe.Size = New System.Drawing.Size(91, 20)
        Me.dtdoe.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(313, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 15)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "ExamDt"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Exam"
        '
        'cmbexam
        '
        Me.cmbexam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbexam.Enabled = False
        Me.cmbexam.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.cmbexam.Location = New System.Drawing.Point(44, 72)
        Me.cmbexam.Name = "cmbexam"
        Me.cmbexam.Size = New System.Drawing.Size(173, 21)
        Me.cmbexam.TabIndex = 13
        '
        'txtmaxmarks
        '
        Me.txtmaxmarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmaxmarks.Location = New System.Drawing.Point(300, 74)
        Me.txtmaxmarks.MaxLength = 75
        Me.txtmaxmarks.Name = "txtmaxmarks"
        Me.txtmaxmarks.Size = New System.Drawing.Size(63, 20)
        Me.txtmaxmarks.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(223, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Max.Marks"
        '
        'txtid
        '
        Me.txtid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtid.Location = New System.Drawing.Point(387, 370)
        Me.txtid.MaxLength = 75
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(63, 20)
        Me.txtid.TabIndex = 29
        Me.txtid.Visible = False
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader6})
        Me.ListView3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.Location = New System.Drawing.Point(408, 382)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(339, 168)
        Me.ListView3.TabIndex = 331
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        Me.ListView3.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "I.D.No"
        Me.ColumnHeader1.Width = 65
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "STUDENT NAME"
        Me.ColumnHeader3.Width = 200
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "MARKS"
        Me.ColumnHeader6.Width = 70
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DELETEToolStripMenuItem, Me.ClassWiseRankingToolStripMenuItem, Me.SectionWiseRankingToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(177, 70)
        '
        'DELETEToolStripMenuItem
        '
        Me.DELETEToolStripMenuItem.Name = "DELETEToolStripMenuItem"
        Me.DELETEToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.DELETEToolStripMenuItem.Text = "DELETE"
        '
        'ClassWiseRankingToolStripMenuItem
        '
        Me.ClassWiseRankingToolStripMenuItem.Name = "ClassWiseRankingToolStripMenuItem"
        Me.ClassWiseRankingToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ClassWiseRankingToolStripMenuItem.Text = "Class Wise Ranking"
        '
        'SectionWiseRankingToolStripMenuItem
        '
        Me.SectionWiseRankingToolStripMenuItem.Name = "SectionWiseRankingToolStripMenuItem"
        Me.SectionWiseRankingToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SectionWiseRankingToolStripMenuItem.Text = "Section Wise Ranking"
        '
        'txttot
        '
        Me.txttot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttot.Location = New System.Drawing.Point(302, 604)
        Me.txttot.MaxLength = 75
        Me.txttot.Name = "txttot"
        Me.txttot.Size = New System.Drawing.Size(63, 20)
        Me.txttot.TabIndex = 26
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(213, 605)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 20)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Total Entries"
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.ImageIndex = 0
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(365, 470)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(69, 22)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "SAVE MARKS"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cmbmedium
        '
        Me.cmbmedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmedium.Enabled = False
        Me.cmbmedium.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.cmbmedium.Location = New System.Drawing.Point(221, 14)
        Me.cmbmedium.Name = "cmbmedium"
        Me.cmbmedium.Size = New System.Drawing.Size(91, 21)
        Me.cmbmedium.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(155, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 15)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Medium"
        '
        'DeleteButton
        '
        Me.DeleteButton.FlatAppearance.BorderSize = 0
        Me.DeleteButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.ForeColor = System.Drawing.Color.Black
        Me.DeleteButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeleteButton.ImageIndex = 6
        Me.DeleteButton.ImageList = Me.ImageList1
        Me.DeleteButton.Location = New System.Drawing.Point(16, 470)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(81, 22)
        Me.DeleteButton.TabIndex = 17
        Me.DeleteButton.Text = "DELETE"
        Me.DeleteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DeleteButton.UseVisualStyleBackColor = True
        Me.DeleteButton.Visible = False
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 499)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(430, 16)
        Me.MessageLabel.TabIndex = 812
        '
        'StudentsDataGridView
        '
        Me.StudentsDataGridView.AllowUserToAddRows = False
        Me.StudentsDataGridView.AllowUserToDeleteRows = False
        Me.StudentsDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StudentsDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.admin_no, Me.admin_no1, Me.StudentName, Me.Marks})
        Me.StudentsDataGridView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.StudentsDataGridView.Location = New System.Drawing.Point(16, 102)
        Me.StudentsDataGridView.Name = "StudentsDataGridView"
        Me.StudentsDataGridView.Size = New System.Drawing.Size(418, 362)
        Me.StudentsDataGridView.TabIndex = 0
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
        Me.admin_no1.HeaderText = "Admin_No"
        Me.admin_no1.Name = "admin_no1"
        Me.admin_no1.ReadOnly = True
        '
        'StudentName
        '
        Me.StudentName.DataPropertyName = "StudentName"
        Me.StudentName.HeaderText = "Student Name"
        Me.StudentName.Name = "StudentName"
        Me.StudentName.ReadOnly = True
        Me.StudentName.Width = 180
        '
        'Marks
        '
        Me.Marks.DataPropertyName = "Marks"
        Me.Marks.HeaderText = "Marks"
        Me.Marks.Name = "Marks"
        Me.Marks.Width = 70
        '
        'frmMarksEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(466, 527)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.StudentsDataGridView)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbmedium)
        Me.Controls.Add(Me.txttot)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.txtid)
        Me.Controls.Add(Me.cmbord)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbacyr)
        Me.Controls.Add(Me.dtdoe)
        Me.Controls.Add(Me.txtmaxmarks)
        Me.Controls.Add(Me.cmbexam)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CMBCLASS)
        Me.Controls.Add(Me.cmbsec)
        Me.Controls.Add(Me.cmbsubject)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Butshow)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMarksEntry"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MARKS ENTRY"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.StudentsDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Butshow As System.Windows.Forms.Button
    Friend WithEvents CMBCLASS As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbsec As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbacyr As System.Windows.Forms.ComboBox
    Friend WithEvents cmbsubject As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbord As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtdoe As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbexam As System.Windows.Forms.ComboBox
    Friend WithEvents txtmaxmarks As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txttot As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmbmedium As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DELETEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClassWiseRankingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SectionWiseRankingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents StudentsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents admin_no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents admin_no1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StudentName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Marks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
End Class
