<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TC))
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtadminname = New System.Windows.Forms.TextBox
        Me.txtadmin = New System.Windows.Forms.TextBox
        Me.cmbclass = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtDOB = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtparent = New System.Windows.Forms.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label49 = New System.Windows.Forms.Label
        Me.dtdoa = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtadminclass = New System.Windows.Forms.TextBox
        Me.dtdol = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.dtapp = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtmtongue = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtmedium = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtidmarks = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtatt = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTCNo = New System.Windows.Forms.TextBox
        Me.Butprint = New System.Windows.Forms.Button
        Me.cmbsec = New System.Windows.Forms.TextBox
        Me.Cmbgender = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtnationality = New System.Windows.Forms.TextBox
        Me.ButClear = New System.Windows.Forms.Button
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.PickButton = New System.Windows.Forms.Button
        Me.ViewButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Admin.No"
        '
        'txtadminname
        '
        Me.txtadminname.Enabled = False
        Me.txtadminname.Location = New System.Drawing.Point(87, 113)
        Me.txtadminname.MaxLength = 75
        Me.txtadminname.Name = "txtadminname"
        Me.txtadminname.Size = New System.Drawing.Size(231, 20)
        Me.txtadminname.TabIndex = 16
        '
        'txtadmin
        '
        Me.txtadmin.Location = New System.Drawing.Point(87, 12)
        Me.txtadmin.MaxLength = 75
        Me.txtadmin.Name = "txtadmin"
        Me.txtadmin.Size = New System.Drawing.Size(78, 20)
        Me.txtadmin.TabIndex = 1
        '
        'cmbclass
        '
        Me.cmbclass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbclass.Enabled = False
        Me.cmbclass.Items.AddRange(New Object() {"", "PLAY SCHOOL", "LKG", "UKG", "1st Class", "2nd Class", "3rd Class", "4th Class", "5th Class", "6th Class", "7th Class", "8th Class", "9th Class", "10th Class"})
        Me.cmbclass.Location = New System.Drawing.Point(87, 62)
        Me.cmbclass.Name = "cmbclass"
        Me.cmbclass.Size = New System.Drawing.Size(78, 21)
        Me.cmbclass.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Student"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Class"
        '
        'dtDOB
        '
        Me.dtDOB.Checked = False
        Me.dtDOB.Enabled = False
        Me.dtDOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDOB.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDOB.Location = New System.Drawing.Point(87, 38)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Size = New System.Drawing.Size(92, 20)
        Me.dtDOB.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(15, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "D.O.B"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Father"
        '
        'txtparent
        '
        Me.txtparent.Enabled = False
        Me.txtparent.Location = New System.Drawing.Point(87, 138)
        Me.txtparent.MaxLength = 75
        Me.txtparent.Name = "txtparent"
        Me.txtparent.Size = New System.Drawing.Size(231, 20)
        Me.txtparent.TabIndex = 18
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
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(193, 60)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(43, 13)
        Me.Label49.TabIndex = 11
        Me.Label49.Text = "Section"
        '
        'dtdoa
        '
        Me.dtdoa.Checked = False
        Me.dtdoa.Enabled = False
        Me.dtdoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtdoa.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtdoa.Location = New System.Drawing.Point(87, 189)
        Me.dtdoa.Name = "dtdoa"
        Me.dtdoa.Size = New System.Drawing.Size(92, 20)
        Me.dtdoa.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 191)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "D.O.A"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(190, 191)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Class"
        '
        'txtadminclass
        '
        Me.txtadminclass.Enabled = False
        Me.txtadminclass.Location = New System.Drawing.Point(226, 188)
        Me.txtadminclass.MaxLength = 75
        Me.txtadminclass.Name = "txtadminclass"
        Me.txtadminclass.Size = New System.Drawing.Size(92, 20)
        Me.txtadminclass.TabIndex = 24
        '
        'dtdol
        '
        Me.dtdol.Checked = False
        Me.dtdol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtdol.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtdol.Location = New System.Drawing.Point(87, 215)
        Me.dtdol.Name = "dtdol"
        Me.dtdol.Size = New System.Drawing.Size(92, 20)
        Me.dtdol.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "D.O.L"
        '
        'dtapp
        '
        Me.dtapp.Checked = False
        Me.dtapp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtapp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtapp.Location = New System.Drawing.Point(226, 214)
        Me.dtapp.Name = "dtapp"
        Me.dtapp.Size = New System.Drawing.Size(92, 20)
        Me.dtapp.TabIndex = 28
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(180, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "App.On"
        '
        'txtmtongue
        '
        Me.txtmtongue.Enabled = False
        Me.txtmtongue.Location = New System.Drawing.Point(87, 242)
        Me.txtmtongue.MaxLength = 75
        Me.txtmtongue.Name = "txtmtongue"
        Me.txtmtongue.Size = New System.Drawing.Size(92, 20)
        Me.txtmtongue.TabIndex = 30
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 243)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "M.Tongue"
        '
        'txtmedium
        '
        Me.txtmedium.Enabled = False
        Me.txtmedium.Location = New System.Drawing.Point(226, 241)
        Me.txtmedium.MaxLength = 75
        Me.txtmedium.Name = "txtmedium"
        Me.txtmedium.Size = New System.Drawing.Size(92, 20)
        Me.txtmedium.TabIndex = 32
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(183, 244)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Medium"
        '
        'txtidmarks
        '
        Me.txtidmarks.Enabled = False
        Me.txtidmarks.Location = New System.Drawing.Point(87, 269)
        Me.txtidmarks.MaxLength = 75
        Me.txtidmarks.Name = "txtidmarks"
        Me.txtidmarks.Size = New System.Drawing.Size(231, 20)
        Me.txtidmarks.TabIndex = 34
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 271)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "ID.Marks"
        '
        'txtatt
        '
        Me.txtatt.Location = New System.Drawing.Point(87, 294)
        Me.txtatt.MaxLength = 75
        Me.txtatt.Name = "txtatt"
        Me.txtatt.Size = New System.Drawing.Size(92, 20)
        Me.txtatt.TabIndex = 36
        Me.txtatt.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(16, 296)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Attendance"
        Me.Label13.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(198, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "TC.No"
        '
        'txtTCNo
        '
        Me.txtTCNo.Location = New System.Drawing.Point(242, 12)
        Me.txtTCNo.MaxLength = 75
        Me.txtTCNo.Name = "txtTCNo"
        Me.txtTCNo.Size = New System.Drawing.Size(76, 20)
        Me.txtTCNo.TabIndex = 3
        '
        'Butprint
        '
        Me.Butprint.FlatAppearance.BorderSize = 0
        Me.Butprint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butprint.ForeColor = System.Drawing.Color.Black
        Me.Butprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butprint.ImageIndex = 2
        Me.Butprint.ImageList = Me.ImageList1
        Me.Butprint.Location = New System.Drawing.Point(85, 323)
        Me.Butprint.Name = "Butprint"
        Me.Butprint.Size = New System.Drawing.Size(81, 22)
        Me.Butprint.TabIndex = 4
        Me.Butprint.Text = "EXPORT"
        Me.Butprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Butprint.UseVisualStyleBackColor = True
        '
        'cmbsec
        '
        Me.cmbsec.Enabled = False
        Me.cmbsec.Location = New System.Drawing.Point(242, 57)
        Me.cmbsec.MaxLength = 75
        Me.cmbsec.Name = "cmbsec"
        Me.cmbsec.Size = New System.Drawing.Size(78, 20)
        Me.cmbsec.TabIndex = 12
        '
        'Cmbgender
        '
        Me.Cmbgender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbgender.Enabled = False
        Me.Cmbgender.Items.AddRange(New Object() {"", "Male", "Female"})
        Me.Cmbgender.Location = New System.Drawing.Point(242, 87)
        Me.Cmbgender.Name = "Cmbgender"
        Me.Cmbgender.Size = New System.Drawing.Size(76, 21)
        Me.Cmbgender.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(194, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(42, 13)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Gender"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(16, 165)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(56, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Nationality"
        '
        'txtnationality
        '
        Me.txtnationality.Enabled = False
        Me.txtnationality.Location = New System.Drawing.Point(87, 165)
        Me.txtnationality.MaxLength = 75
        Me.txtnationality.Name = "txtnationality"
        Me.txtnationality.Size = New System.Drawing.Size(135, 20)
        Me.txtnationality.TabIndex = 20
        Me.txtnationality.Text = "INDIAN"
        '
        'ButClear
        '
        Me.ButClear.FlatAppearance.BorderSize = 0
        Me.ButClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButClear.ForeColor = System.Drawing.Color.Black
        Me.ButClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButClear.ImageIndex = 6
        Me.ButClear.ImageList = Me.ImageList1
        Me.ButClear.Location = New System.Drawing.Point(172, 323)
        Me.ButClear.Name = "ButClear"
        Me.ButClear.Size = New System.Drawing.Size(78, 22)
        Me.ButClear.TabIndex = 37
        Me.ButClear.Text = "CLEAR"
        Me.ButClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButClear.UseVisualStyleBackColor = True
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 354)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(302, 16)
        Me.MessageLabel.TabIndex = 39
        Me.MessageLabel.Text = "Please Note that Student to be Withdrawl Before Issuing TC"
        '
        'PickButton
        '
        Me.PickButton.Location = New System.Drawing.Point(169, 11)
        Me.PickButton.Name = "PickButton"
        Me.PickButton.Size = New System.Drawing.Size(27, 21)
        Me.PickButton.TabIndex = 815
        Me.PickButton.Text = "..."
        Me.PickButton.UseVisualStyleBackColor = True
        '
        'ViewButton
        '
        Me.ViewButton.FlatAppearance.BorderSize = 0
        Me.ViewButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewButton.ForeColor = System.Drawing.Color.Black
        Me.ViewButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewButton.ImageIndex = 1
        Me.ViewButton.ImageList = Me.ImageList1
        Me.ViewButton.Location = New System.Drawing.Point(256, 323)
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.Size = New System.Drawing.Size(61, 22)
        Me.ViewButton.TabIndex = 816
        Me.ViewButton.Text = "VIEW"
        Me.ViewButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewButton.UseVisualStyleBackColor = True
        '
        'TC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(338, 382)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.PickButton)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.ButClear)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtnationality)
        Me.Controls.Add(Me.Cmbgender)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbsec)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtTCNo)
        Me.Controls.Add(Me.txtatt)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtidmarks)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtmedium)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtmtongue)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dtapp)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.dtdol)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtadminclass)
        Me.Controls.Add(Me.dtdoa)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Butprint)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtparent)
        Me.Controls.Add(Me.dtDOB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtadminname)
        Me.Controls.Add(Me.txtadmin)
        Me.Controls.Add(Me.cmbclass)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TC"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TRANSFER CERTIFICATE"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtadminname As System.Windows.Forms.TextBox
    Friend WithEvents txtadmin As System.Windows.Forms.TextBox
    Friend WithEvents cmbclass As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtparent As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Butprint As System.Windows.Forms.Button
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents dtdoa As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtadminclass As System.Windows.Forms.TextBox
    Friend WithEvents dtdol As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dtapp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtmtongue As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtmedium As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtidmarks As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtatt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTCNo As System.Windows.Forms.TextBox
    Friend WithEvents cmbsec As System.Windows.Forms.TextBox
    Friend WithEvents Cmbgender As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtnationality As System.Windows.Forms.TextBox
    Friend WithEvents ButClear As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents PickButton As System.Windows.Forms.Button
    Friend WithEvents ViewButton As System.Windows.Forms.Button

End Class
