<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttendanceView
    Inherits SkinForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttendanceView))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dtfr = New STUDENTMANAGEMENTSYSTEM.SkinDateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbsec = New STUDENTMANAGEMENTSYSTEM.SkinComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.cmbclass = New STUDENTMANAGEMENTSYSTEM.SkinComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtadmin = New System.Windows.Forms.TextBox()
        Me.txtadminname = New System.Windows.Forms.TextBox()
        Me.lstItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButCancel = New STUDENTMANAGEMENTSYSTEM.SkinButton(Me.components)
        Me.ButExit = New STUDENTMANAGEMENTSYSTEM.SkinButton(Me.components)
        Me.cmbgrp = New STUDENTMANAGEMENTSYSTEM.SkinComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbmedium = New STUDENTMANAGEMENTSYSTEM.SkinComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Butview = New STUDENTMANAGEMENTSYSTEM.SkinButton(Me.components)
        Me.dtto = New STUDENTMANAGEMENTSYSTEM.SkinDateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New STUDENTMANAGEMENTSYSTEM.SkinCheckBox(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButPrint = New STUDENTMANAGEMENTSYSTEM.SkinButton(Me.components)
        Me.ScreenTitle1 = New STUDENTMANAGEMENTSYSTEM.ScreenTitle(Me.components)
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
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
        'ListView3
        '
        Me.ListView3.AllowColumnReorder = True
        Me.ListView3.AllowDrop = True
        Me.ListView3.BackColor = System.Drawing.Color.White
        Me.ListView3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader11})
        Me.ListView3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.Location = New System.Drawing.Point(25, 269)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(391, 315)
        Me.ListView3.TabIndex = 53
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Admin No"
        Me.ColumnHeader7.Width = 70
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Student Name"
        Me.ColumnHeader8.Width = 180
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Present"
        Me.ColumnHeader9.Width = 70
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Percent"
        Me.ColumnHeader11.Width = 70
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(117, 26)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'dtfr
        '
        Me.dtfr.BackColorGradient1 = System.Drawing.Color.Blue
        Me.dtfr.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.dtfr.BackColors = System.Drawing.SystemColors.Window
        Me.dtfr.Checked = False
        Me.dtfr.FocusBackColor = System.Drawing.Color.LightGray
        Me.dtfr.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.dtfr.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.dtfr.FocusGradient = False
        Me.dtfr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtfr.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtfr.Gradient = False
        Me.dtfr.Location = New System.Drawing.Point(124, 121)
        Me.dtfr.Name = "dtfr"
        Me.dtfr.Size = New System.Drawing.Size(92, 20)
        Me.dtfr.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(121, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "From Date"
        '
        'cmbsec
        '
        Me.cmbsec.BackColorGradient1 = System.Drawing.Color.Blue
        Me.cmbsec.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.cmbsec.BackColors = System.Drawing.SystemColors.Window
        Me.cmbsec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsec.FocusBackColor = System.Drawing.Color.LightGray
        Me.cmbsec.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.cmbsec.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.cmbsec.FocusGradient = False
        Me.cmbsec.Gradient = False
        Me.cmbsec.Items.AddRange(New Object() {"", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "R"})
        Me.cmbsec.Location = New System.Drawing.Point(26, 121)
        Me.cmbsec.Name = "cmbsec"
        Me.cmbsec.Size = New System.Drawing.Size(90, 21)
        Me.cmbsec.TabIndex = 7
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(22, 105)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(43, 13)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "Section"
        '
        'cmbclass
        '
        Me.cmbclass.BackColorGradient1 = System.Drawing.Color.Blue
        Me.cmbclass.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.cmbclass.BackColors = System.Drawing.SystemColors.Window
        Me.cmbclass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbclass.FocusBackColor = System.Drawing.Color.LightGray
        Me.cmbclass.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.cmbclass.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.cmbclass.FocusGradient = False
        Me.cmbclass.Gradient = False
        Me.cmbclass.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.cmbclass.Location = New System.Drawing.Point(221, 70)
        Me.cmbclass.Name = "cmbclass"
        Me.cmbclass.Size = New System.Drawing.Size(91, 21)
        Me.cmbclass.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(120, 173)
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
        Me.Label4.Location = New System.Drawing.Point(219, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Year"
        '
        'txtadmin
        '
        Me.txtadmin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtadmin.Enabled = False
        Me.txtadmin.Location = New System.Drawing.Point(26, 189)
        Me.txtadmin.MaxLength = 75
        Me.txtadmin.Name = "txtadmin"
        Me.txtadmin.Size = New System.Drawing.Size(92, 20)
        Me.txtadmin.TabIndex = 14
        '
        'txtadminname
        '
        Me.txtadminname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtadminname.Enabled = False
        Me.txtadminname.Location = New System.Drawing.Point(123, 189)
        Me.txtadminname.MaxLength = 75
        Me.txtadminname.Name = "txtadminname"
        Me.txtadminname.Size = New System.Drawing.Size(185, 20)
        Me.txtadminname.TabIndex = 16
        '
        'lstItems
        '
        Me.lstItems.BackColor = System.Drawing.Color.LightYellow
        Me.lstItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4})
        Me.lstItems.FullRowSelect = True
        Me.lstItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstItems.Location = New System.Drawing.Point(69, 215)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(238, 78)
        Me.lstItems.TabIndex = 316
        Me.lstItems.UseCompatibleStateImageBehavior = False
        Me.lstItems.View = System.Windows.Forms.View.Details
        Me.lstItems.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Student Name"
        Me.ColumnHeader1.Width = 140
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Admin No"
        Me.ColumnHeader2.Width = 50
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(23, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Admin.No"
        '
        'ButCancel
        '
        Me.ButCancel.BackgroundImage = CType(resources.GetObject("ButCancel.BackgroundImage"), System.Drawing.Image)
        Me.ButCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCancel.ForeColor = System.Drawing.Color.Black
        Me.ButCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButCancel.ImageIndex = 6
        Me.ButCancel.ImageList = Me.ImageList1
        Me.ButCancel.Location = New System.Drawing.Point(177, 223)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(70, 22)
        Me.ButCancel.TabIndex = 18
        Me.ButCancel.Text = "CLEAR"
        Me.ButCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButExit
        '
        Me.ButExit.BackgroundImage = CType(resources.GetObject("ButExit.BackgroundImage"), System.Drawing.Image)
        Me.ButExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButExit.ForeColor = System.Drawing.Color.Black
        Me.ButExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButExit.ImageIndex = 5
        Me.ButExit.ImageList = Me.ImageList1
        Me.ButExit.Location = New System.Drawing.Point(255, 223)
        Me.ButExit.Name = "ButExit"
        Me.ButExit.Size = New System.Drawing.Size(59, 22)
        Me.ButExit.TabIndex = 19
        Me.ButExit.Text = "EXIT"
        Me.ButExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbgrp
        '
        Me.cmbgrp.BackColorGradient1 = System.Drawing.Color.Blue
        Me.cmbgrp.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.cmbgrp.BackColors = System.Drawing.SystemColors.Window
        Me.cmbgrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbgrp.FocusBackColor = System.Drawing.Color.LightGray
        Me.cmbgrp.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.cmbgrp.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.cmbgrp.FocusGradient = False
        Me.cmbgrp.Gradient = False
        Me.cmbgrp.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.cmbgrp.Location = New System.Drawing.Point(123, 70)
        Me.cmbgrp.Name = "cmbgrp"
        Me.cmbgrp.Size = New System.Drawing.Size(92, 21)
        Me.cmbgrp.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(120, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Group"
        '
        'cmbmedium
        '
        Me.cmbmedium.BackColorGradient1 = System.Drawing.Color.Blue
        Me.cmbmedium.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.cmbmedium.BackColors = System.Drawing.SystemColors.Window
        Me.cmbmedium.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmedium.FocusBackColor = System.Drawing.Color.LightGray
        Me.cmbmedium.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.cmbmedium.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.cmbmedium.FocusGradient = False
        Me.cmbmedium.Gradient = False
        Me.cmbmedium.Items.AddRange(New Object() {"", "X", "IX", "VIII", "VII", "VI", "V", "IV", "III", "II", "I", "UKG", "LKG", "MEC1", "MEC2", "CEC1", "CEC2"})
        Me.cmbmedium.Location = New System.Drawing.Point(25, 70)
        Me.cmbmedium.Name = "cmbmedium"
        Me.cmbmedium.Size = New System.Drawing.Size(92, 21)
        Me.cmbmedium.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(23, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Medium"
        '
        'Butview
        '
        Me.Butview.BackgroundImage = CType(resources.GetObject("Butview.BackgroundImage"), System.Drawing.Image)
        Me.Butview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Butview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Butview.ForeColor = System.Drawing.Color.Black
        Me.Butview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butview.ImageIndex = 1
        Me.Butview.ImageList = Me.ImageList1
        Me.Butview.Location = New System.Drawing.Point(26, 223)
        Me.Butview.Name = "Butview"
        Me.Butview.Size = New System.Drawing.Size(69, 22)
        Me.Butview.TabIndex = 17
        Me.Butview.Text = "SHOW"
        Me.Butview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtto
        '
        Me.dtto.BackColorGradient1 = System.Drawing.Color.Blue
        Me.dtto.BackColorGradient2 = System.Drawing.Color.LightBlue
        Me.dtto.BackColors = System.Drawing.SystemColors.Window
        Me.dtto.Checked = False
        Me.dtto.FocusBackColor = System.Drawing.Color.LightGray
        Me.dtto.FocusBackColorGradient1 = System.Drawing.Color.Red
        Me.dtto.FocusBackColorGradient2 = System.Drawing.Color.LightCoral
        Me.dtto.FocusGradient = False
        Me.dtto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtto.Gradient = False
        Me.dtto.Location = New System.Drawing.Point(222, 121)
        Me.dtto.Name = "dtto"
        Me.dtto.Size = New System.Drawing.Size(92, 20)
        Me.dtto.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(219, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "To Date"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.CheckBoxText = "ATTENDANCE DETAILS FOR A STUDENT"
        Me.CheckBox1.Location = New System.Drawing.Point(26, 148)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(237, 17)
        Me.CheckBox1.TabIndex = 12
        Me.CheckBox1.Text = "ATTENDANCE DETAILS FOR A STUDENT"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.AllowColumnReorder = True
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader10})
        Me.ListView1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(103, 286)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(223, 293)
        Me.ListView1.TabIndex = 808
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Absent Date"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "AM"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "PM"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(26, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(142, 16)
        Me.Label5.TabIndex = 809
        Me.Label5.Text = "Working Days:"
        Me.Label5.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(169, 250)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(115, 16)
        Me.Label7.TabIndex = 810
        Me.Label7.Text = "Present Days:"
        Me.Label7.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(285, 250)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(130, 16)
        Me.Label9.TabIndex = 811
        Me.Label9.Text = "Percentage:"
        Me.Label9.Visible = False
        '
        'ButPrint
        '
        Me.ButPrint.BackgroundImage = CType(resources.GetObject("ButPrint.BackgroundImage"), System.Drawing.Image)
        Me.ButPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPrint.ForeColor = System.Drawing.Color.Black
        Me.ButPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButPrint.ImageIndex = 2
        Me.ButPrint.ImageList = Me.ImageList1
        Me.ButPrint.Location = New System.Drawing.Point(102, 223)
        Me.ButPrint.Name = "ButPrint"
        Me.ButPrint.Size = New System.Drawing.Size(68, 22)
        Me.ButPrint.TabIndex = 812
        Me.ButPrint.Text = "PRINT"
        Me.ButPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ScreenTitle1
        '
        Me.ScreenTitle1.BackColor = System.Drawing.Color.White
        Me.ScreenTitle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScreenTitle1.Location = New System.Drawing.Point(22, 21)
        Me.ScreenTitle1.Name = "ScreenTitle1"
        Me.ScreenTitle1.Size = New System.Drawing.Size(285, 16)
        Me.ScreenTitle1.TabIndex = 813
        Me.ScreenTitle1.Text = "ATTENDANCE VIEW"
        '
        'MessageLabel
        '
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MessageLabel.Location = New System.Drawing.Point(18, 624)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(417, 16)
        Me.MessageLabel.TabIndex = 814
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "admno"
        Me.ColumnHeader4.Width = 0
        '
        'frmAttendanceView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(453, 652)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.ScreenTitle1)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ButPrint)
        Me.Controls.Add(Me.cmbgrp)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.dtto)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.txtadmin)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Butview)
        Me.Controls.Add(Me.cmbclass)
        Me.Controls.Add(Me.cmbmedium)
        Me.Controls.Add(Me.ButExit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.txtadminname)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbsec)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtfr)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Label4)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmAttendanceView"
        Me.Padding = New System.Windows.Forms.Padding(18, 0, 18, 12)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ATTENDANCE VIEW"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents dtfr As STUDENTMANAGEMENTSYSTEM.SkinDateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbsec As STUDENTMANAGEMENTSYSTEM.SkinComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents cmbclass As STUDENTMANAGEMENTSYSTEM.SkinComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtadmin As System.Windows.Forms.TextBox
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtadminname As System.Windows.Forms.TextBox
    Friend WithEvents lstItems As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButCancel As STUDENTMANAGEMENTSYSTEM.SkinButton
    Friend WithEvents ButExit As STUDENTMANAGEMENTSYSTEM.SkinButton
    Friend WithEvents cmbgrp As STUDENTMANAGEMENTSYSTEM.SkinComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbmedium As STUDENTMANAGEMENTSYSTEM.SkinComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Butview As STUDENTMANAGEMENTSYSTEM.SkinButton
    Friend WithEvents dtto As STUDENTMANAGEMENTSYSTEM.SkinDateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As STUDENTMANAGEMENTSYSTEM.SkinCheckBox
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButPrint As STUDENTMANAGEMENTSYSTEM.SkinButton
    Friend WithEvents ScreenTitle1 As STUDENTMANAGEMENTSYSTEM.ScreenTitle
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
End Class
