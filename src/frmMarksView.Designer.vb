<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarksView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMarksView))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ButPrint = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtpass = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtfail = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtabsent = New System.Windows.Forms.TextBox
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.dtdoe = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtexamtype = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtmaxmarks = New System.Windows.Forms.TextBox
        Me.txtmedium = New System.Windows.Forms.TextBox
        Me.txtclass = New System.Windows.Forms.TextBox
        Me.txtsec = New System.Windows.Forms.TextBox
        Me.txtsubject = New System.Windows.Forms.TextBox
        Me.MessageLabel = New System.Windows.Forms.Label
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImageIndex = 1
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(96, 199)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 22)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "SHOW"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Class:"
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.ImageIndex = 4
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(96, 225)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(62, 22)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "EXIT"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 306
        Me.Label5.Text = "Section"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idno, Me.studentname, Me.SUB1, Me.SUB2, Me.SUB3, Me.SUB4, Me.SUB5, Me.SUB6, Me.TOTAL, Me.PERCENT, Me.RANK})
        Me.DataGridView1.Location = New System.Drawing.Point(695, 489)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.TabIndex = 310
        Me.Label1.Text = "Subject"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.ComboBox7.Location = New System.Drawing.Point(297, 472)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(91, 21)
        Me.ComboBox7.TabIndex = 319
        Me.ComboBox7.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(233, 474)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 15)
        Me.Label7.TabIndex = 318
        Me.Label7.Text = "Order By"
        Me.Label7.Visible = False
        '
        'ButPrint
        '
        Me.ButPrint.FlatAppearance.BorderSize = 0
        Me.ButPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPrint.ForeColor = System.Drawing.Color.Black
        Me.ButPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButPrint.ImageIndex = 2
        Me.ButPrint.ImageList = Me.ImageList1
        Me.ButPrint.Location = New System.Drawing.Point(95, 199)
        Me.ButPrint.Name = "ButPrint"
        Me.ButPrint.Size = New System.Drawing.Size(62, 22)
        Me.ButPrint.TabIndex = 321
        Me.ButPrint.Text = "Print"
        Me.ButPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButPrint.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 475)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 323
        Me.Label3.Text = "Pass"
        '
        'txtpass
        '
        Me.txtpass.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtpass.Enabled = False
        Me.txtpass.Location = New System.Drawing.Point(45, 473)
        Me.txtpass.Name = "txtpass"
        Me.txtpass.Size = New System.Drawing.Size(36, 20)
        Me.txtpass.TabIndex = 322
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(86, 475)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 325
        Me.Label6.Text = "Fail"
        '
        'txtfail
        '
        Me.txtfail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtfail.Enabled = False
        Me.txtfail.Location = New System.Drawing.Point(115, 473)
        Me.txtfail.Name = "txtfail"
        Me.txtfail.Size = New System.Drawing.Size(35, 20)
        Me.txtfail.TabIndex = 324
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(152, 475)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 327
        Me.Label8.Text = "Absent"
        '
        'txtabsent
        '
        Me.txtabsent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtabsent.Enabled = False
        Me.txtabsent.Location = New System.Drawing.Point(194, 473)
        Me.txtabsent.Name = "txtabsent"
        Me.txtabsent.Size = New System.Drawing.Size(36, 20)
        Me.txtabsent.TabIndex = 326
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader6, Me.ColumnHeader2, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.Location = New System.Drawing.Point(205, 14)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(427, 447)
        Me.ListView3.TabIndex = 332
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ADMIN.NO"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "STUDENT NAME"
        Me.ColumnHeader3.Width = 194
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "MARKS"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "PER"
        Me.ColumnHeader2.Width = 50
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "RANK"
        Me.ColumnHeader4.Width = 50
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "SEC"
        Me.ColumnHeader5.Width = 0
        '
        'dtdoe
        '
        Me.dtdoe.Enabled = False
        Me.dtdoe.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtdoe.Location = New System.Drawing.Point(87, 38)
        Me.dtdoe.Name = "dtdoe"
        Me.dtdoe.Size = New System.Drawing.Size(110, 20)
        Me.dtdoe.TabIndex = 334
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 15)
        Me.Label9.TabIndex = 333
        Me.Label9.Text = "ExamDt"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 62)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 15)
        Me.Label11.TabIndex = 338
        Me.Label11.Text = "Medium"
        '
        'txtexamtype
        '
        Me.txtexamtype.Enabled = False
        Me.txtexamtype.Location = New System.Drawing.Point(87, 14)
        Me.txtexamtype.Name = "txtexamtype"
        Me.txtexamtype.Size = New System.Drawing.Size(110, 20)
        Me.txtexamtype.TabIndex = 342
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 15)
        Me.Label10.TabIndex = 343
        Me.Label10.Text = "Exam"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(7, 161)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 15)
        Me.Label12.TabIndex = 345
        Me.Label12.Text = "Max.Marks"
        '
        'txtmaxmarks
        '
        Me.txtmaxmarks.Enabled = False
        Me.txtmaxmarks.Location = New System.Drawing.Point(87, 161)
        Me.txtmaxmarks.Name = "txtmaxmarks"
        Me.txtmaxmarks.Size = New System.Drawing.Size(110, 20)
        Me.txtmaxmarks.TabIndex = 344
        '
        'txtmedium
        '
        Me.txtmedium.Enabled = False
        Me.txtmedium.Location = New System.Drawing.Point(87, 63)
        Me.txtmedium.Name = "txtmedium"
        Me.txtmedium.Size = New System.Drawing.Size(110, 20)
        Me.txtmedium.TabIndex = 346
        '
        'txtclass
        '
        Me.txtclass.Enabled = False
        Me.txtclass.Location = New System.Drawing.Point(87, 89)
        Me.txtclass.Name = "txtclass"
        Me.txtclass.Size = New System.Drawing.Size(110, 20)
        Me.txtclass.TabIndex = 348
        '
        'txtsec
        '
        Me.txtsec.Enabled = False
        Me.txtsec.Location = New System.Drawing.Point(87, 112)
        Me.txtsec.Name = "txtsec"
        Me.txtsec.Size = New System.Drawing.Size(110, 20)
        Me.txtsec.TabIndex = 349
        '
        'txtsubject
        '
        Me.txtsubject.Enabled = False
        Me.txtsubject.Location = New System.Drawing.Point(87, 136)
        Me.txtsubject.Name = "txtsubject"
        Me.txtsubject.Size = New System.Drawing.Size(110, 20)
        Me.txtsubject.TabIndex = 350
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 496)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(617, 16)
        Me.MessageLabel.TabIndex = 351
        '
        'frmMarksView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(653, 524)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.txtsubject)
        Me.Controls.Add(Me.txtsec)
        Me.Controls.Add(Me.txtclass)
        Me.Controls.Add(Me.txtmedium)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtmaxmarks)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtexamtype)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.dtdoe)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtabsent)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtfail)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtpass)
        Me.Controls.Add(Me.ButPrint)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMarksView"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MARKS VIEW"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtpass As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtfail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtabsent As System.Windows.Forms.TextBox
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents dtdoe As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtexamtype As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtmaxmarks As System.Windows.Forms.TextBox
    Friend WithEvents txtmedium As System.Windows.Forms.TextBox
    Friend WithEvents txtclass As System.Windows.Forms.TextBox
    Friend WithEvents txtsec As System.Windows.Forms.TextBox
    Friend WithEvents txtsubject As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
End Class
