<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgressView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProgressView))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.idno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.studentname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SUB1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SUB2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SUB3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SUB4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SUB5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SUB6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PERCENT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RANK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButPrint = New System.Windows.Forms.Button
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EDITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DELETEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.dtto = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.CMBCLASS = New System.Windows.Forms.ComboBox
        Me.cmbmedium = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.dtfr = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbsec = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButpROGRESS = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.cmbexam = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.AllCheckBox = New System.Windows.Forms.CheckBox
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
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
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageIndex = 1
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(192, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 22)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "SHOW"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(103, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Class"
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.ImageIndex = 4
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(265, 67)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 22)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "EXIT"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idno, Me.studentname, Me.SUB1, Me.SUB2, Me.SUB3, Me.SUB4, Me.SUB5, Me.SUB6, Me.TOTAL, Me.PERCENT, Me.RANK})
        Me.DataGridView1.Location = New System.Drawing.Point(716, 549)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(21, 15)
        Me.DataGridView1.TabIndex = 309
        '
        'idno
        '
        Me.idno.HeaderText = "ID.No"
        Me.idno.Name = "idno"
        Me.idno.Width = 75
        '
        'studentname
        '
        Me.studentname.HeaderText = "STUDENT NAME"
        Me.studentname.Name = "studentname"
        Me.studentname.Width = 155
        '
        'SUB1
        '
        Me.SUB1.HeaderText = "SUBJECT1"
        Me.SUB1.Name = "SUB1"
        Me.SUB1.Width = 65
        '
        'SUB2
        '
        Me.SUB2.HeaderText = "SUBJECT2"
        Me.SUB2.Name = "SUB2"
        Me.SUB2.Width = 65
        '
        'SUB3
        '
        Me.SUB3.HeaderText = "SUBJECT3"
        Me.SUB3.Name = "SUB3"
        Me.SUB3.Width = 65
        '
        'SUB4
        '
        Me.SUB4.HeaderText = "SUBJECT4"
        Me.SUB4.Name = "SUB4"
        Me.SUB4.Width = 65
        '
        'SUB5
        '
        Me.SUB5.HeaderText = "SUBJECT5"
        Me.SUB5.Name = "SUB5"
        Me.SUB5.Width = 65
        '
        'SUB6
        '
        Me.SUB6.HeaderText = "SUBJECT6"
        Me.SUB6.Name = "SUB6"
        Me.SUB6.Width = 65
        '
        'TOTAL
        '
        Me.TOTAL.HeaderText = "TOTAL"
        Me.TOTAL.Name = "TOTAL"
        Me.TOTAL.Width = 30
        '
        'PERCENT
        '
        Me.PERCENT.HeaderText = "PER.TAGE"
        Me.PERCENT.Name = "PERCENT"
        Me.PERCENT.Width = 30
        '
        'RANK
        '
        Me.RANK.HeaderText = "RANK"
        Me.RANK.Name = "RANK"
        Me.RANK.Width = 40
        '
        'ButPrint
        '
        Me.ButPrint.BackgroundImage = CType(resources.GetObject("ButPrint.BackgroundImage"), System.Drawing.Image)
        Me.ButPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPrint.ForeColor = System.Drawing.Color.White
        Me.ButPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButPrint.ImageIndex = 2
        Me.ButPrint.ImageList = Me.ImageList1
        Me.ButPrint.Location = New System.Drawing.Point(584, 102)
        Me.ButPrint.Name = "ButPrint"
        Me.ButPrint.Size = New System.Drawing.Size(62, 20)
        Me.ButPrint.TabIndex = 321
        Me.ButPrint.Text = "Print"
        Me.ButPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButPrint.Visible = False
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView3.CheckBoxes = True
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader1})
        Me.ListView3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.Location = New System.Drawing.Point(15, 110)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(305, 326)
        Me.ListView3.TabIndex = 332
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ADMIN.NO"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "STUDENT NAME"
        Me.ColumnHeader6.Width = 220
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EDITToolStripMenuItem, Me.DELETEToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(177, 48)
        '
        'EDITToolStripMenuItem
        '
        Me.EDITToolStripMenuItem.Name = "EDITToolStripMenuItem"
        Me.EDITToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.EDITToolStripMenuItem.Text = "Class Wise Ranking"
        '
        'DELETEToolStripMenuItem
        '
        Me.DELETEToolStripMenuItem.Name = "DELETEToolStripMenuItem"
        Me.DELETEToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.DELETEToolStripMenuItem.Text = "Section Wise Ranking"
        '
        'dtto
        '
        Me.dtto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtto.Location = New System.Drawing.Point(103, 67)
        Me.dtto.Name = "dtto"
        Me.dtto.Size = New System.Drawing.Size(84, 20)
        Me.dtto.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(103, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 15)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "ExamTo"
        '
        'CMBCLASS
        '
        Me.CMBCLASS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMBCLASS.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.CMBCLASS.Location = New System.Drawing.Point(103, 29)
        Me.CMBCLASS.Name = "CMBCLASS"
        Me.CMBCLASS.Size = New System.Drawing.Size(83, 21)
        Me.CMBCLASS.TabIndex = 1
        '
        'cmbmedium
        '
        Me.cmbmedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmedium.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.cmbmedium.Location = New System.Drawing.Point(15, 28)
        Me.cmbmedium.Name = "cmbmedium"
        Me.cmbmedium.Size = New System.Drawing.Size(82, 21)
        Me.cmbmedium.TabIndex = 339
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(15, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 15)
        Me.Label11.TabIndex = 338
        Me.Label11.Text = "Medium"
        '
        'dtfr
        '
        Me.dtfr.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfr.Location = New System.Drawing.Point(11, 66)
        Me.dtfr.Name = "dtfr"
        Me.dtfr.Size = New System.Drawing.Size(84, 20)
        Me.dtfr.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(11, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Exam.From"
        '
        'cmbsec
        '
        Me.cmbsec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsec.Location = New System.Drawing.Point(192, 28)
        Me.cmbsec.Name = "cmbsec"
        Me.cmbsec.Size = New System.Drawing.Size(81, 21)
        Me.cmbsec.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(192, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Sec"
        '
        'ButpROGRESS
        '
        Me.ButpROGRESS.FlatAppearance.BorderSize = 0
        Me.ButpROGRESS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButpROGRESS.ForeColor = System.Drawing.Color.Black
        Me.ButpROGRESS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButpROGRESS.ImageIndex = 2
        Me.ButpROGRESS.ImageList = Me.ImageList1
        Me.ButpROGRESS.Location = New System.Drawing.Point(113, 476)
        Me.ButpROGRESS.Name = "ButpROGRESS"
        Me.ButpROGRESS.Size = New System.Drawing.Size(76, 22)
        Me.ButpROGRESS.TabIndex = 13
        Me.ButpROGRESS.Text = "PRINT "
        Me.ButpROGRESS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButpROGRESS.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(21, 456)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "Exam Wise"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(21, 479)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox2.TabIndex = 12
        Me.CheckBox2.Text = "Subject Wise"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'cmbexam
        '
        Me.cmbexam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbexam.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.cmbexam.Location = New System.Drawing.Point(113, 452)
        Me.cmbexam.Name = "cmbexam"
        Me.cmbexam.Size = New System.Drawing.Size(114, 21)
        Me.cmbexam.TabIndex = 12
        Me.cmbexam.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(113, 437)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Select Exam Name:"
        Me.Label6.Visible = False
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 505)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(314, 16)
        Me.MessageLabel.TabIndex = 351
        '
        'AllCheckBox
        '
        Me.AllCheckBox.AutoSize = True
        Me.AllCheckBox.Location = New System.Drawing.Point(14, 91)
        Me.AllCheckBox.Name = "AllCheckBox"
        Me.AllCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.AllCheckBox.TabIndex = 352
        Me.AllCheckBox.Text = "Check All"
        Me.AllCheckBox.UseVisualStyleBackColor = True
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "IdNo"
        Me.ColumnHeader1.Width = 0
        '
        'frmProgressView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(350, 533)
        Me.Controls.Add(Me.AllCheckBox)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.cmbexam)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.cmbsec)
        Me.Controls.Add(Me.cmbmedium)
        Me.Controls.Add(Me.dtfr)
        Me.Controls.Add(Me.CMBCLASS)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.dtto)
        Me.Controls.Add(Me.ButPrint)
        Me.Controls.Add(Me.ButpROGRESS)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgressView"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PROGRESS REPORT"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents idno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents studentname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUB1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUB2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUB3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUB4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUB5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUB6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PERCENT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RANK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButPrint As System.Windows.Forms.Button
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CMBCLASS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbmedium As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EDITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DELETEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtfr As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbsec As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButpROGRESS As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbexam As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents AllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
End Class
